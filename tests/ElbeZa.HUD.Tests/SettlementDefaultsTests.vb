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
        ' CreateSubKey opens the key or creates it, and GetValue returns Nothing when the value is
        ' absent. The current value is kept so Finally can restore it.
        Dim stored As Object = Registry.CurrentUser.CreateSubKey(PrefKey).GetValue("DefaultApplication")
        Try
            Dim shown As String = Nothing
            ' Chooses Refinance by its exact text and saves. FindStringExact returns −1 when no
            ' entry matches, and setting −1 leaves the box with no selection.
            Dim choose As Action(Of Form) = Sub(f)
                                                Dim Box As ComboBox = Dialogs.Find(Of ComboBox)(f, "cboDefaultFileType")
                                                Box.SelectedIndex = Box.FindStringExact("Refinance")
                                                Dialogs.Find(Of Button)(f, "btnSave").PerformClick()
                                            End Sub
            ' The second opening only reads what the box shows after reopening, then closes
            ' without saving.
            Dim look As Action(Of Form) = Sub(f)
                                              shown = Dialogs.Find(Of ComboBox)(f, "cboDefaultFileType").Text
                                              Dialogs.Find(Of Button)(f, "btnClose").PerformClick()
                                          End Sub
            Using Answers As New Dialogs(choose, look, "No")
                ' Opens the dialog twice: the first window gets the choose callback and the second
                ' gets look.
                ClickMenu("Default Settings")
                ClickMenu("Default Settings")
            End Using
            Assert.Equal("Refinance", Registry.CurrentUser.CreateSubKey(PrefKey).GetValue("DefaultApplication"))
            Assert.Equal("Refinance", shown)
            ' A new test case starts the way the program does, so it opens the kind of case just
            ' stored.
            Using t As New HudTestCase
                Assert.Equal(Constants.FileType.Refinance, t.Manager().PurchaseBO.LoadedFileType)
            End Using
        Finally
            ' Opens or creates the key again and puts the setting back as it was. If there was no
            ' value before, it is deleted, and the False stops DeleteValue from throwing when the
            ' value is absent.
            Using key As RegistryKey = Registry.CurrentUser.CreateSubKey(PrefKey)
                If stored Is Nothing Then key.DeleteValue("DefaultApplication", False) Else key.SetValue("DefaultApplication", stored)
            End Using
        End Try
    End Sub

    <Fact>
    Public Sub DatabaseLocationUnderTheRootThatDoesNotExistIsMadeWithItsDatabaseOnSave()
        Const PrefKey As String = "Software\ValdaLor\HUD\Preference"
        Provider()
        Dim stored As Object = Registry.CurrentUser.CreateSubKey(PrefKey).GetValue("DefaultDbLocation")
        ' The "N" format gives 32 hex digits without hyphens, so each run uses a new folder at the
        ' root of the current drive.
        Dim Root As String = "\ElbeZaTest" & Guid.NewGuid().ToString("N")
        Try
            Dim save As Action(Of Form) = Sub(f)
                                              Dialogs.Find(Of TextBox)(f, "txtDBLoc").Text = Root & "\HUD Files"
                                              Dialogs.Find(Of Button)(f, "btnSave").PerformClick()
                                              ' The dialog may close itself on save; it is closed
                                              ' here only if it is still shown.
                                              If f.Visible Then Dialogs.Find(Of Button)(f, "btnClose").PerformClick()
                                          End Sub
            Using Answers As New Dialogs(save, "OK", "No")
                ClickMenu("Default Settings")
                ' Exactly one message box must appear. Answers.Text is the failure message, so an
                ' unexpected box shows its wording.
                Assert.True(Answers.Seen.Count = 1, Answers.Text)
            End Using
            Assert.True(IO.File.Exists(Root & "\HUD Files\EasyHUDData.ehd"))
        Finally
            Registry.CurrentUser.CreateSubKey(PrefKey).SetValue("DefaultDbLocation", stored)
            If IO.Directory.Exists(Root) Then IO.Directory.Delete(Root, True)
        End Try
    End Sub

    ''' <summary>A first start, with no proration or tax expense choice stored, offers the defaults it stores.</summary>
    <Fact>
    Public Sub FirstStartOffersTheProrationAndTaxExpenseDefaults()
        Const PrefKey As String = "Software\ValdaLor\HUD\Preference"
        Dim stored As Object() = {Registry.CurrentUser.CreateSubKey(PrefKey).GetValue("901ToDate"), Registry.CurrentUser.CreateSubKey(PrefKey).GetValue("TaxProExp")}
        Try
            ' Both values are removed, and False keeps DeleteValue from throwing if one was never
            ' stored.
            Registry.CurrentUser.CreateSubKey(PrefKey).DeleteValue("901ToDate", False)
            Registry.CurrentUser.CreateSubKey(PrefKey).DeleteValue("TaxProExp", False)
            ' A new settings object reads the now-missing values and gives "1" for each.
            Dim settings As New BO.DefaultSettings
            Assert.Equal("1", settings.Proration901)
            Assert.Equal("1", settings.DefaultTaxProExpense)
        Finally
            ' Only values that existed before are written back. A value that was absent keeps
            ' whatever the settings object stored.
            If stored(0) IsNot Nothing Then Registry.CurrentUser.CreateSubKey(PrefKey).SetValue("901ToDate", stored(0))
            If stored(1) IsNot Nothing Then Registry.CurrentUser.CreateSubKey(PrefKey).SetValue("TaxProExp", stored(1))
        End Try
    End Sub

End Class
