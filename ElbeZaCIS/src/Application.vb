Imports ElbeZa.CIS.BO
Imports ElbeZa.CIS.Data

''' <summary>
''' The CIS program (plugin ElbeZa.CIS.Application, the root of the plugin list): starts the
''' shell plugins, checks the database version and the licence, and answers the File, Tools and
''' Help menus (after the SupportNY and SupportAZ Application plugins).
''' </summary>
Public Class Application
    Inherits ElbeZa.Plugin

#Region " Fields "
    ''' <summary>
    ''' The exact database version StartPlugin demands. Any other value, higher or lower, throws
    ''' inside its Try, and that returns -2.
    ''' </summary>
    Private Const AppReqDBVersion As Integer = 400
    ''' <summary>
    ''' Menu keys are passed to AddSubMenu and matched again in OnMenuItemClicked. mnuSave is also
    ''' the save prompt's caption, and mnuPrint is the Print item's visible text, so changing those
    ''' two values changes what the user sees.
    ''' </summary>
    Private Const mnuNewCase As String = "mnuNewCase", mnuOpen As String = "mnuOpen", mnuSave As String = "Save", mnuSaveAs As String = "mnuSaveAs"
    Private Const mnuPrint As String = "Print", mnuImportCISLite As String = "mnuImportCISLite", mnuExit As String = "mnuExit"
    Private Const mnuDefaultSettings As String = "mnuDefaultSettings", mnuActivate As String = "mnuActivate", mnuDownloadUpdate As String = "mnuDownloadUpdate"
    ''' <summary>
    ''' The pages RefreshPages redraws after the case changes (new, open or import). An id the
    ''' registrar does not return is skipped.
    ''' </summary>
    Private Shared ReadOnly PagePlugins As String() = {"ElbeZa.CIS.CaseInfoPage", "ElbeZa.CIS.CISPages", "ElbeZa.CIS.WorksheetsPage", "ElbeZa.CIS.CisAttachments", "ElbeZa.Docs.EzDocs"}
    ''' <summary>
    ''' Keeps a second StartPlugin call from running setup again. It also makes StopPlugin return -1
    ''' when the plugin never started.
    ''' </summary>
    Private started_ As Boolean = False
    ''' <summary>
    ''' When True, the next save goes through the demo save-count check. It is set for a new case,
    ''' an import or a different file, and cleared once a save passes the check, so later saves of
    ''' the same case are not counted again.
    ''' </summary>
    Private CheckFSCCntOnSave_ As Boolean = True
    ''' <summary>
    ''' Stays Nothing if the MainMenu plugin is absent. Then no menu items are added and
    ''' FileListTool_ is never set.
    ''' </summary>
    Private menu_ As IMenuProvider
    Private sBar_ As IStatusBar
    Private moDataProvider_ As IDataProvider
    ''' <summary>
    ''' Declared WithEvents so that its OnUpdatePathFound event reaches CISKey__OnUpdatePathFound.
    ''' </summary>
    Private WithEvents CISKey_ As New CISKey.clsMain
    ''' <summary>
    ''' The recent-files list of the main menu. Each item's key and text are the full file path,
    ''' with the newest at index 0.
    ''' </summary>
    Private FileListTool_ As Infragistics.Win.UltraWinToolbars.ListTool
