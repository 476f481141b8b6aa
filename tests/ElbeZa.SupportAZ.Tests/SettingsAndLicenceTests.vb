Imports System.IO

''' <summary>Tools > Default Settings, the demo save limit, the recent files and the licence.</summary>
Public Class SettingsAndLicenceTests

    ''' <summary>
    ''' The licence file sits in the user's roaming application data; deleting it makes the install
    ''' unlicensed for the tests below.
    ''' </summary>
    Private Shared ReadOnly LicenceFile As String = Path.Combine(Path.Combine(Environment.GetFolderPath(Environment.SpecialFolder.ApplicationData), "ValdaLor"), "EzSupportAZ.lic")

    <Fact>
    Public Sub DefaultSettings_SavedAndShownAgain()
        Dim Settings As New DefaultSettings
        Settings.AttName = "Jane Lawyer"
        Settings.FirmName = "Lawyer & Co"
        Settings.EmailSettings.SMTPServer = "127.0.0.1"
        Settings.EmailSettings.Password = "secret"
        Settings.Save()
        ' A fresh instance reads back what Save stored, so each value, the password included, must
        ' survive the save.
        Dim Again As New DefaultSettings
        Assert.Equal("Jane Lawyer", Again.AttName)
        Assert.Equal("Lawyer & Co", Again.FirmName)
        Assert.Equal("127.0.0.1", Again.EmailSettings.SMTPServer)
        Assert.Equal("secret", Again.EmailSettings.Password)
    End Sub

    <Fact>
    Public Sub DemoInstall_WithoutSaveCounter_RefusesSave()
        Using rk As Microsoft.Win32.RegistryKey = GetRegKey("Software\ValdaLor\EzSupport\AZ\Preference", True)
            ' False makes the delete quiet when the value is already absent, so the test runs the
            ' same on every machine.
            rk.DeleteValue("FSC", False)
        End Using
        Assert.False(New DefaultSettings().IsAllowedToSaveFile())
    End Sub

    <Fact>
    Public Sub UnlicensedInstall_EveryModuleIsDemo_StoredCodeRefused()
        Dim Licence As String = LicenceFile
        If File.Exists(Licence) Then File.Delete(Licence)
        Dim Key As New EzSupportAZKey.clsMain
        ' Every module in the enumeration must report the demo text and no error message while no
        ' licence file exists.
        For Each m As EzSupportAZKey.clsMain.EZSupAZModules In [Enum].GetValues(GetType(EzSupportAZKey.clsMain.EZSupAZModules))
            Dim Text As String = "", Msg As String = ""
            Assert.False(Key.IsPracticeValid(m, Text, Msg, False))
            Assert.Equal("Demo Version.", Text)
            Assert.Equal("", Msg)
        Next
        Assert.Equal("", Key.GetProductUpdatePath())
    End Sub

    <Fact>
    Public Sub Activate_ShortIdRefused_CodeByHandIsInvalid()
        Dim Setup As New EzSupportAZKey.CodeSetup
        Setup.Show()
        ' Boxes and buttons are picked by their order in the form's Controls collection, so the
        ' indexes below depend on that order.
        Dim Boxes() As TextBox = Setup.Controls.OfType(Of TextBox)().ToArray
        Dim Buttons() As Button = Setup.Controls.OfType(Of Button)().ToArray
        Boxes(0).Text = "123"
        ' The catcher answers the one expected message box with OK and records it as "caption:
        ' text".
        Using Catcher As New DialogCatcher(DialogResult.OK)
            Buttons.First(Function(b) b.Text = "Activate").PerformClick()
            Assert.Equal(New String() {"EzSupport-AZ Activation: Invalid product ID entered."}, Catcher.Shown.ToArray)
        End Using
        ' The service's refusal is tested in ElbeZa.Licence.Tests, where no program is started.
        Assert.False(Setup.NeedRefresh)
        ' With an accepted ID, Save stores the code typed by hand and flags that the program needs
        ' a refresh.
        Boxes(0).Text = "12345" : Boxes(1).Text = "Jane Lawyer" : Boxes(2).Text = "0123-4567" : Boxes(3).Text = "ABCD-EFGH"
        Buttons.First(Function(b) b.Text = "Save").PerformClick()
        Assert.True(Setup.NeedRefresh)
        Dim Text As String = "", Msg As String = ""
        ' The stored code does not validate, so the module stays in demo mode and the message says
        ' why.
        Assert.False(New EzSupportAZKey.clsMain().IsPracticeValid(EzSupportAZKey.clsMain.EZSupAZModules.Real_Estate, Text, Msg, False))
        Assert.Equal("Demo Version.", Text)
        Assert.Equal("Invalid setup code. Application will run in demo mode.", Msg)
        ' Removes the saved licence so other tests start unlicensed.
        File.Delete(LicenceFile)
    End Sub
End Class
