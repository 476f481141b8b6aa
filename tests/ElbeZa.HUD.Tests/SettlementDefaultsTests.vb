Imports Microsoft.Win32
Imports ElbeZa.HUD
Imports Xunit

''' <summary>
''' Tools, Default Settings, Configuration tab: the default application chosen there is saved
''' under its name, shows again when the dialog reopens, and the next start opens that kind of case.
''' </summary>
Public Class SettlementDefaultsTests

    <Fact>
    Public Sub DefaultApplicationChosenInDefaultSettingsIsKeptAndOpensTheNextStartsCase()
        Const PrefKey As String = "Software\ValdaLor\HUD\Preference"
        Provider()
        Dim stored As Object = Registry.CurrentUser.CreateSubKey(PrefKey).GetValue("DefaultApplication")
        Try
            Dim shown As String = Nothing
            Dim choose As Action(Of Form) = Sub(f)
                                                Dim Box As ComboBox = Dialogs.Find(Of ComboBox)(f, "cboDefaultFileType")
                                                Box.SelectedIndex = Box.FindStringExact("Refinance")
                                                Dialogs.Find(Of Button)(f, "btnSave").PerformClick()
                                            End Sub
            Dim look As Action(Of Form) = Sub(f)
                                              shown = Dialogs.Find(Of ComboBox)(f, "cboDefaultFileType").Text
                                              Dialogs.Find(Of Button)(f, "btnClose").PerformClick()
                                          End Sub
            Using Answers As New Dialogs(choose, look, "No")
                ClickMenu("Default Settings")
                ClickMenu("Default Settings")
            End Using
            Assert.Equal("Refinance", Registry.CurrentUser.CreateSubKey(PrefKey).GetValue("DefaultApplication"))
            Assert.Equal("Refinance", shown)
            Using t As New HudTestCase
                Assert.Equal(Constants.FileType.Refinance, t.Manager().PurchaseBO.LoadedFileType)
            End Using
        Finally
            Using key As RegistryKey = Registry.CurrentUser.CreateSubKey(PrefKey)
                If stored Is Nothing Then key.DeleteValue("DefaultApplication", False) Else key.SetValue("DefaultApplication", stored)
            End Using
        End Try
    End Sub

End Class