#End Region

    ''' <summary>
    ''' Only subscribes to registrar messages; all other setup waits for StartPlugin.
    ''' </summary>
    Public Overrides Function InitPlugin(ByVal data As Object) As Integer
        AddHandler OnMessage, AddressOf OnMessageCall
        Return 0
    End Function

    Public Overrides Function associate() As Integer
        ' A missing status bar leaves sBar_ Nothing, and every use below checks for that.
        sBar_ = CType(ElbeZa.Registrar.Instance.GetPlugin("ElbeZa.CIS.StatusBar"), IStatusBar)
        Return 0
    End Function

    ''' <summary>-2 (the program ends) when the database is not the one this version requires.</summary>
    Public Overrides Function StartPlugin(ByVal data As Object) As Integer
        ' started_ is set before the Try, so a failed start is not run again by a later call.
        If started_ Then Return 0
        started_ = True
        Try
            ' The data comes first: the pages show the case as soon as the explorer starts them.
            ElbeZa.CIS.Data.DataManager.Instance()
            moDataProvider_ = CType(ElbeZa.Registrar.Instance.GetPlugin("ElbeZa.CIS.Data.DataProvider"), IDataProvider)
            ' The mismatch is raised as an exception so the Catch below shows it and returns -2.
            If moDataProvider_.GetDbVersion <> AppReqDBVersion Then
                Throw New Exception("Database version does not match the version this application requires." & vbCrLf & "CIS will shut down.")
            End If
            ElbeZa.Shell.Instance().Host.Visible = True
            ' These shell plugins start in this fixed order, after the host is visible. An id with
            ' no registered plugin is skipped.
            For Each id As String In New String() {"ElbeZa.CIS.MainMenu", "ElbeZa.CIS.Information", "ElbeZa.CIS.Explorer", "ElbeZa.CIS.StatusBar"}
                Dim aPlugin As ElbeZa.Plugin = ElbeZa.Registrar.Instance.GetPlugin(id)
                If aPlugin IsNot Nothing Then aPlugin.StartPlugin(Nothing)
            Next

            menu_ = CType(ElbeZa.Registrar.Instance.GetPlugin("ElbeZa.CIS.MainMenu"), IMenuProvider)
            If menu_ IsNot Nothing Then
                menu_.AddSubMenu("File", mnuNewCase, "&New", "imgNew", False, Shortcut.CtrlN)
                menu_.AddSubMenu("File", mnuOpen, "&Open...", "imgOpen", False, Shortcut.CtrlO)
                menu_.AddSubMenu("File", mnuSave, "&Save", "imgSave", False, Shortcut.CtrlS, False, True)
                menu_.AddSubMenu("File", mnuSaveAs, "Save &As...", "imgDefault", False, Shortcut.None)
                menu_.AddSubMenu("File", mnuPrint, mnuPrint, "imgPrint", False, Shortcut.CtrlP)
                menu_.AddSubMenu("File", mnuImportCISLite, "Import CIS-Lite Form", "imgImport", False, Shortcut.None, False, True)
                ' The recent-file list is cast to the Infragistics ListTool, which LoadRecentFiles
                ' and UpdateRecentFileList fill later.
                FileListTool_ = CType(menu_.RecentFileList, Infragistics.Win.UltraWinToolbars.ListTool)
                AddHandler FileListTool_.ToolClick, AddressOf FileListTool_ToolClick
                menu_.AddSubMenu("File", mnuExit, "E&xit", "imgDefault", False, Shortcut.None, False, True)
                menu_.AddSubMenu("Tools", mnuDefaultSettings, "&Default Settings", "imgDefaultSettings", False, Shortcut.None)
                menu_.AddSubMenu("Help", mnuActivate, "&Activate", "imgActivate", False, Shortcut.None)
                menu_.AddSubMenu("Help", mnuDownloadUpdate, "Download &Update", "imgDownload", False, Shortcut.None)
                ' The same handler also receives toolbar keys such as "TNew" and "TSave", which
                ' OnMenuItemClicked matches alongside the menu keys.
                AddHandler menu_.OnMenuItemClicked, AddressOf OnMenuItemClicked
            End If

            ' The order matters here. The licence text needs sBar_ from associate, the title and
            ' recent files need moDataProvider_, and LoadRecentFiles needs FileListTool_ from
            ' above.
            GetRegistrationInfo()
            SetApplicationText()
            LoadRecentFiles()
            ' Starts the update lookup; its result arrives through the OnUpdatePathFound handler.
            CISKey_.GetProductUpdatePath()
        Catch ex As Exception
            MessageBox.Show(ex.Message, "Error", MessageBoxButtons.OK, MessageBoxIcon.Error)
            Return -2
        End Try
        Return 0
    End Function

    ''' <summary>-1 when the user cancels the save prompt; the program keeps running.</summary>
    Public Overrides Function StopPlugin(ByVal data As Object) As Integer
        ' Stopping a plugin that never started returns the same -1 as a cancelled save prompt.
        If Not started_ Then Return -1
        Dim bCancel As Boolean = False
        AskForSaveChanges(bCancel)
        If bCancel Then Return -1
        started_ = False
        Return 0
    End Function

    Public Sub OnMessageCall(ByVal sender As Object, ByVal messageId As String, ByVal messageArgs As ElbeZa.Item)
        Select Case messageId
            Case "ShowDefaultSettings"
                ShowDefaultSettings()
            Case "UpdWarningClicked"
                Dim bCancel As Boolean = False
                AskForSaveChanges(bCancel)
                ' The Tag is opened through the shell only if the user did not cancel the save
                ' prompt and the Tag is not blank.
                If Not bCancel AndAlso CStr(messageArgs.Tag).Trim.Length > 0 Then Process.Start(CStr(messageArgs.Tag))
            Case "Ask4DocsUpdate"
                Ask4DocsUpdate()
        End Select
    End Sub

    Private Sub OnMenuItemClicked(ByVal sender As Object, ByVal key As String)
        Try
            Select Case key
                Case mnuNewCase, "TNew" : OnNewCase()
                Case mnuOpen, "TOpen" : OnOpenCaseFile()
                ' For a case that was never saved the loaded name is blank, so OnFileSave shows
                ' the Save As dialog.
                Case mnuSave, "TSave" : OnFileSave(moDataProvider_.CaseManager.LoadedFileName.Trim)
                Case mnuSaveAs : OnFileSave()
                Case mnuPrint, "TPrint" : ExecuteLostFocus() : Call New ElbeZa.CIS.Print.frmPrintOptions().ShowDialog()
                Case mnuImportCISLite : OnImportCISLite()
                Case mnuExit : ElbeZa.Registrar.Instance.Stop()
                Case mnuDefaultSettings : ShowDefaultSettings()
                Case mnuActivate : OnActivate()
                Case mnuDownloadUpdate : CISKey_.GetProductUpdatePath()
            End Select
        Catch ex As Exception
            ' Errors from any branch end here as a message box, such as the demo save limit thrown
            ' by UpdateAllowedSaveCount. The cursor is reset first in case a wait cursor was
            ' showing.
            Cursor.Current = Cursors.Default
            MessageBox.Show(ex.Message, "Error", MessageBoxButtons.OK, MessageBoxIcon.Error)
        End Try
    End Sub

#Region " Case files "
    Private Sub OnNewCase()
        Dim bCancel As Boolean = False
        AskForSaveChanges(bCancel)
        If bCancel Then Exit Sub
        ' A fresh case counts toward the demo save limit again on its first save.
        CheckFSCCntOnSave_ = True
        moDataProvider_.CaseManager.CreateNew()
        SetApplicationText()
        RefreshPages()
    End Sub

    Private Sub OnOpenCaseFile(Optional ByVal FileName As String = "")
        Dim Cancel As Boolean = False
        AskForSaveChanges(Cancel)
        If Cancel Then Exit Sub
        If FileName.Length = 0 Then
            Using dlg As New OpenFileDialog With {.DefaultExt = "cis", .Filter = "cis files (*.cis)|*.cis", .InitialDirectory = moDataProvider_.CaseManager.DefaultSettingsBO.DefaultDocumentFolder}
                If dlg.ShowDialog() <> DialogResult.OK Then Exit Sub
                FileName = dlg.FileName
            End Using
        ElseIf Not IO.File.Exists(FileName) Then
            MessageBox.Show(FileName + " does not exists.")
            FileListTool_.ListToolItems.Remove(FileListTool_.ListToolItems(FileListTool_.ListToolItems.IndexOf(FileName)))
            SaveRecentFileList()
            Exit Sub
        End If
        ' Reopening the loaded file keeps the flag, so saving it does not count again against the
        ' demo limit.
        If FileName <> moDataProvider_.CaseManager.LoadedFileName Then CheckFSCCntOnSave_ = True
        ' The Finally updates the title and pages even if LoadFile throws, so the screen matches
        ' the case manager. The exception then goes to the caller's handler and skips
        ' UpdateRecentFileList.
        Try
            Cursor.Current = Cursors.WaitCursor
            moDataProvider_.CaseManager.LoadFile(FileName)
        Finally
            SetApplicationText()
            RefreshPages()
            Cursor.Current = Cursors.Default
        End Try
        ' A file moves to the top of the recent list only after a load that did not throw.
        UpdateRecentFileList(FileName)
        ' Any message the file reader left after loading is shown once the screen is refreshed.
        If moDataProvider_.CaseManager.FileReader.Message.Trim.Length > 0 Then MessageBox.Show(moDataProvider_.CaseManager.FileReader.Message)
    End Sub

    ''' <summary>Without a file name (Save As, or a new case) the user picks one.</summary>
    Private Sub OnFileSave(Optional ByVal FileName As String = "")
        ' This is decided before the dialog fills FileName, and it later controls whether the
        ' recent list is updated.
        Dim NewName As Boolean = FileName.Length = 0
        If NewName Then
            Using dlg As New SaveFileDialog With {.DefaultExt = "cis", .Filter = "cis files (*.cis)|*.cis", .OverwritePrompt = True, .FileName = moDataProvider_.CaseManager.LoadedFileName, .InitialDirectory = moDataProvider_.CaseManager.DefaultSettingsBO.DefaultDocumentFolder}
                If dlg.ShowDialog() <> DialogResult.OK Then Exit Sub
                FileName = dlg.FileName
            End Using
        End If
        ' This can throw before anything is written, which leaves CheckFSCCntOnSave_ True for the
        ' next attempt.
        UpdateAllowedSaveCount()
        CheckFSCCntOnSave_ = False
        ' Pushes the value still being edited into the case, so SaveFile writes it.
        ExecuteLostFocus()
        ' Zero means success; any other return leaves the title and the recent list unchanged.
        If moDataProvider_.CaseManager.SaveFile(FileName) = 0 Then
            SetApplicationText()
            If NewName Then UpdateRecentFileList(FileName)
        End If
    End Sub

    ''' <summary>A demo install saves a limited number of files (the FSC counter of the default settings).</summary>
    Private Sub UpdateAllowedSaveCount()
        ' The count is checked only when the flag is set and the practice licence for the CIS
        ' module is not valid.
        If CheckFSCCntOnSave_ AndAlso Not CISKey_.IsPracticeValid(CISKey.clsMain.CISModules.CIS, "", "", False) Then
            If Not moDataProvider_.CaseManager.DefaultSettingsBO.IsAllowedToSaveFile() Then
                Throw New Exception("Can not save more files in Demo mode.")
            End If
        End If
    End Sub

    ''' <summary>
    ''' Cancel is only ever set to True here, so callers start it False. Answering No leaves it
    ''' False, and the caller goes on without saving.
    ''' </summary>
    Private Sub AskForSaveChanges(ByRef Cancel As Boolean)
        ExecuteLostFocus()
        ' A clean case shows no prompt and leaves Cancel untouched.
        If Not moDataProvider_.CaseManager.IsDirty Then Exit Sub
        ' Button3 (Cancel) is the default, so pressing Enter neither saves nor discards.
        Select Case MessageBox.Show("Do you want to save changes?", mnuSave, MessageBoxButtons.YesNoCancel, MessageBoxIcon.Question, MessageBoxDefaultButton.Button3)
            Case DialogResult.Cancel
                Cancel = True
            Case DialogResult.Yes
                Try
                    OnFileSave(moDataProvider_.CaseManager.LoadedFileName.Trim)
                    ' If the case is still dirty after the save (the Save As dialog was dismissed
                    ' or SaveFile did not return 0), the caller is told to cancel, so unsaved
                    ' changes are not dropped.
                    If moDataProvider_.CaseManager.IsDirty Then Cancel = True
                Catch ex As Exception
                    Cancel = True
                    MessageBox.Show(ex.Message, "Error", MessageBoxButtons.OK, MessageBoxIcon.Error)
                End Try
        End Select
    End Sub

    ''' <summary>Ends the edit of the focused box so its value reaches the case before a save or print.</summary>
    Private Sub ExecuteLostFocus()
        Dim FocusedControl As Control = GetFocusedControl(ElbeZa.Registrar.Instance.Shell.Host)
        If FocusedControl Is Nothing Then Return
        ' WriteValue copies each bound property of the focused control into its data source right
        ' away, without waiting for focus to leave it.
        For Each Bound As Binding In FocusedControl.DataBindings
            Bound.WriteValue()
        Next
    End Sub

    ''' <summary>
    ''' Depth-first search from the given control. It returns the first focused control found, or
    ''' Nothing when none has focus.
    ''' </summary>
    Private Function GetFocusedControl(ByVal CurrentControl As Control) As Control
        If CurrentControl.Focused Then Return CurrentControl
        For Each ChildControl As Control In CurrentControl.Controls
            Dim Found As Control = GetFocusedControl(ChildControl)
            If Found IsNot Nothing Then Return Found
        Next
        Return Nothing
    End Function

    ''' <summary>A new case filled from a client's CIS-Lite Word form, for the client status chosen first.</summary>
    Private Sub OnImportCISLite()
        Dim Cancel As Boolean = False
        AskForSaveChanges(Cancel)
        If Cancel Then Exit Sub
        Dim frmImport As New ElbeZa.CIS.GUI.frmCISImport
        ' Only Cancel stops the import; any other dialog result continues.
        If frmImport.ShowDialog = DialogResult.Cancel Then Exit Sub
        Dim FileName As String
        Using dlg As New OpenFileDialog With {.Filter = "Word forms (*.doc;*.rtf)|*.doc;*.rtf|All files (*.*)|*.*", .Title = "Select Client Submitted CIS-Lite Form"}
            If dlg.ShowDialog() <> DialogResult.OK Then Exit Sub
            FileName = dlg.FileName
        End Using
        CheckFSCCntOnSave_ = True
        ' The blank case is created before the attorney choices are set, so the form data lands in
        ' a new case.
        moDataProvider_.CaseManager.CreateNew()
        Try
            Cursor.Current = Cursors.WaitCursor
            With moDataProvider_.CaseManager
                ' The client status from the dialog is stored before LoadCISLite reads the form.
                .GroupAttorney.AttorneyFor = frmImport.AttFor
                .GroupAttorney.PlaintiffIs = frmImport.PlaintiffIs
                .LoadCISLite(FileName)
            End With
        Finally
            SetApplicationText()
            RefreshPages()
            Cursor.Current = Cursors.Default
        End Try
        ' Reached only when LoadCISLite did not throw; an exception goes to OnMenuItemClicked's
        ' handler instead.
        MessageBox.Show("CIS-Lite form data was imported successfully.")
    End Sub

    Private Sub RefreshPages()
        For Each id As String In PagePlugins
            Dim aPlugin As ElbeZa.Plugin = ElbeZa.Registrar.Instance.GetPlugin(id)
            If aPlugin IsNot Nothing Then aPlugin.RefreshPlugin(Nothing)
        Next
    End Sub

    Private Sub SetApplicationText()
        Dim FileName As String = moDataProvider_.CaseManager.LoadedFileName.Trim
        ' A blank or whitespace name gives "CIS (Untitled)"; otherwise the trimmed path appears in
        ' parentheses.
        ElbeZa.Registrar.Instance.Shell.SetApplicationText("CIS" & If(FileName.Length = 0, " (Untitled)", " (" & FileName & ")"))
    End Sub
#End Region

#Region " Recent files "
    Private Sub LoadRecentFiles()
        Dim sList() As String = moDataProvider_.CaseManager.DefaultSettingsBO.GetRecentFileList
        ' No stored list means an empty menu. Nothing entries inside a list are skipped.
        If sList Is Nothing Then Exit Sub
        For Each sFile As String In sList
            If sFile IsNot Nothing Then FileListTool_.ListToolItems.Add(sFile, sFile)
        Next
    End Sub

    ''' <summary>At most four files, the newest on top.</summary>
    Private Sub UpdateRecentFileList(ByVal CurrentFileName As String)
        ' Example: with [a,b,c,d], opening e drops d and gives [e,a,b,c], while opening c moves it
        ' to the top, giving [c,a,b,d]. Only one item is dropped per call, so the list stays at
        ' four once it reaches four.
        Dim Index As Integer = FileListTool_.ListToolItems.IndexOf(CurrentFileName)
        If Index >= 0 Then
            FileListTool_.ListToolItems.Remove(FileListTool_.ListToolItems(Index))
        ElseIf FileListTool_.ListToolItems.Count >= 4 Then
            FileListTool_.ListToolItems.Remove(FileListTool_.ListToolItems(FileListTool_.ListToolItems.Count - 1))
        End If
        FileListTool_.ListToolItems.Insert(0, CurrentFileName, CurrentFileName)
        ' The list is stored after every change, so the menu and the saved settings match.
        SaveRecentFileList()
    End Sub

    Private Sub SaveRecentFileList()
        ' The upper bound is Count - 1, so an empty list gives a zero-length array and not
        ' Nothing.
        Dim sFileNames(FileListTool_.ListToolItems.Count - 1) As String
        For i As Integer = 0 To FileListTool_.ListToolItems.Count - 1
            sFileNames(i) = FileListTool_.ListToolItems(i).Key
        Next
        moDataProvider_.CaseManager.DefaultSettingsBO.SaveRecentFileList(sFileNames)
    End Sub

    Private Sub FileListTool_ToolClick(ByVal sender As Object, ByVal e As Infragistics.Win.UltraWinToolbars.ToolClickEventArgs)
        Try
            ' The key is the full path, so OnOpenCaseFile skips its dialog and checks that the
            ' file exists.
            OnOpenCaseFile(e.ListToolItem.Key)
        Catch ex As Exception
            MessageBox.Show(ex.Message, "Error", MessageBoxButtons.OK, MessageBoxIcon.Error)
        End Try
    End Sub
