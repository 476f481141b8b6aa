''' <summary>Default Settings, the menus, and the licence: demo install, activation refused, no update.</summary>
Public Class SettingsAndLicenceTests

    <Fact>
    Public Sub DefaultSettings_KeptForTheNextRead_BlankPreparerRefused()
        Dim Manager As CaseManager = NewCase()
        Dim Settings As DefaultSettings = Manager.DefaultSettingsBO
        Dim Preparer As String = Settings.Preparer
        Try
            Settings.Preparer = "Jane Preparer"
            Settings.PrepCity = "Trenton"
            Settings.DefaultFillingState = "NJ"
            Settings.SaveSettings()
            Assert.Equal("Jane Preparer", Manager.DefaultSettingsBO.Preparer)
            Assert.Equal("Trenton", Manager.DefaultSettingsBO.PrepCity)
            Settings.Preparer = " "
            Assert.Equal("Preparer Name is required.", Assert.Throws(Of Exception)(Sub() Settings.ValidateData()).Message)
        Finally
            Settings.Preparer = Preparer
            Settings.SaveSettings()
        End Try
    End Sub

    <Fact>
    Public Sub MainMenu_HoldsTheApplicationsCommands()
        Provider()
        Dim Strip As MenuStrip = ElbeZa.Registrar.Instance().Shell.ContainerForm.MainMenuStrip
        Dim Entries = Function(Menu As String) CType(Strip.Items(Menu), ToolStripMenuItem).DropDownItems.Cast(Of ToolStripItem).Select(Function(i) i.Name).Where(Function(n) n <> "").ToArray
        Assert.Equal({"NewCase", "Open", "Save", "SaveAs", "RecentFiles", "Exit"}, Entries("File"))
        Assert.Equal({"Default Settings", "Calculator"}, Entries("Tools"))
        Assert.Equal({"How Do I", "PDF Manual", "Activate", "Download Update", "About"}, Entries("Help"))
        Assert.Equal({"ElbeZa.CDF.AlimonyVsCS", "ElbeZa.CDF.AssetLiability", "ElbeZa.CDF.LifeStyleAnalysis"}, Entries("View"))
        Assert.Equal(Keys.F1, CType(CType(Strip.Items("Help"), ToolStripMenuItem).DropDownItems("How Do I"), ToolStripMenuItem).ShortcutKeys)
    End Sub

    <Fact>
    Public Sub Licence_DemoInstall_ActivationRefused_NoUpdate()
        Dim Key As New EasyDF.clsMain
        Dim Message As String = "", ErrMsg As String = ""
        Assert.False(Key.IsPracticeValid(EasyDF.clsMain.EDFModules.DFLiteCIS, Message, ErrMsg))
        Assert.Equal("Demo Version.", Message)
        Assert.False(Key.IsPracticeValid(EasyDF.clsMain.EDFModules.DFSync, Message, ErrMsg))
        Dim Setup As New EasyDF.CodeSetup
        Assert.ThrowsAny(Of Exception)(Function() Setup.ImportSetupCode("12345"))
        Assert.False(Setup.NeedRefresh)
        Assert.False(Key.IsPracticeValid(EasyDF.clsMain.EDFModules.DFLiteCIS, Message, ErrMsg))
        Assert.Equal("", Key.GetProductUpdatePath())
        Assert.Equal("", Key.GetRenewalCode(False))
    End Sub

    <Fact>
    Public Sub About_NamesTheProductAndVersion()
        Provider()
        Dim App As ElbeZa.CDF.Application = CType(ElbeZa.Registrar.Instance().GetPlugin("ElbeZa.CDF.Application"), ElbeZa.CDF.Application)
        Using Dlg As New ElbeZa.CDF.About
            Dlg.Parent_ = App
            Assert.Equal("About Divorce Financials", Dlg.Text)
            Assert.Contains(Dlg.Controls.Cast(Of Control), Function(c) c.Text.Contains("Version " & App.GetType.Assembly.GetName.Version.ToString))
        End Using
    End Sub
End Class
