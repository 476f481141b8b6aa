Imports ElbeZa.SupportNY.Print

''' <summary>File > Print (the documents merged from the case) and the main menu's commands.</summary>
Public Class PrintAndMenuTests

    <Fact>
    Public Sub PrintPreview_FillsTheChosenDocumentsFromTheCase()
        Dim Manager As CaseManager = NewCase()
        Worksheet(Manager, 2, 60000, 40000)
        Manager.GeneralInfoBO.IndexNo = "777/2011"
        ' A new case starts with no document chosen.
        Assert.False(Manager.PrintBO.IsAnyPrintValueSelected)
        Manager.PrintBO.TimeLog = True
        ' The worksheet is chosen after the time log, so the time log is cleared by the time the
        ' preview is built.
        Manager.PrintBO.ChildSupportWS = True
        ' Building the preview merges the chosen documents with the case data; its text is read
        ' straight away.
        Dim Preview As New ucTextControl(Manager, Manager.PrintBO)
        Dim Text As String = Preview.TextControl.Text
        Assert.Contains("Child Support Worksheet", Text)
        Assert.Contains("777/2011", Text)
        Assert.Contains("$15,000", Text)
        Assert.Contains("Child care share (N)", Text)
        ' The worksheet is printed on its own; choosing it clears the other documents.
        Assert.DoesNotContain("Time Log", Text)
    End Sub

    ''' <summary>Children's health insurance by the wife, who is the plaintiff: the plaintiff's box is ticked.</summary>
    <Fact>
    Public Sub InsuranceByTheWifeAsPlaintiff_TicksThePlaintiffBox()
        Dim Manager As CaseManager = NewCase()
        Manager.GeneralInfoBO.PlaintiffIs = PlaintiffIs.Wife
        Manager.ChildrenBO.InsProvidedBy = ChildInsProvidedBy.Wife
        ' The check box field comes back as the text "True".
        Assert.Equal("True", Manager.PrintBO.GetFieldData("CaseChildren..chkIP_PL"))
    End Sub

    <Fact>
    Public Sub MainMenu_EntriesAndToolbarRaiseTheirKeys_RecentFilesListed()
        Dim Menu As New ElbeZa.SupportNY.MainMenu
        Menu.InitPlugin(Nothing)
        ' The menu is initialised and started before any entry is added.
        Menu.StartPlugin(Nothing)
        Dim Raised As New List(Of String)
        ' The handler records the key of each entry that raises the event.
        AddHandler Menu.OnMenuItemClicked, Sub(sender, key) Raised.Add(key)
        ' Shortcut.CtrlO comes back below as the ShortcutKeys Control Or O.
        Menu.AddSubMenu("File", "Open", "&Open...", "imgOpen", False, Shortcut.CtrlO)
        Menu.AddPopupSubMenu("File", "SupportNYlite", "SupportNYlite", "imgDefault")
        Menu.AddSubMenu("SupportNYlite", "EmailSupportNYLite", "E-Mail", "imgEmail", False, Shortcut.None)
        ' Adding an item to the recent file list is what the Enabled check below relies on.
        Dim Recent As Infragistics.Win.UltraWinToolbars.ListTool = CType(Menu.RecentFileList, Infragistics.Win.UltraWinToolbars.ListTool)
        Recent.ListToolItems.Add("c:\cases\a.cis", "c:\cases\a.cis")
        ' The entries are found on the shell form's MainMenuStrip by the keys they were added
        ' with.
        Dim Strip As MenuStrip = ElbeZa.Registrar.Instance().Shell.ContainerForm.MainMenuStrip
        Dim File As ToolStripMenuItem = CType(Strip.Items("File"), ToolStripMenuItem)
        File.DropDownItems("Open").PerformClick()
        CType(File.DropDownItems("SupportNYlite"), ToolStripMenuItem).DropDownItems("EmailSupportNYLite").PerformClick()
        ' Clicking the popup entry itself raises no key, so only two keys are recorded.
        File.DropDownItems("SupportNYlite").PerformClick()
        Assert.Equal(System.Windows.Forms.Keys.Control Or System.Windows.Forms.Keys.O, CType(File.DropDownItems("Open"), ToolStripMenuItem).ShortcutKeys)
        Assert.Equal(New String() {"Open", "EmailSupportNYLite"}, Raised.ToArray)
        Assert.True(Recent.Enabled)
        ' DisableMenuItem takes the entry's key.
        Menu.DisableMenuItem("Open")
        Assert.False(File.DropDownItems("Open").Enabled)
    End Sub

    ''' <summary>Help > How Do I by F1, which Mono hands to the window as a help request.</summary>
    <Fact>
    Public Sub F1_RunsTheEntryOfThatShortcut()
        Dim Menu As New ElbeZa.SupportNY.MainMenu
        Menu.InitPlugin(Nothing)
        Menu.StartPlugin(Nothing)
        Dim Raised As New List(Of String)
        AddHandler Menu.OnMenuItemClicked, Sub(sender, key) Raised.Add(key)
        Menu.AddSubMenu("Help", "How Do I", "&How Do I", "imgHelp", False, Shortcut.F1)
        Dim Shell As Form = ElbeZa.Registrar.Instance().Shell.ContainerForm
        ' OnHelpRequested is protected on Control, so it is called through reflection on the shell
        ' form, which is where an F1 press arrives.
        GetType(Control).GetMethod("OnHelpRequested", Reflection.BindingFlags.NonPublic Or Reflection.BindingFlags.Instance).Invoke(Shell, {New HelpEventArgs(Point.Empty)})
        Assert.Equal(New String() {"How Do I"}, Raised.ToArray)
    End Sub
End Class