#End Region

#Region " Licence, update, settings "
    ''' <summary>The licence text ("Demo Version." for an unlicensed install) goes to the status bar.</summary>
    Private Sub GetRegistrationInfo()
        Dim DisplayText As String = "", ErrMsg As String = ""
        ' IsKeyValid fills DisplayText through its ByRef argument. ErrMsg is not used afterwards.
        moDataProvider_.IsAppActive = CISKey_.IsKeyValid(DisplayText, ErrMsg)
        If sBar_ IsNot Nothing Then sBar_.SetStatusBarText(DisplayText)
    End Sub

    Private Sub OnActivate()
        Dim CodeSetupobj As New CISKey.CodeSetup
        CodeSetupobj.ShowDialog()
        ' The licence text is reread only when the activation dialog reports a change.
        If CodeSetupobj.NeedRefresh Then GetRegistrationInfo()
    End Sub

    Private Sub CISKey__OnUpdatePathFound(ByVal Message As String, ByVal Path As String) Handles CISKey_.OnUpdatePathFound
        ' The first argument is True only when the found path is not blank.
        If sBar_ IsNot Nothing Then sBar_.ShowAvailableUpdate(Path.Trim.Length > 0, Path)
    End Sub

    ''' <summary>Tools > Default Settings: the preparer's settings and the e-mail settings, stored in the registry.</summary>
    Private Sub ShowDefaultSettings()
        Dim Settings As DefaultSettings = moDataProvider_.CaseManager.DefaultSettingsBO
        ' The dialog edits the same DefaultSettings object that the case manager holds, and its
        ' ApplyChanges stores it.
        Using frm As New frmDefaultSettings(Settings)
            frm.ShowDialog()
        End Using
    End Sub

    ''' <summary>
    ''' The Docs page asks, on its first visit, for newer document templates (as HUD's
    ''' AskForDocsUpdate): an unlicensed FamilyDocs module is told so; a newer version than the
    ''' installed one is offered for download.
    ''' </summary>
    Private Sub Ask4DocsUpdate()
        ' Only a warning; the version check below runs whether or not FamilyDocs is licensed.
        If Not CISKey_.IsPracticeValid(CISKey.clsMain.CISModules.FamilyDocs, "", "", False) Then
            MessageBox.Show("FamilyDocs is not licensed. Only few forms will be shown and demo will be printed on Forms.", "FamilyDocs", MessageBoxButtons.OK, MessageBoxIcon.Error)
        End If
        Dim Versions As DataTable = CISKey_.GetFamilyDocsAvailableVersions()
        ' No version table means no prompt at all.
        If Versions Is Nothing Then Exit Sub
        Dim Installed As Integer = moDataProvider_.CaseManager.DefaultSettingsBO.GetDocsInstalledVersion()
        For Each Row As DataRow In Versions.Rows
            ' Each newer row prompts on its own. For example, with version 3 installed and rows
            ' for 4 and 5, the user is asked twice; AndAlso keeps older rows from prompting.
            If CInt(Row("VersionNum")) > Installed AndAlso MessageBox.Show("Updated System Templates Available. Do you want to download?", "Update", MessageBoxButtons.YesNo, MessageBoxIcon.Question) = DialogResult.Yes Then
                Process.Start(Row("UpdatePath").ToString)
            End If
        Next
    End Sub
#End Region

End Class

''' <summary>The default settings and e-mail settings in one OK/Cancel dialog; OK stores them.</summary>
Public Class frmDefaultSettings
    Inherits ElbeZa.CIS.GUI.frmDetailEditor

    Public Sub New(ByVal Settings As DefaultSettings)
        ' The base editor gets the caption and the settings object, which it keeps as Target_ for
        ' ApplyChanges.
        MyBase.New("Default Settings", Settings)
        ' The configuration control is added to the field panel before the e-mail fields.
        pnlFields_.Controls.Add(New ElbeZa.CIS.GUI.ucConfiguration(Settings))
        AddFields("E-mail Settings", Settings.EmailSettings)
        Size = New Size(620, 700)
    End Sub

    Protected Overrides Sub ApplyChanges()
        ' Target_ is the Settings passed to the constructor, so the cast holds and Save stores the
        ' edited object.
        CType(Target_, DefaultSettings).Save()
    End Sub
End Class
