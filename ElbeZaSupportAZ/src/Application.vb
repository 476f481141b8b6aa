' Runs the main plugin of the application. On start it applies a pending product update flag,
' starts the menu, information, explorer and status bar plugins, and builds the menus. It then
' checks the license, requires the database version to equal AppReqDBVersion and loads the
' recent-file list. Menu clicks pass through OnMenuItemClicked to the handlers for new, open,
' save, print, timer, activation, update and help. New, open, download and shutdown first stop a
' running timer and call AskForSaveChanges, which can cancel the action. Stopping undoes startup,
' and InternalCall_ lets update paths shut down without a second save prompt.
Imports ElbeZa.SupportAZ.Data
Imports ElbeZa.SupportAZ.Common
Imports ElbeZa.SupportAZ.BO
Partial Public Class Application
    Inherits ElbeZa.Plugin
    ''' <summary>
    ''' StartPlugin needs the database version to match this value exactly. For example, a database
    ''' at 199 or 201 throws, and StartPlugin then returns -2 after showing the message.
    ''' </summary>
    Private Const AppReqDBVersion As Integer = 200 'Increment value if any change needed in Db
    ''' <summary>
    ''' The keys with a T prefix are not added to the menu here. OnMenuItemClicked handles them
    ''' together with the matching menu keys.
    ''' </summary>
    Private Const mnuGNew As String = "TNew"
    Private Const mnuGOpen As String = "TOpen"
    Private Const mnuGSave As String = "TSave"
    Private Const mnuTClose As String = "TClose"
    Private Const mnuGPrint As String = "TPrint"
    Private Const mnuGHelp As String = "THelp"
    Private Const mnuNewCase As String = "NewCase"
    Private Const mnuOpen As String = "Open"
    Private Const mnuSave As String = "Save"
    Private Const mnuSaveAs As String = "SaveAs"
    Private Const mnuExit As String = "Exit"
    Private Const mnuActivate As String = "Activate"
    Private Const mnuAbout As String = "About"
    Private Const mnuDownloadUpdate As String = "Download Update"
    Private Const mnuTechSupport As String = "TechSupport"
    Private Const mnuHowDoI As String = "How Do I"
    Private Const mnuCourtRules As String = "CourtRules"
    Private Const mnuPDFUserManual As String = "PDFUsersManual"
    Private Const mnuPrint As String = "Print"
    Private Const mnuTimerMain As String = "Timer"
    Private Const mnuTimerStart As String = "Start"
    Private Const mnuTimerStop As String = "Stop"
    Private Const mnuTimerLog As String = "Log"

    ''' <summary>
    ''' This string is both the menu key and the Select Case label for opening the default settings
    ''' dialog.
    ''' </summary>
    Private Const FirmSettings As String = "Default Settings"
    Private Const c_Merge As String = "Generate Form"
    Private Const c_Edit As String = "Edit Template"
    Private Const c_Restore As String = "Restore Template"
    Private Const c_TemplateRestoreMsg As String = "Template restored successfully."
    Private Const c_RestoreMsg As String = "Template will be restored to original ValdaLor supplied format." & _
        vbCrLf & "Any changes made will be lost. Continue?"
    ''' <summary>
    ''' Only the OnUpdatePathFound handler sets this value. StartPlugin reads it to tell whether an
    ''' update was accepted while startup was running.
    ''' </summary>
    Private UpdatePath_ As String = ""
    ''' <summary>
    ''' When true, StopPlugin skips the save prompt. It is set just before Registrar.Stop on the
    ''' update paths, which have already prompted or which start an external process.
    ''' </summary>
    Friend InternalCall_ As Boolean = False
    Private WithEvents menu_ As IMenuProvider
    Private sBar_ As IStatusBar
    ''' <summary>
    ''' This object is created lazily by several methods. Because it is declared WithEvents,
    ''' assigning it hooks up easySupportAZKey__OnUpdatePathFound.
    ''' </summary>
    Private WithEvents easySupportAZKey_ As EzSupportAZKey.clsMain = Nothing
    Private WithEvents SupportAZLicKey As New EzSupportAZKey.clsMain

    ''' <summary>
    ''' This provider is obtained in StartPlugin. Nearly every handler goes through its CaseManager,
    ''' so the handlers must not run before startup finishes.
    ''' </summary>
    Private moDataProvider_ As IDataProvider
    ''' <summary>
    ''' AddRecentFilesMenu sets this list only when the main menu plugin exists. LoadRecentFiles,
    ''' UpdateRecentFileList and SaveRecentFileList all assume it is set.
    ''' </summary>
    Private WithEvents FileListTool_ As Infragistics.Win.UltraWinToolbars.ListTool
    ''' <summary>
    ''' This flag stops a second StartPlugin call from running startup again. StopPlugin returns -1
    ''' when the flag is false.
    ''' </summary>
    Private started_ As Boolean = False
    ''' <summary>
    ''' While this is true, the next save checks the demo save limit. New case, opening a different
    ''' file, Save As and startup set it, and OnFileSave clears it once the check passes.
    ''' </summary>
    Private CheckFSCCntOnSave_ As Boolean
    Private WithEvents Timer_ As System.Windows.Forms.Timer = Nothing
    ''' <summary>
    ''' StopTimer subtracts StartSpan_ from EndSpan_ to get the elapsed time it reports.
    ''' </summary>
    Private StartSpan_ As TimeSpan
    Private EndSpan_ As TimeSpan
    Private TimerRunning_ As Boolean = False

    ''' <summary>
    ''' The handler is attached here, before StartPlugin, so messages such as ShowDefaultSettings
    ''' can arrive as soon as the plugin is initialized.
    ''' </summary>
    Public Overrides Function InitPlugin(ByVal data As Object) As Integer
        AddHandler OnMessage, AddressOf OnMessageCall
        Return 0
    End Function

    Public Overrides Function StartPlugin(ByVal data As Object) As Integer
        ' StartPlugin returns 0 on success. It returns -2 when startup throws or when an accepted
        ' update has already started shutdown.
        StartPlugin = 0
        Try
            'Open Main Access Database & create instance of Main Data Object
            If Not started_ Then
                started_ = True
                CheckFSCCntOnSave_ = True
                Try
                    ' The registry flag is cleared before InstallUpdate runs, so a failed update
                    ' is not tried again on every start. Any exception in this block is swallowed
                    ' and startup carries on.
                    If ProductRegUpdateValue Then
                        ProductRegUpdateValue = False
                        InstallUpdate()
                        ' A non-empty path means the update handler has already started the update
                        ' process and asked the registrar to stop. Startup is abandoned here.
                        If UpdatePath_.Trim.Length > 0 Then
                            Return -2
                        End If
                    Else
                        SetProductHardUpdateIfExists()
                    End If
                Catch ex As Exception

                End Try

                Shell.Instance.Host.Visible = True
                Registrar.Instance().Shell.Host.BackColor = System.Drawing.SystemColors.Control
                Dim plugin As Plugin = Nothing

                plugin = Registrar.Instance.GetPlugin("ElbeZa.SupportAZ.MainMenu")
                If (Not plugin Is Nothing) Then
                    plugin.StartPlugin(Nothing)
                End If

                plugin = Registrar.Instance.GetPlugin("ElbeZa.SupportAZ.Information")
                If (Not plugin Is Nothing) Then
                    plugin.StartPlugin(Nothing)
                End If

                plugin = Registrar.Instance.GetPlugin("ElbeZa.SupportAZ.Explorer")
                If (Not plugin Is Nothing) Then
                    plugin.StartPlugin(Nothing)
                End If

                plugin = Registrar.Instance.GetPlugin("ElbeZa.SupportAZ.StatusBar")
                If (Not plugin Is Nothing) Then
                    plugin.StartPlugin(Nothing)
                End If

                ' The same MainMenu plugin is fetched again and cast to IMenuProvider, so that the
                ' menu entries can be added and its click event handled.
                menu_ = CType(Registrar.Instance.GetPlugin("ElbeZa.SupportAZ.MainMenu"), IMenuProvider)
                If (Not menu_ Is Nothing) Then
                    menu_.AddSubMenu("File", mnuNewCase, "&New", "imgNew", False, Shortcut.CtrlN)
                    menu_.AddSubMenu("File", mnuOpen, "&Open...", "imgOpen", False, System.Windows.Forms.Shortcut.CtrlO)
                    menu_.AddSubMenu("File", mnuSave, "&Save", "imgSave", False, System.Windows.Forms.Shortcut.CtrlS, False, True)
                    menu_.AddSubMenu("File", mnuSaveAs, "Save &As...", "imgDefault", False, System.Windows.Forms.Shortcut.None)
                    menu_.AddSubMenu("File", mnuPrint, mnuPrint, "imgPrint", False, System.Windows.Forms.Shortcut.CtrlP)
                    ' This must run before LoadRecentFiles, because it sets FileListTool_, which
                    ' LoadRecentFiles fills.
                    AddRecentFilesMenu()
                    menu_.AddSubMenu("File", mnuExit, "E&xit", "imgDefault", False, System.Windows.Forms.Shortcut.None, False, True)
                    menu_.AddSubMenu("Tools", FirmSettings, "&Default Settings", "imgDefaultSettings", False, System.Windows.Forms.Shortcut.None)
                    menu_.AddPopupSubMenu("Tools", mnuTimerMain, mnuTimerMain, "imgDefault")
                    menu_.AddSubMenu(mnuTimerMain, mnuTimerStart, mnuTimerStart, "imgDefaultSettings", True, System.Windows.Forms.Shortcut.None)
                    menu_.AddSubMenu(mnuTimerMain, mnuTimerStop, mnuTimerStop, "imgDefaultSettings", True, System.Windows.Forms.Shortcut.None)
                    menu_.AddSubMenu(mnuTimerMain, mnuTimerLog, mnuTimerLog, "imgExp", True, System.Windows.Forms.Shortcut.None)

                    menu_.AddSubMenu("Help", mnuHowDoI, "&How Do I", "imgHelp", False, System.Windows.Forms.Shortcut.F1)
                    menu_.AddSubMenu("Help", mnuCourtRules, "Court Rules", "imgHelp", False, System.Windows.Forms.Shortcut.None)
                    menu_.AddSubMenu("Help", mnuPDFUserManual, "PDF User Manual", "imgPDFManual", False, System.Windows.Forms.Shortcut.CtrlM)
                    menu_.AddSubMenu("Help", mnuActivate, "&Activate", "imgActivate", False, System.Windows.Forms.Shortcut.None, False, True)
                    menu_.AddSubMenu("Help", mnuDownloadUpdate, "Download &Update", "imgDownload", False, System.Windows.Forms.Shortcut.None)
                    menu_.AddSubMenu("Help", mnuTechSupport, "ValdaLor Support Center", "imgHelp", False, System.Windows.Forms.Shortcut.None)
                    menu_.AddSubMenu("Help", mnuAbout, "A&bout", "imgDefault", False, System.Windows.Forms.Shortcut.None, False, True)
                    AddHandler menu_.OnMenuItemClicked, AddressOf OnMenuItemClicked
                    ' The timer starts out idle, so only Start is enabled. StopTimer switches the
                    ' two entries back after each run.
                    menu_.DisableMenuItem(mnuTimerStop)
                End If

                sBar_ = CType(Registrar.Instance().GetPlugin("ElbeZa.SupportAZ.StatusBar"), IStatusBar)

                'Create instance of Main Data Object
                DataManager.Instance()
                ' The data provider is obtained only here. Every later step depends on it,
                ' including the registration check, the window title and the recent files.
                moDataProvider_ = CType(Registrar.Instance().GetPlugin("ElbeZa.SupportAZ.Data.DataProvider"), IDataProvider)

                ' Passing true allows the renewal-code prompt at startup. Later calls from
                ' OnActivate pass false.
                GetRegistrationInfo(True)
                SetApplicationText()
                LoadRecentFiles()
                '*********** Check database version
                Dim DBVersion As Integer = moDataProvider_.GetDbVersion()

                If DBVersion > AppReqDBVersion Then
                    Throw New Exception("Database version is higher than Application required DB version." + vbCrLf + _
                                        "EzSupport-AZ will shut down.")
                ElseIf DBVersion < AppReqDBVersion Then
                    Throw New Exception("Database version is lower than Application required DB version." + vbCrLf + _
                                        "EzSupport-AZ will shut down.")
                End If
                '************************************************
                If moDataProvider_.CaseManager.DefaultSettingsBO.AttName.Trim.Length = 0 Then
                    ShowFirmSettings(True, DefSettingsTabs.No_Local)
                End If
                plugin = Registrar.Instance().GetPlugin("ElbeZa.SupportAZ.CaseInfo")
                If (Not plugin Is Nothing) Then
                    plugin.RefreshPlugin("AddPrevNextMenu")
                End If
            End If
        Catch ex As Exception
            StartPlugin = -2
            MessageBox.Show(ex.Message, "Error", MessageBoxButtons.OK, MessageBoxIcon.Error)
        End Try
    End Function

    Public Overrides Function associate() As Integer
        ' This only refreshes the status bar reference. GetRegistrationInfo skips the status text
        ' while the reference is Nothing.
        sBar_ = CType(Registrar.Instance().GetPlugin("ElbeZa.SupportAZ.StatusBar"), IStatusBar)
        Return 0
    End Function

    ''' <summary>
    ''' StopPlugin returns -1 when the plugin was never started or the user cancels the save prompt,
    ''' and 0 after everything is closed. An error during the prompt is shown, and shutdown still
    ''' goes ahead.
    ''' </summary>
    Public Overrides Function StopPlugin(ByVal data As Object) As Integer
        If started_ Then
            Try
                ' A running timer is stopped first, so its elapsed time is reported before the
                ' case is closed.
                CheckForTimer()
                If Not InternalCall_ Then
                    Dim Cancel As Boolean = False
                    AskForSaveChanges(Cancel)
                    If Cancel Then
                        Return -1
                    End If
                End If
            Catch ex As Exception
                MessageBox.Show(ex.Message, "Error", MessageBoxButtons.OK, MessageBoxIcon.Error)
            End Try
            CloseAll()
            started_ = False
            Return 0
        End If
        Return -1
    End Function

    ''' <summary>
    ''' CloseAll hides the host, detaches the menu click handler before the menu plugin stops, and
    ''' then stops the child plugins in the same order StartPlugin started them.
    ''' </summary>
    Private Sub CloseAll()
        Shell.Instance.Host.Visible = False

        If Not menu_ Is Nothing Then
            RemoveHandler menu_.OnMenuItemClicked, AddressOf OnMenuItemClicked
        End If

        Registrar.Instance().Shell.Host.BackColor = System.Drawing.SystemColors.Control
        Dim plugin As Plugin = Nothing
        plugin = Registrar.Instance.GetPlugin("ElbeZa.SupportAZ.MainMenu")
        If (Not plugin Is Nothing) Then
            plugin.StopPlugin(Nothing)
        End If

        plugin = Registrar.Instance.GetPlugin("ElbeZa.SupportAZ.Information")
        If (Not plugin Is Nothing) Then
            plugin.StopPlugin(Nothing)
        End If

        plugin = Registrar.Instance.GetPlugin("ElbeZa.SupportAZ.Explorer")
        If (Not plugin Is Nothing) Then
            plugin.StopPlugin(Nothing)
        End If

        plugin = Registrar.Instance.GetPlugin("ElbeZa.SupportAZ.StatusBar")
        If (Not plugin Is Nothing) Then
            plugin.StopPlugin(Nothing)
        End If

        If (Not menu_ Is Nothing) Then
            CType(menu_, Plugin).StopPlugin(Nothing)
        End If
    End Sub

    Private Sub AddRecentFilesMenu()
        ' The menu provider owns the recent-file tool. This only keeps a typed reference, so that
        ' its click event reaches FileListTool__ToolClick.
        FileListTool_ = DirectCast(menu_.RecentFileList, Infragistics.Win.UltraWinToolbars.ListTool)

    End Sub

    ''' <summary>
    ''' The stored list is added in its saved order, with each name used as both key and text.
    ''' Nothing is added when the settings return Nothing.
    ''' </summary>
    Private Sub LoadRecentFiles()
        Dim FileList() As String
        Dim FirmSettings As DefaultSettings = moDataProvider_.CaseManager.DefaultSettingsBO()
        FileList = FirmSettings.GetRecentFileList()
        If Not FileList Is Nothing Then
            Dim i As Integer
            For i = 0 To FileList.GetUpperBound(0)
                FileListTool_.ListToolItems.Add(FileList(i), FileList(i))
            Next
        End If
    End Sub
    ''' <summary>
    ''' Keeps a most-recent-first list of at most 4 entries. Example with A,B,C,D (A newest):
    ''' opening E drops the last entry, giving E,A,B,C. Reopening C moves it up, giving C,A,B,D.
    ''' With fewer than 4 entries a new name is inserted at the top. The list is saved after
    ''' every change.
    ''' </summary>
    Private Sub UpdateRecentFileList(ByVal CurrentFileName As String)
        ' With fewer than four items and a new name, nothing is removed. Otherwise the entry to
        ' drop is either the existing copy of the name or the last item.
        If FileListTool_.ListToolItems.Count < 4 AndAlso FileListTool_.ListToolItems.IndexOf(CurrentFileName) = -1 Then
            FileListTool_.ListToolItems.Insert(0, CurrentFileName, CurrentFileName)
        Else
            Dim FileListToolItem As Infragistics.Win.UltraWinToolbars.ListToolItem = Nothing
            If FileListTool_.ListToolItems.IndexOf(CurrentFileName) = -1 Then
                FileListToolItem = FileListTool_.ListToolItems(FileListTool_.ListToolItems.Count - 1)
            Else
                FileListToolItem = FileListTool_.ListToolItems.Item(FileListTool_.ListToolItems.IndexOf(CurrentFileName))
            End If
            FileListTool_.ListToolItems.Remove(FileListToolItem)
            FileListTool_.ListToolItems.Insert(0, CurrentFileName, CurrentFileName)
        End If
        SaveRecentFileList()
    End Sub
    ''' <summary>
    ''' The array grows one slot per item with ReDim Preserve. When the tool is empty, FileList
    ''' stays Nothing and is passed on as Nothing.
    ''' </summary>
    Private Sub SaveRecentFileList()
        Dim FileList() As String = Nothing
        Dim i As Integer
        For i = 0 To FileListTool_.ListToolItems.Count() - 1
            ReDim Preserve FileList(i)
            ' The key is stored, not the display text. LoadRecentFiles sets both to the full path,
            ' so the two are the same.
            FileList(i) = FileListTool_.ListToolItems.Item(i).Key

        Next
        Dim FirmSettings As DefaultSettings = moDataProvider_.CaseManager.DefaultSettingsBO
        FirmSettings.SaveRecentFileList(FileList)

    End Sub
    ''' <summary>
    ''' These are bus messages from other plugins. For UpdWarningClickeRd, messageArgs.Tag holds the
    ''' path of the update to launch.
    ''' </summary>
    Public Sub OnMessageCall(ByVal sender As Object, ByVal messageId As String, ByVal messageArgs As Item)
        If messageId = "ShowDefaultSettings" Then
            ShowFirmSettings(False, DefSettingsTabs.Local)
        ElseIf messageId = "UpdWarningClickeRd" Then
            Dim Cancel As Boolean = False
            AskForSaveChanges(Cancel)
            ' If the user cancels the save prompt, the update is not launched and the application
            ' keeps running.
            If Cancel Then Exit Sub
            Dim UpdatePath As String = CType(messageArgs.Tag, String)
            If UpdatePath.Trim.Length > 0 Then
                System.Diagnostics.Process.Start(UpdatePath)
                ' This is set before Stop so that StopPlugin does not ask to save again, since the
                ' user was just asked.
                InternalCall_ = True
                Registrar.Instance().Stop()
            End If
        End If
    End Sub

    Private Sub OnMenuItemClicked(ByVal sender As Object, ByVal key As String)
        Select Case key
            ' Closing a case goes through the same path as creating a new one: stop the timer,
            ' prompt to save, then reset to an empty case.
            Case mnuNewCase, mnuGNew, mnuTClose
                'New case file
                OnNewCase()
            Case mnuOpen, mnuGOpen
                'open a case file
                OnOpenCaseFile()
            Case mnuSave, mnuGSave
                'save current case file
                Try
                    Cursor.Current = Cursors.WaitCursor
                    ' Save passes the loaded name, so an untitled case, with an empty name, falls
                    ' through to the Save As dialog in OnFileSave.
                    OnFileSave(moDataProvider_.CaseManager.LoadedFileName.Trim())
                Catch ex As Exception
                    Cursor.Current = Cursors.Default
                    MessageBox.Show(ex.Message, "Error", MessageBoxButtons.OK, MessageBoxIcon.Error)
                Finally
                    Cursor.Current = Cursors.Default
                End Try
            Case mnuSaveAs
                'save file as diffrent case file
                Try
                    Cursor.Current = Cursors.WaitCursor
                    ' Save As always rechecks the demo save limit, because it creates a new file.
                    CheckFSCCntOnSave_ = True
                    OnFileSave()
                Catch ex As Exception
                    Cursor.Current = Cursors.Default
                    MessageBox.Show(ex.Message, "Error", MessageBoxButtons.OK, MessageBoxIcon.Error)
                Finally
                    Cursor.Current = Cursors.Default
                End Try
            Case mnuPrint, mnuGPrint
                'Print options
                Try
                    Cursor.Current = Cursors.WaitCursor
                    OnPrint()
                Catch ex As Exception
                    Cursor.Current = Cursors.Default
                    MessageBox.Show(ex.Message, "Error", MessageBoxButtons.OK, MessageBoxIcon.Error)
                Finally
                    Cursor.Current = Cursors.Default
                End Try
            Case mnuTimerStart
                Try

                    StartTimer()
                Catch ex As Exception
                    MessageBox.Show(ex.Message, "Error", MessageBoxButtons.OK, MessageBoxIcon.Error)
                End Try

            Case mnuTimerStop
                Try
                    StopTimer()
                Catch ex As Exception
                    MessageBox.Show(ex.Message, "Error", MessageBoxButtons.OK, MessageBoxIcon.Error)
                End Try

            Case mnuTimerLog
                Try

                    ShowTimerLog()
                Catch ex As Exception
                    MessageBox.Show(ex.Message, "Error", MessageBoxButtons.OK, MessageBoxIcon.Error)
                End Try

            Case mnuExit
                'exit from application
                Registrar.Instance().Stop()
            Case mnuActivate
                'Activation code
                Try
                    Cursor.Current = Cursors.WaitCursor
                    OnActivate("")
                Catch ex As Exception
                    Cursor.Current = Cursors.Default
                    MessageBox.Show(ex.Message, "Error", MessageBoxButtons.OK, MessageBoxIcon.Error)
                Finally
                    Cursor.Current = Cursors.Default
                End Try
            Case mnuDownloadUpdate
                'Download Update
                OnDownloadUpdate()
            Case mnuTechSupport
                'Technical Support Link
                OnOpenInternetBrowser("http://www.vendor.example/techsupport")
            Case mnuHowDoI, mnuGHelp
                'Get Help
                Try
                    Cursor.Current = Cursors.WaitCursor
                    Utility.OnHelp(Nothing)
                Catch ex As Exception
                    Cursor.Current = Cursors.Default
                    MessageBox.Show(ex.Message, "Error", MessageBoxButtons.OK, MessageBoxIcon.Error)
                    Cursor.Current = Cursors.Default
                End Try

            Case mnuCourtRules
                'Court Rules
                Try
                    Cursor.Current = Cursors.WaitCursor
                    OnOpenInternetBrowser("http://www.vendor.example/AZguideline")
                Catch ex As Exception
                    Cursor.Current = Cursors.Default
                    MessageBox.Show(ex.Message, "Error", MessageBoxButtons.OK, MessageBoxIcon.Error)
                    Cursor.Current = Cursors.Default
                End Try

            Case mnuPDFUserManual

                Try
                    Cursor.Current = Cursors.WaitCursor
                    OnPDFManual("EzSupport - AZ User Manual.pdf")
                Catch ex As Exception
                    Cursor.Current = Cursors.Default
                    MessageBox.Show(ex.Message, "Error", MessageBoxButtons.OK, MessageBoxIcon.Error)
                Finally
                    Cursor.Current = Cursors.Default
                End Try

            Case FirmSettings
                'Default settings
                ShowFirmSettings(False, DefSettingsTabs.No_Local)
            Case mnuAbout
                Try
                    ''About Dialog
                    Dim about As New About
                    With about
                        .Parent_ = Me
                        .ShowDialog()
                    End With
                Catch ex As Exception
                    MessageBox.Show(ex.Message, "Error", MessageBoxButtons.OK, MessageBoxIcon.Error)
                End Try
        End Select
    End Sub

    ''' <summary>
    ''' The file name is joined to the help folder path with a backslash. If the file is missing,
    ''' the message shows the full path that was tried.
    ''' </summary>
    Private Sub OnHelp(ByVal FileName As String)
        'Open help file in Help folder
        Dim strHelpFilePath As String = GetHelpFolderPath() + "\" + FileName
        Dim fIn As System.IO.FileInfo
        Dim strMsg As String
        fIn = New System.IO.FileInfo(strHelpFilePath)
        If fIn.Exists Then
            Help.ShowHelp(ElbeZa.Registrar.Instance().Shell.Host, strHelpFilePath)
        Else
            strMsg = strHelpFilePath & " file not found."
            MessageBox.Show(strMsg)
        End If
    End Sub
    ''' <summary>
    ''' The manual opens with whatever program the system associates with the file. A missing file
    ''' gives a message showing the full path instead of an error.
    ''' </summary>
    Private Sub OnPDFManual(ByVal FileName As String)
        'Open manual in Help folder
        Dim strHelpFilePath As String = GetHelpFolderPath() + "\" + FileName
        Dim fIn As System.IO.FileInfo
        Dim strMsg As String
        fIn = New System.IO.FileInfo(strHelpFilePath)
        If fIn.Exists Then
            System.Diagnostics.Process.Start(strHelpFilePath)
        Else
            strMsg = strHelpFilePath & " file not found."
            MessageBox.Show(strMsg)
        End If

    End Sub
    Private Sub OnOpenInternetBrowser(ByVal WebPath As String)
        'Open Internet Browser
        System.Diagnostics.Process.Start(WebPath)
    End Sub

    ''' <summary>
    ''' An empty RenewalCode shows the setup dialog. A renewal code from GetRegistrationInfo is
    ''' imported without any dialog.
    ''' </summary>
    Private Sub OnActivate(ByVal RenewalCode As String)
        ''Get/Set activation code
        Dim SetupCode As EzSupportAZKey.CodeSetup = Nothing
        Dim strMsg As String = ""
        Dim strShortMsg As String = ""
        Dim IsValidPractice As Boolean = False
        SetupCode = New EzSupportAZKey.CodeSetup
        If RenewalCode.Trim.Length > 0 Then
            SetupCode.ImportSetupCode(RenewalCode.Trim)
        Else
            SetupCode.ShowDialog()
        End If
        '******
        If SetupCode.NeedRefresh Then
            If easySupportAZKey_ Is Nothing Then easySupportAZKey_ = New EzSupportAZKey.clsMain
            IsValidPractice = easySupportAZKey_.IsPracticeValid(EzSupportAZKey.clsMain.EZSupAZModules.Real_Estate, strMsg, strShortMsg, False)
            If IsValidPractice Then
                MessageBox.Show("Congratulations! EzSupport-AZ has been successfully activated.")
            End If
            GetRegistrationInfo(False)
        End If

    End Sub

    ''' <summary>
    ''' The license state sets IsAppActive and the status text. At most one short message box
    ''' follows, unless the user accepts a renewal, which then activates instead.
    ''' </summary>
    Private Sub GetRegistrationInfo(ByVal CheckRenewalCode As Boolean)
        Dim strMsg As String = ""
        Dim strShortMsg As String = ""
        Dim IsValidPractice As Boolean = False
        ' This starts false and nothing here assigns it, so it can only become true through
        ' IsPracticeValid.
        Dim IsRenew As Boolean = False
        If easySupportAZKey_ Is Nothing Then easySupportAZKey_ = New EzSupportAZKey.clsMain
        IsValidPractice = easySupportAZKey_.IsPracticeValid(EzSupportAZKey.clsMain.EZSupAZModules.Real_Estate, strMsg, strShortMsg, IsRenew)
        moDataProvider_.IsAppActive = IsValidPractice
        If Not sBar_ Is Nothing Then sBar_.SetStatusBarText(strMsg)
        ' Without the renewal path, the short message is shown whenever it is not blank.
        If CheckRenewalCode And IsRenew Then
            Dim IsClientManager As Boolean = False
            Dim RenewalCode As String = easySupportAZKey_.GetRenewalCode(IsClientManager)
            If RenewalCode.Trim.Length > 0 Then
                Dim Msg As String = "A subscription renewal license of EzSupport-AZ is available. Do you want to renew EzSupport-AZ on this machine?"
                If MessageBox.Show(Msg, "Code Renewal", MessageBoxButtons.YesNo, MessageBoxIcon.Exclamation, MessageBoxDefaultButton.Button2) = DialogResult.Yes Then
                    OnActivate(RenewalCode.Trim)
                Else
                    If strShortMsg.Trim.Length > 0 Then MessageBox.Show(strShortMsg)
                End If
            Else
                ' When there is no renewal code, the short message is not shown if GetRenewalCode
                ' reports a client manager.
                If Not IsClientManager Then
                    If strShortMsg.Trim.Length > 0 Then MessageBox.Show(strShortMsg)
                End If
            End If
        Else
            If strShortMsg.Trim.Length > 0 Then MessageBox.Show(strShortMsg)

        End If
    End Sub

    Private Sub OnDownloadUpdate()
        Try
            Dim Msg As String = "To download update, EzSupport-AZ needs to be closed." & vbCrLf & _
            "Do you want to continue?"
            ' Answering No leaves everything as it was, including a running timer and any unsaved
            ' changes.
            If MessageBox.Show(Msg, "Update Download", MessageBoxButtons.YesNo, MessageBoxIcon.Question, MessageBoxDefaultButton.Button1) = DialogResult.No Then
                Exit Sub
            End If
            CheckForTimer()
            Dim Cancel As Boolean = False
            AskForSaveChanges(Cancel)
            If Cancel Then Exit Sub
            InstallUpdate()
        Catch ex As Exception
            MessageBox.Show(ex.Message, "Error", MessageBoxButtons.OK, MessageBoxIcon.Error)
        End Try

    End Sub

    ''' <summary>
    ''' InstallUpdate only asks for the product update path. Any follow-up comes through the
    ''' OnUpdatePathFound handler, and errors are passed to the caller.
    ''' </summary>
    Private Function InstallUpdate() As Boolean
        Try
            If easySupportAZKey_ Is Nothing Then easySupportAZKey_ = New EzSupportAZKey.clsMain
            easySupportAZKey_.GetProductUpdatePath()
            Return False
        Catch ex As Exception
            Throw
        End Try
        Return False
    End Function

    ''' <summary>
    ''' SaveOnly and DefaultTab go straight to the dialog's constructor. Errors while it is shown
    ''' are displayed, not thrown.
    ''' </summary>
    Private Sub ShowFirmSettings(ByVal SaveOnly As Boolean, ByVal DefaultTab As DefSettingsTabs)
        Try
            Dim Specific_Merge As ElbeZa.SupportAZ.GUI.frmDefaultSettings = New ElbeZa.SupportAZ.GUI.frmDefaultSettings(SaveOnly, DefaultTab)
            With Specific_Merge
                .ShowDialog()
            End With
        Catch ex As Exception
            MessageBox.Show(ex.Message, "Error", MessageBoxButtons.OK, MessageBoxIcon.Error)
        End Try
    End Sub

    Private Sub SetApplicationText()
        Registrar.Instance().Shell.SetApplicationText("EzSupport-AZ" + GetFileCaption)
    End Sub

    ''' <summary>
    ''' The caption is the loaded file name in parentheses with a leading space. For example, an
    ''' empty name gives " (Untitled)" and C:\a.cis gives " (C:\a.cis)".
    ''' </summary>
    Private Function GetFileCaption() As String
        Dim FileCaption As String = moDataProvider_.CaseManager.LoadedFileName.Trim()
        If FileCaption.Length = 0 Then
            FileCaption = " (Untitled)"
        Else
            FileCaption = " (" & FileCaption & ")"
        End If
        Return FileCaption
    End Function

    Private Sub OnNewCase()
        Try
            Cursor.Current = Cursors.WaitCursor
            CheckForTimer()
            Dim Cancel As Boolean = False
            AskForSaveChanges(Cancel)
            If Cancel Then Return
            ' A new case gets a fresh demo save check before it is first saved.
            CheckFSCCntOnSave_ = True
            moDataProvider_.CaseManager.CreateNew()
            SetApplicationText()
            RefreshCurrentPlugin()
        Catch ex As Exception
            Cursor.Current = Cursors.Default
            MessageBox.Show(ex.Message, "Error", MessageBoxButtons.OK, MessageBoxIcon.Error)
        Finally
            Cursor.Current = Cursors.Default
        End Try
    End Sub

    ''' <summary>
    ''' With no FileName, an open dialog is shown. A name from the recent list is checked first, and
    ''' a missing one is removed from the list and nothing is loaded.
    ''' </summary>
    Private Sub OnOpenCaseFile(Optional ByVal FileName As String = "")
        Try
            Cursor.Current = Cursors.WaitCursor
            CheckForTimer()
            Dim Cancel As Boolean = False
            AskForSaveChanges(Cancel)
            If Cancel Then Return

            If FileName.Trim.Length = 0 Then
                'Create an instance of File Info dialog
                FileName = GetFileName("cis", "cis files (*.cis)|*.cis", "")
            Else
                Dim FileInfo_ As System.IO.FileInfo = New System.IO.FileInfo(FileName)
                If Not FileInfo_.Exists Then
                    Dim tempFN As String = FileName
                    ' The name is cleared so that the load below is skipped. tempFN keeps the name
                    ' for the message and for removing the entry from the list.
                    FileName = ""
                    MessageBox.Show(tempFN + " does not exists.")
                    Dim FileListToolItem As Infragistics.Win.UltraWinToolbars.ListToolItem = Nothing
                    If FileListTool_.ListToolItems.IndexOf(tempFN) > -1 Then
                        FileListToolItem = FileListTool_.ListToolItems.Item(FileListTool_.ListToolItems.IndexOf(tempFN))
                    End If
                    FileListTool_.ListToolItems.Remove(FileListToolItem)
                    SaveRecentFileList()
                End If

            End If

            If FileName.Trim.Length > 0 Then
                ' Reopening the file that is already loaded keeps the current demo check state. A
                ' different file resets it.
                If Not FileName.Trim = moDataProvider_.CaseManager.LoadedFileName Then CheckFSCCntOnSave_ = True
                'Open file using given filename as parameter
                Try
                    moDataProvider_.CaseManager.LoadFile(FileName)
                Catch ex As Exception
                    Throw
                Finally
                    ' The title and plugins are refreshed even when the load fails. The recent
                    ' list is updated only after a load that succeeds.
                    SetApplicationText()
                    RefreshCurrentPlugin()
                End Try
                UpdateRecentFileList(FileName)
                ' The reader can return a non-fatal message after a load that succeeds. It is
                ' shown only when it is not blank.
                Dim retMsg As String = moDataProvider_.CaseManager.FileReader.Message
                If retMsg.Trim.Length > 0 Then MessageBox.Show(retMsg)
            End If

        Catch ex As Exception
            Cursor.Current = Cursors.Default
            MessageBox.Show(ex.Message, "Error", MessageBoxButtons.OK, MessageBoxIcon.Error)
        Finally
            Cursor.Current = Cursors.Default
        End Try
    End Sub

    ''' <summary>
    ''' This searches depth-first, in the order of Controls, and returns the first control that has
    ''' focus. It returns Nothing when nothing in the tree has focus.
    ''' </summary>
    Private Function GetFocusedControl(ByVal CurrentControl As Control) As Control
        Dim FocusedCtrl As Control = Nothing
        If CurrentControl.Focused Then
            Return CurrentControl
        End If
        For Each CtrlItem As Control In CurrentControl.Controls
            FocusedCtrl = GetFocusedControl(CtrlItem)
            If Not FocusedCtrl Is Nothing Then Return FocusedCtrl
        Next
        Return FocusedCtrl
    End Function

    ''' <summary>
    ''' Cancel becomes true when the user picks Cancel, when the save throws, or when the case is
    ''' still dirty afterwards. For example, an untitled case whose Save As dialog is dismissed
    ''' saves nothing, stays dirty, and so cancels the caller.
    ''' </summary>
    Private Sub AskForSaveChanges(ByRef Cancel As Boolean)
        Dim message As String = "Do you want to save changes?"
        ExecuteLostFocus()
        If moDataProvider_.CaseManager.IsDirty Then
            ' The default button is Cancel (Button3), so pressing Enter does not discard or save
            ' changes by accident.
            Select Case MessageBox.Show(message, mnuSave, MessageBoxButtons.YesNoCancel, MessageBoxIcon.Question, MessageBoxDefaultButton.Button3)
                Case DialogResult.Cancel
                    Cancel = True
                Case DialogResult.Yes
                    Try
                        OnFileSave(moDataProvider_.CaseManager.LoadedFileName.Trim())
                        If moDataProvider_.CaseManager.IsDirty Then Cancel = True
                    Catch ex As Exception
                        Cancel = True
                        MessageBox.Show(ex.Message, "Error", MessageBoxButtons.OK, MessageBoxIcon.Error)
                    End Try
            End Select
        End If
    End Sub

    ''' <summary>
    ''' Callers run this before changing or closing the case, so that a timing session is reported
    ''' through StopTimer.
    ''' </summary>
    Private Sub CheckForTimer()
        If TimerRunning_ Then StopTimer()
    End Sub

    Private Sub OnFileSave(Optional ByVal FileName As String = "")
        Dim addToList As Boolean = False

        ' An empty name means Save As. The dialog is pre-filled with the current name, and only
        ' names picked this way are added to the recent list.
        If FileName.Length = 0 Then
            FileName = GetNewFileName(moDataProvider_.CaseManager.LoadedFileName.Trim(), "cis", "cis files (*.cis)|*.cis")
            addToList = True
        End If

        If FileName.Trim.Length > 0 Then
            ' This can throw in demo mode. It runs before the flag is cleared, so a rejected save
            ' keeps the check active for the next try.
            UpdateAllowedSaveCount()
            CheckFSCCntOnSave_ = False
            ExecuteLostFocus()
            Dim RetVal As Integer = moDataProvider_.CaseManager.SaveFile(FileName)
            ' A return value of 0 means success. Only then are the title and the recent list
            ' updated, so a failed save leaves the case marked as it was.
            If RetVal = 0 Then
                SetApplicationText()
                If addToList Then UpdateRecentFileList(FileName)
            End If
        End If
    End Sub

    Private Sub OnPrint()
        Dim frmPrintOptions As ElbeZa.SupportAZ.Print.frmPrintOptions
        ExecuteLostFocus()
        frmPrintOptions = New ElbeZa.SupportAZ.Print.frmPrintOptions()
        With frmPrintOptions
            .ShowDialog()
        End With
    End Sub

    ''' <summary>
    ''' The save limit applies only while CheckFSCCntOnSave_ is set and the license check fails.
    ''' When IsAllowedToSaveFile refuses, the exception stops the save.
    ''' </summary>
    Private Sub UpdateAllowedSaveCount()
        Dim FirmSettings As DefaultSettings = moDataProvider_.CaseManager.DefaultSettingsBO()
        If easySupportAZKey_ Is Nothing Then easySupportAZKey_ = New EzSupportAZKey.clsMain
        If CheckFSCCntOnSave_ And Not easySupportAZKey_.IsPracticeValid(EzSupportAZKey.clsMain.EZSupAZModules.Real_Estate, "", "", False) Then
            If Not FirmSettings.IsAllowedToSaveFile() Then
                Throw New Exception("Can not save more files in Demo mode.")
            End If
        End If
    End Sub
    ''' <summary>
    ''' GetFileName returns an empty string when the dialog is cancelled. Callers treat an empty
    ''' name as doing nothing.
    ''' </summary>
    Private Function GetFileName(ByVal Ext As String, ByVal Filter As String, ByVal title As String) As String
        GetFileName = ""
        Dim Open As New OpenFileDialog
        With Open
            .DefaultExt = Ext
            .RestoreDirectory = True
            .CheckPathExists = True
            .InitialDirectory = moDataProvider_.CaseManager.DefaultSettingsBO.DefaultDocumentFolder
            If title.Trim.Length > 0 Then .Title = title
            .Filter = Filter
            If .ShowDialog() = DialogResult.OK Then
                GetFileName = .FileName
            End If
        End With
    End Function

    ''' <summary>
    ''' The dialog starts in the default document folder with the existing name filled in, and asks
    ''' before overwriting. It returns an empty string on cancel.
    ''' </summary>
    Private Function GetNewFileName(ByVal ExistingFileName As String, ByVal Ext As String, ByVal Filter As String) As String
        GetNewFileName = ""
        Dim SaveAs As New SaveFileDialog
        With SaveAs
            .DefaultExt = Ext
            .RestoreDirectory = True
            .OverwritePrompt = True
            .CheckPathExists = True
            .InitialDirectory = moDataProvider_.CaseManager.DefaultSettingsBO.DefaultDocumentFolder
            .Filter = Filter
            .FileName = ExistingFileName
            If .ShowDialog() = DialogResult.OK Then
                GetNewFileName = .FileName
            End If
        End With
    End Function

    ''' <summary>
    ''' The case-dependent plugins are only flagged with RefreshNeeded so that they reload later.
    ''' The explorer is refreshed at once.
    ''' </summary>
    Private Sub RefreshCurrentPlugin()
        Dim plugin As Plugin = Nothing
        plugin = Registrar.Instance.GetPlugin("ElbeZa.SupportAZ.CaseInfo")
        If (Not plugin Is Nothing) Then
            plugin.RefreshNeeded = True
        End If
        plugin = Registrar.Instance.GetPlugin("ElbeZa.SupportAZ.ChildSupportWorksheets")
        If (Not plugin Is Nothing) Then
            plugin.RefreshNeeded = True
        End If
        plugin = Registrar.Instance.GetPlugin("ElbeZa.SupportAZ.SupportOrder")
        If (Not plugin Is Nothing) Then
            plugin.RefreshNeeded = True
        End If
        plugin = Registrar.Instance.GetPlugin("ElbeZa.SupportAZ.Finances")
        If (Not plugin Is Nothing) Then
            plugin.RefreshNeeded = True
        End If
        plugin = Registrar.Instance.GetPlugin("ElbeZa.Docs.EzDocs")
        If (Not plugin Is Nothing) Then
            plugin.RefreshNeeded = True
        End If
        Dim plugin1 As Plugin = Registrar.Instance.GetPlugin("ElbeZa.SupportAZ.Explorer")
        If (Not plugin1 Is Nothing) Then
            plugin1.RefreshPlugin(Nothing)
        End If
    End Sub

    Private Sub FileListTool__ToolClick(ByVal sender As Object, ByVal e As Infragistics.Win.UltraWinToolbars.ToolClickEventArgs) Handles FileListTool_.ToolClick
        OnOpenCaseFile(e.ListToolItem.Key)
    End Sub
    Private Sub StopTimer()
        Timer_.Stop()
        TimerRunning_ = False

        menu_.DisableMenuItem(mnuTimerStop)
        menu_.EnableMenuItem(mnuTimerStart)
        Dim Diff As TimeSpan = EndSpan_.Subtract(StartSpan_)
        ' The elapsed time is turned into hours. For example, 90 minutes gives 1.5, which is
        ' passed to the timer detail form.
        Dim NumHours As Double = Diff.TotalMinutes / 60

        Dim tmrForm As New ElbeZa.SupportAZ.GUI.Forms.frmTimerDetail
        tmrForm.init(NumHours)
        tmrForm.ShowDialog()
    End Sub

    Private Sub ShowTimerLog()
        Dim fiLogDj As ElbeZa.SupportAZ.GUI.Forms.frmTimer = Nothing
        fiLogDj = New ElbeZa.SupportAZ.GUI.Forms.frmTimer
        fiLogDj.ShowDialog()
    End Sub

    ''' <summary>
    ''' Accepting the update stores the path for StartPlugin, launches it, and stops the application
    ''' without a save prompt. Declining leaves UpdatePath_ empty.
    ''' </summary>
    Private Sub easySupportAZKey__OnUpdatePathFound(ByVal Message As String, ByVal Path As String) Handles easySupportAZKey_.OnUpdatePathFound
        Dim result As System.Windows.Forms.DialogResult = DialogResult.No
        result = MessageBox.Show(Message, "ValdaLor Update", MessageBoxButtons.YesNo)
        If result = DialogResult.Yes Then
            UpdatePath_ = Path
            System.Diagnostics.Process.Start(Path)
            InternalCall_ = True
            Registrar.Instance().Stop()
        End If
    End Sub

    ''' <summary>
    ''' The product update flag is set only for a non-blank path, and a blank path never clears it.
    ''' </summary>
    Private Sub SetHardUpdateKey(ByVal Path As String)
        If Path.Trim.Length > 0 Then
            ProductRegUpdateValue = True
        End If

    End Sub

    ''' <summary>
    ''' The getter returns false when the key or the value is missing or cannot be parsed, because
    ''' every exception is swallowed. The setter stores the flag as the string "True" or "False",
    ''' which the getter parses with CBool.
    ''' </summary>
    Private Shared Property ProductRegUpdateValue() As Boolean
        Get
            Dim boolval As Boolean = False
            Dim hrKey As Microsoft.Win32.RegistryKey = Nothing
            Try
                Dim value As Object = Nothing
                hrKey = Common.GetRegKey("Software\ValdaLor\EzSupport\AZ\Preference", False)
                value = hrKey.GetValue("ProductUpdate")
                If Not value Is Nothing Then boolval = CBool(value.ToString())
            Catch ex As Exception
            Finally
                If Not hrKey Is Nothing Then hrKey.Close()
            End Try
            ' Assigning to the property name inside its own getter sets the value the getter
            ' returns.
            ProductRegUpdateValue = boolval
        End Get
        Set(ByVal Value As Boolean)
            Dim hrKey As Microsoft.Win32.RegistryKey = Nothing
            Try
                hrKey = Common.GetRegKey("Software\ValdaLor\EzSupport\AZ\Preference", True)
                hrKey.SetValue("ProductUpdate", Value.ToString(), Microsoft.Win32.RegistryValueKind.String)
            Catch ex As Exception

            Finally
                If Not hrKey Is Nothing Then hrKey.Close()
            End Try
        End Set
    End Property
End Class
