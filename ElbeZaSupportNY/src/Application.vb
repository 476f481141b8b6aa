' Runs the application's main plugin. On start it brings up the shell and its companion plugins,
' builds the File, Tools and Help menus, checks the license and the database version, and then
' routes menu clicks and bus messages to case operations (new, open, save, print, lite import),
' help, activation and updates. The data provider's CaseManager holds the loaded case that every
' handler reads and writes. started_ guards start and stop, CheckFSCCntOnSave_ decides whether the
' next save is checked against the demo limit, and InternalCall_ lets an update-driven shutdown
' skip the save prompt. StartPlugin must run first, because it sets moDataProvider_, menu_ and
' FileListTool_, which later handlers use without checking.
Imports ElbeZa.Utility, ElbeZa.SupportNY.GUI, ElbeZa.SupportNY.BO, ElbeZa.SupportNY.Print, ElbeZa.SupportNY.Common
Partial Public Class Application
    Inherits Plugin
    'IMPORTANT: We always need to increment following variable with DB_ versions
    'In future for major feature release we will introduce stored proc that be be used for DB upgrade, ALTER DB, add additional columns etc
    Private Const AppReqDBVersion As Integer = 210
    ''' <summary>
    ''' Keys with the T prefix are matched in OnMenuItemClicked alongside the plain menu keys and
    ''' run the same actions; TClose is routed to the new-case action.
    ''' </summary>
    Private Const mnuGNew As String = "TNew"
    Private Const mnuGOpen As String = "TOpen"
    Private Const mnuGSave As String = "TSave"
    Private Const mnuTClose As String = "TClose"
    Private Const mnuGPrint As String = "TPrint"
    Private Const mnuGHelp As String = "THelp"

    ''' <summary>
    ''' Keys for the items registered in StartPlugin. The key string is the item's identity in
    ''' OnMenuItemClicked, so a changed value must still match what was registered. mnuSave also
    ''' serves as the caption of the save-changes prompt.
    ''' </summary>
    Private Const mnuNewCase As String = "NewCase"
    Private Const mnuOpen As String = "Open"
    Private Const mnuSave As String = "Save"
    Private Const mnuSaveAs As String = "SaveAs"
    Private Const mnuExit As String = "Exit"
    Private Const mnuActivate As String = "Activate"
    Private Const mnuAbout As String = "About"
    Private Const mnuDownloadUpdate As String = "Download Update"
    Private Const mnuTrainingVideos As String = "TrainingVideos"
    Private Const mnuRemoteSupport As String = "RemoteSupport"
    Private Const mnuHowDoI As String = "How Do I"
    Private Const mnuCourtRules As String = "CourtRules"
    Private Const mnuPDFUserManual As String = "PDFUsersManual"
    Private Const mnuPDFCourtRules As String = "PDFCourtRules"
    Private Const mnuPrint As String = "Print"
    Private Const mnuTimerMain As String = "Timer"
    Private Const mnuTimerStart As String = "Start"
    Private Const mnuTimerStop As String = "Stop"
    Private Const mnuTimerLog As String = "Log"

    ''' <summary>
    ''' Serves both as the Tools menu item key and as its Select Case label in OnMenuItemClicked.
    ''' </summary>
    Private Const FirmSettings As String = "Default Settings"

    Private Const c_Merge As String = "Generate Form"
    Private Const c_Edit As String = "Edit Template"
    Private Const c_Restore As String = "Restore Template"
    Private Const c_TemplateRestoreMsg As String = "Template restored successfully."
    Private Const c_RestoreMsg As String = "Template will be restored to original Northwind Labs supplied format." + vbCrLf + "Any changes made will be lost. Continue?"

    ''' <summary>
    ''' Set only by the OnUpdatePathFound handler when the user accepts an update. StartPlugin
    ''' checks it after InstallUpdate and returns -2 when it is non-blank, so startup stops while
    ''' the installer runs.
    ''' </summary>
    Private UpdatePath_ As String = ""
    ''' <summary>
    ''' Set to True just before Registrar.Instance.Stop on the update paths, so StopPlugin skips
    ''' AskForSaveChanges; those paths have already asked the user.
    ''' </summary>
    Friend InternalCall_ As Boolean = False
    'private menu provider
    Private WithEvents menu_ As IMenuProvider
    'status bar provider
    Private sBar_ As IStatusBar
    ''' <summary>
    ''' License object, created on first use by whichever of GetRegistrationInfo, OnActivate,
    ''' InstallUpdate or UpdateAllowedSaveCount runs first. It is declared WithEvents so its
    ''' OnUpdatePathFound event reaches the handler further down.
    ''' </summary>
    Private WithEvents easySupportNYKey_ As EzSupportNYKey.clsMain = Nothing
    Private WithEvents SupportNYLicKey As New EzSupportNYKey.clsMain
    'our data 
    Private moDataProvider_ As Data.IDataProvider

    ''' <summary>
    ''' Recent-files list taken from the menu provider. Each item's key and text are the full file
    ''' path, and a ToolClick opens the path held in the key.
    ''' </summary>
    Private WithEvents FileListTool_ As Infragistics.Win.UltraWinToolbars.ListTool
    Private started_ As Boolean = False    ' plugin status
    ''' <summary>
    ''' True after start, New, Lite import, Save As, or opening a file other than the loaded one.
    ''' OnFileSave clears it once UpdateAllowedSaveCount passes, so only the first save of each such
    ''' case is checked against the demo limit.
    ''' </summary>
    Private CheckFSCCntOnSave_ As Boolean

    '#####Class functions
    '-----------------Implementation of Plugin-----------------------
    '1. InitPlugin
    '2. StartPlugin
    '3. StopPlugin 
    'End Class functions-------------------------------------------


    Public Overrides Function InitPlugin(ByVal data As Object) As Integer
        ' set up handlers
        AddHandler OnMessage, AddressOf OnMessageCall
        ' Only subscribes to bus messages. Menus, data and license work are left to StartPlugin.
        Return 0
    End Function ' Lifetime


    ' start plugin
    Public Overrides Function StartPlugin(ByVal data As Object) As Integer
        ' Result is 0 on success and -2 on any failure or when an accepted update aborts startup.
        Dim res As Integer = 0
        Try
            ' A second call returns 0 at once without rebuilding the menus or repeating the
            ' checks.
            If started_ Then            ' Only start this plugin once.
                Return res
            End If
            started_ = True
            CheckFSCCntOnSave_ = True
            'update product path if we need to do a update on startup
            Try
                ' The flag is cleared before InstallUpdate runs, so a declined or failed update is
                ' not retried on every launch. Errors in this block are swallowed, so update
                ' trouble never blocks startup.
                If ProductRegUpdateValue Then
                    ProductRegUpdateValue = False
                    InstallUpdate()
                    ' A non-blank UpdatePath_ means the user accepted and the installer was
                    ' started. The plugin returns -2 before showing anything else.
                    If UpdatePath_.Trim.Length > 0 Then
                        Return -2
                    End If
                Else
                    SetProductHardUpdateIfExists()
                End If
            Catch ex As Exception
            End Try

            'show the shell
            Shell.Instance().Host.Visible = True

            ' The same back colour is set again in CloseAll.
            Registrar.Instance.Shell.Host.BackColor = SystemColors.Control

            ' Companion plugins start in the order MainMenu, Information, Explorer, StatusBar. Any
            ' that the registrar does not return is skipped, and CloseAll stops them in the same
            ' order.
            Dim aPlugin As Plugin
            aPlugin = Nothing
            aPlugin = Registrar.Instance.GetPlugin("ElbeZa.SupportNY.MainMenu")
            If Not aPlugin Is Nothing Then
                aPlugin.StartPlugin(Nothing)
            End If

            aPlugin = Registrar.Instance.GetPlugin("ElbeZa.SupportNY.Information")
            If Not aPlugin Is Nothing Then
                aPlugin.StartPlugin(Nothing)
            End If

            aPlugin = Registrar.Instance.GetPlugin("ElbeZa.SupportNY.Explorer")
            If Not aPlugin Is Nothing Then
                aPlugin.StartPlugin(Nothing)
            End If

            aPlugin = Registrar.Instance.GetPlugin("ElbeZa.SupportNY.StatusBar")
            If Not aPlugin Is Nothing Then
                aPlugin.StartPlugin(Nothing)
            End If


            ' The MainMenu plugin, already started above, is also the menu provider. Items are
            ' added under the "File", "Tools" and "Help" parents, or under a popup key for the
            ' nested groups.
            menu_ = CType(Registrar.Instance.GetPlugin("ElbeZa.SupportNY.MainMenu"), IMenuProvider)
            If Not (menu_ Is Nothing) Then
                menu_.AddSubMenu("File", mnuNewCase, "&New", "imgNew", False, Shortcut.CtrlN)
                menu_.AddSubMenu("File", mnuOpen, "&Open...", "imgOpen", False, Shortcut.CtrlO)
                menu_.AddSubMenu("File", mnuSave, "&Save", "imgSave", False, Shortcut.CtrlS, False, True)
                menu_.AddSubMenu("File", mnuSaveAs, "Save &As...", "imgDefault", False, Shortcut.None)
                menu_.AddSubMenu("File", mnuPrint, mnuPrint, "imgPrint", False, Shortcut.CtrlP)

                'SupportNYLite group
                menu_.AddPopupSubMenu("File", mnuSupportNYLiteMain, mnuSupportNYLiteMain, "imgDefault")
                ' These three items hang under the SupportNYlite popup created just above, so they
                ' are addressed by mnuSupportNYLiteMain rather than "File".
                menu_.AddSubMenu(mnuSupportNYLiteMain, mnuSaveSupportNYLite, "Save SupportNYlite as Word Form", "imgWord", False, Shortcut.None)
                menu_.AddSubMenu(mnuSupportNYLiteMain, mnuEmailSupportNYLite, "E-Mail SupportNYlite Form", "imgEmail", False, Shortcut.None)
                menu_.AddSubMenu(mnuSupportNYLiteMain, mnuImportFromSupportNYLite, "Import SupportNYlite Form", "imgImport", False, Shortcut.None)

                ' Captures the recent-file list tool. It must run before LoadRecentFiles, which
                ' fills FileListTool_. It only runs inside this menu_ check, because
                ' AddRecentFilesMenu dereferences menu_.
                AddRecentFilesMenu()
                menu_.AddSubMenu("File", mnuExit, "E&xit", "imgDefault", False, Shortcut.None, False, True)

                menu_.AddSubMenu("Tools", FirmSettings, "&Default Settings", "imgDefaultSettings", False, Shortcut.None)
                menu_.AddPopupSubMenu("Tools", mnuTimerMain, mnuTimerMain, "imgDefault")
                ' Start, Stop and Log share the Timer popup. The Stop item is disabled below and
                ' re-disabled by StopTimer, which also enables Start.
                menu_.AddSubMenu(mnuTimerMain, mnuTimerStart, mnuTimerStart, "imgDefaultSettings", True, Shortcut.None)
                menu_.AddSubMenu(mnuTimerMain, mnuTimerStop, mnuTimerStop, "imgDefaultSettings", True, Shortcut.None)
                menu_.AddSubMenu(mnuTimerMain, mnuTimerLog, mnuTimerLog, "imgExp", True, Shortcut.None)

                menu_.AddSubMenu("Help", mnuHowDoI, "&How Do I", "imgHelp", False, Shortcut.F1)
                menu_.AddSubMenu("Help", mnuPDFUserManual, "PDF User Manual", "imgPDFManual", False, Shortcut.CtrlM)
                menu_.AddSubMenu("Help", mnuActivate, "&Activate", "imgActivate", False, Shortcut.None, False, True)
                menu_.AddSubMenu("Help", mnuDownloadUpdate, "Download &Update", "imgDownload", False, Shortcut.None)
                menu_.AddSubMenu("Help", mnuTrainingVideos, "Watch Training Videos", "imgVideosIcon", False, Shortcut.None)
                menu_.AddSubMenu("Help", mnuRemoteSupport, "Get Remote Support", "imgHelp", False, Shortcut.None)
                menu_.AddSubMenu("Help", mnuAbout, "A&bout", "imgDefault", False, Shortcut.None, False, True)

                ' The click handler is attached after all items exist. CloseAll removes it before
                ' stopping the menu plugin.
                AddHandler menu_.OnMenuItemClicked, AddressOf OnMenuItemClicked
                menu_.DisableMenuItem(mnuTimerStop)
            End If

            ' Becomes Nothing if the status bar plugin is absent or not an IStatusBar.
            ' GetRegistrationInfo then just skips the status text.
            sBar_ = CType(Registrar.Instance.GetPlugin("ElbeZa.SupportNY.StatusBar"), IStatusBar)

            ' get our data
            SupportNY.Data.DataManager.Instance()
            ' The provider must be set before GetRegistrationInfo, which writes IsAppActive, and
            ' before LoadRecentFiles, SetApplicationText and the version check, which all read
            ' from it.
            moDataProvider_ = CType(Registrar.Instance.GetPlugin("ElbeZa.SupportNY.Data.DataProvider"), Data.IDataProvider)

            ' Passing True lets startup offer a pending subscription renewal code. OnActivate
            ' passes False so the offer is not repeated.
            GetRegistrationInfo(True)
            'Default text on window
            SetApplicationText()
            LoadRecentFiles()

            ' Both directions throw into the outer Catch, which shows the message and returns -2.
            ' With the required 210, for example, a database at 209 gives the "lower" message and
            ' one at 211 gives the "higher" one.
            Dim iDBVersion As Integer = moDataProvider_.GetDbVersion

            'Check software version and Database version combination
            'Both versions must match exactly, otherwise the application shuts down
            If iDBVersion > AppReqDBVersion Then
                Throw New Exception("Database version is higher than Application required DB version." + vbCrLf + "EzSupport-NY will shut down.")
            ElseIf iDBVersion < AppReqDBVersion Then
                Throw New Exception("Database version is lower than Application required DB version." + vbCrLf + "EzSupport-NY will shut down.")
            End If

            ' An empty attorney name is taken as first run. The settings form is forced open
            ' on the Email Setup tab in save-only mode.
            If moDataProvider_.CaseManager.DefaultSettingsBO.AttName.Trim.Length = 0 Then
                ShowFirmSettings(True, DefSettingsTabs.tbEmail)
            End If

            ' The CaseInfo plugin gets the "AddPrevNextMenu" refresh only after the menu provider
            ' holds the File, Tools and Help items.
            aPlugin = Registrar.Instance.GetPlugin("ElbeZa.SupportNY.CaseInfo")
            If Not aPlugin Is Nothing Then
                aPlugin.RefreshPlugin("AddPrevNextMenu")
            End If

        Catch ex As Exception
            res = -2
            MessageBox.Show(ex.Message, "Error", MessageBoxButtons.OK, MessageBoxIcon.Error)
        End Try

        Return res
    End Function ' Lifetime

    ''' <summary>
    ''' Refreshes the cached status bar reference.
    ''' </summary>
    Public Overrides Function associate() As Integer
        sBar_ = CType(Registrar.Instance.GetPlugin("ElbeZa.SupportNY.StatusBar"), IStatusBar)
    End Function

    ' stop plugin
    Public Overrides Function StopPlugin(ByVal data As Object) As Integer
        ' Acts only when started. It returns -1 when not started or when the user cancels the save
        ' prompt, and 0 after a full shutdown.
        If started_ Then
            Try
                'Internal private function to check if timer is running
                CheckForTimer()
                If (InternalCall_ = False) Then
                    Dim bCancel As Boolean = False
                    AskForSaveChanges(bCancel)
                    If bCancel = True Then
                        Return -1
                    End If
                End If
            Catch ex As Exception
                ' An error in the timer or save step is shown, but shutdown still goes ahead
                ' through CloseAll.
                MessageBox.Show(ex.Message, "Error", MessageBoxButtons.OK, MessageBoxIcon.Error)
            End Try
            CloseAll()
            started_ = False
            Return 0
        End If
        Return -1
    End Function ' Lifetime


    ''' <summary>
    ''' Hides the shell, detaches the menu click handler, then stops the companion plugins in the
    ''' same order StartPlugin started them. menu_ refers to the MainMenu plugin.
    ''' </summary>
    Private Sub CloseAll()
        'hide the shell
        Shell.Instance().Host.Visible = False

        If Not (menu_ Is Nothing) Then
            RemoveHandler menu_.OnMenuItemClicked, AddressOf OnMenuItemClicked
        End If
        Registrar.Instance.Shell.Host.BackColor = SystemColors.Control

        Dim aPlugin As Plugin
        aPlugin = Nothing
        aPlugin = Registrar.Instance.GetPlugin("ElbeZa.SupportNY.MainMenu")
        If Not aPlugin Is Nothing Then
            aPlugin.StopPlugin(Nothing)
        End If

        aPlugin = Registrar.Instance.GetPlugin("ElbeZa.SupportNY.Information")
        If Not aPlugin Is Nothing Then
            aPlugin.StopPlugin(Nothing)
        End If

        aPlugin = Registrar.Instance.GetPlugin("ElbeZa.SupportNY.Explorer")
        If Not aPlugin Is Nothing Then
            aPlugin.StopPlugin(Nothing)
        End If

        aPlugin = Registrar.Instance.GetPlugin("ElbeZa.SupportNY.StatusBar")
        If Not aPlugin Is Nothing Then
            aPlugin.StopPlugin(Nothing)
        End If

        If Not (menu_ Is Nothing) Then
            CType(menu_, Plugin).StopPlugin(Nothing)
        End If
    End Sub

    '************** Other Application functions Implementation****************
    Private Sub AddRecentFilesMenu()
        ' The menu provider's RecentFileList is cast to the toolbar ListTool type, whose
        ' ListToolItems collection the recent-file helpers edit.
        FileListTool_ = CType(menu_.RecentFileList, Infragistics.Win.UltraWinToolbars.ListTool)
    End Sub

    ''' <summary>
    ''' Appends the saved paths in their stored order, with key and text both set to the path.
    ''' SaveRecentFileList writes the list newest first, so that order comes back on load. A Nothing
    ''' list leaves the tool empty.
    ''' </summary>
    Private Sub LoadRecentFiles()
        Dim CmSetting As DefaultSettings
        CmSetting = moDataProvider_.CaseManager().DefaultSettingsBO()
        Dim sList() As String = CmSetting.GetRecentFileList
        If Not sList Is Nothing Then
            Dim i As Integer
            For i = 0 To sList.GetUpperBound(0)
                FileListTool_.ListToolItems.Add(sList(i), sList(i))
            Next
        End If
    End Sub

    Private Sub UpdateRecentFileList(ByVal CurrentFileName As String)
        ' The list holds at most four entries and the newest goes on top. Below four, any
        ' existing entry for this file is removed and the name is inserted at the top. At four, the existing entry for this file is removed,
        ' or else the last one. Example: [A,B,C,D] then opening E gives [E,A,B,C]; opening C
        ' gives [C,A,B,D].
        If (FileListTool_.ListToolItems.Count < 4) Then
            If (FileListTool_.ListToolItems.IndexOf(CurrentFileName) > -1) Then
                FileListTool_.ListToolItems.Remove(FileListTool_.ListToolItems(FileListTool_.ListToolItems.IndexOf(CurrentFileName)))
            End If
            FileListTool_.ListToolItems.Insert(0, CurrentFileName, CurrentFileName)
        Else
            Dim mItem As Infragistics.Win.UltraWinToolbars.ListToolItem = Nothing
            If (FileListTool_.ListToolItems.IndexOf(CurrentFileName) = -1) Then
                mItem = FileListTool_.ListToolItems(FileListTool_.ListToolItems.Count - 1)
            Else
                mItem = FileListTool_.ListToolItems(FileListTool_.ListToolItems.IndexOf(CurrentFileName))
            End If
            FileListTool_.ListToolItems.Remove(mItem)
            FileListTool_.ListToolItems.Insert(0, CurrentFileName, CurrentFileName)
        End If
        ' The list is saved after every change, so a crash does not lose the recent-files order.
        SaveRecentFileList()
    End Sub

    ''' <summary>
    ''' Copies the item keys (full paths) in display order into an array grown one slot at a time.
    ''' With no items the array stays Nothing, and that Nothing is what gets saved.
    ''' </summary>
    Private Sub SaveRecentFileList()
        Dim sFileNames() As String = Nothing
        Dim i As Integer
        For i = 0 To FileListTool_.ListToolItems.Count - 1
            ReDim Preserve sFileNames(i)
            sFileNames(i) = FileListTool_.ListToolItems(i).Key
        Next
        Dim defSetting As DefaultSettings
        defSetting = moDataProvider_.CaseManager().DefaultSettingsBO()
        defSetting.SaveRecentFileList(sFileNames)
    End Sub


    ' handle message
    Public Sub OnMessageCall(ByVal sender As Object, _
                         ByVal messageId As String, _
                         ByVal messageArgs As Item)
        'handle messagees..
        If messageId = "ShowDefaultSettings" Then
            ' Opens the settings form in normal mode on the Config tab, the same as the Tools menu
            ' item.
            ShowFirmSettings(False, DefSettingsTabs.tbConfig)
        ElseIf messageId = "UpdWarningClickeRd" Then
            ' Gives the user a chance to save first. If Cancel is chosen, nothing further happens.
            Dim bCancel As Boolean = False
            AskForSaveChanges(bCancel)
            If bCancel Then
                Exit Sub
            End If
            ' Tag carries the update address as a string. A blank address leaves the application
            ' running after the save prompt. Otherwise the address is opened and the registrar is
            ' stopped with InternalCall_ set, so no second save prompt appears.
            Dim sUpdAddress As String = CType(messageArgs.Tag, String)
            If sUpdAddress.Trim.Length > 0 Then
                Process.Start(sUpdAddress)
                InternalCall_ = True
                Registrar.Instance.Stop()
            End If
        End If
    End Sub

    'handle menu clicks 
    Private Sub OnMenuItemClicked(ByVal sender As Object, ByVal key As String)
        ' Most branches set the wait cursor and show any exception in an error box. A failure then
        ' stays inside that action and never reaches the menu provider.
        Select Case key
            ' Closing the case is handled as creating a new empty one, with the same timer stop
            ' and save prompt.
            Case mnuNewCase, mnuGNew, mnuTClose
                OnNewCase()
            Case mnuOpen, mnuGOpen
                OnOpenCaseFile()
            Case mnuSave, mnuGSave
                Try
                    Cursor.Current = Cursors.WaitCursor
                    ' Passes the loaded file name. For an untitled case the name is blank, so
                    ' OnFileSave opens the Save As dialog.
                    OnFileSave(moDataProvider_.CaseManager.LoadedFileName.Trim)
                Catch ex As Exception
                    Cursor.Current = Cursors.Default
                    MessageBox.Show(ex.Message, "Error", MessageBoxButtons.OK, MessageBoxIcon.Error)
                Finally
                    Cursor.Current = Cursors.Default
                End Try
            Case mnuSaveAs
                Try
                    Cursor.Current = Cursors.WaitCursor
                    ' Save As always re-arms the demo save-count check. It passes no name, so the
                    ' save dialog always opens.
                    CheckFSCCntOnSave_ = True
                    OnFileSave()
                Catch ex As Exception
                    Cursor.Current = Cursors.Default
                    MessageBox.Show(ex.Message, "Error", MessageBoxButtons.OK, MessageBoxIcon.Error)
                Finally
                    Cursor.Current = Cursors.Default
                End Try
            Case mnuPrint, mnuGPrint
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
                Registrar.Instance.Stop()
            Case mnuActivate
                Try
                    Cursor.Current = Cursors.WaitCursor
                    ' An empty renewal code makes OnActivate show the activation dialog instead of
                    ' importing a code.
                    OnActivate("")
                Catch ex As Exception
                    Cursor.Current = Cursors.Default
                    MessageBox.Show(ex.Message, "Error", MessageBoxButtons.OK, MessageBoxIcon.Error)
                Finally
                    Cursor.Current = Cursors.Default
                End Try
            Case mnuDownloadUpdate
                OnDownloadUpdate()
            Case mnuTrainingVideos
                ' The address is opened with Process.Start, which hands it to the system's default
                ' handler.
                OnOpenInternetBrowser("http://www.valdalor-usa.example/videos.html")
            Case mnuRemoteSupport
                OnOpenInternetBrowser("http://www.valdalor-usa.example/remotesupport.html")
            Case mnuHowDoI, mnuGHelp
                Try
                    Cursor.Current = Cursors.WaitCursor
                    ' Calls the Utility module's help routine, not the local OnHelp, which needs a
                    ' help file name.
                    Utility.OnHelp(Nothing)
                Catch ex As Exception
                    Cursor.Current = Cursors.Default
                    MessageBox.Show(ex.Message, "Error", MessageBoxButtons.OK, MessageBoxIcon.Error)
                    Cursor.Current = Cursors.Default
                End Try
            Case mnuCourtRules
                Try
                    Cursor.Current = Cursors.WaitCursor
                    ' Looks for the file in the help folder and shows a not-found message with the
                    ' full path when it is absent.
                    OnHelp("CourtRulesHelp.chm")
                Catch ex As Exception
                    Cursor.Current = Cursors.Default
                    MessageBox.Show(ex.Message, "Error", MessageBoxButtons.OK, MessageBoxIcon.Error)
                    Cursor.Current = Cursors.Default
                End Try
            Case mnuPDFUserManual
                Try
                    Cursor.Current = Cursors.WaitCursor
                    OnPDFManual("EzSupport - NY User Manual.pdf")
                Catch ex As Exception
                    Cursor.Current = Cursors.Default
                    MessageBox.Show(ex.Message, "Error", MessageBoxButtons.OK, MessageBoxIcon.Error)
                Finally
                    Cursor.Current = Cursors.Default
                End Try
            Case mnuPDFCourtRules
                Try
                    Cursor.Current = Cursors.WaitCursor
                    OnPDFManual("EzSupport-NY-Court Rules.pdf")
                Catch ex As Exception
                    Cursor.Current = Cursors.Default
                    MessageBox.Show(ex.Message, "Error", MessageBoxButtons.OK, MessageBoxIcon.Error)
                Finally
                    Cursor.Current = Cursors.Default
                End Try
            Case FirmSettings
                ShowFirmSettings(False, DefSettingsTabs.tbConfig)
            Case mnuAbout
                Try
                    With New ElbeZa.SupportNY.About
                        .Parent_ = Me
                        .ShowDialog()
                    End With
                Catch ex As Exception
                    MessageBox.Show(ex.Message, "Error", MessageBoxButtons.OK, MessageBoxIcon.Error)
                End Try
            Case mnuImportFromSupportNYLite
                Try
                    Cursor.Current = Cursors.WaitCursor
                    OnImportFromSupportNYLite()
                Catch ex As Exception
                    Cursor.Current = Cursors.Default
                    MessageBox.Show(ex.Message, "Error", MessageBoxButtons.OK, MessageBoxIcon.Error)
                Finally
                    Cursor.Current = Cursors.Default
                End Try
            Case mnuSaveSupportNYLite
                Try
                    Cursor.Current = Cursors.WaitCursor
                    Dim sFileName_ As String = ""
                    ' The stored form name is offered as the suggested file name. A cancelled
                    ' dialog returns "", and nothing is copied.
                    sFileName_ = GetNewFileName("SupportNYlite-Form", "rtf", "rtf files (*.rtf)|*.rtf")
                    If sFileName_.Trim.Length > 0 Then
                        Dim sTempFile_ As String = System.Windows.Forms.Application.StartupPath + "\SupportNYlite-Form.rtf"
                        ' Copies the blank form from the application's startup folder to the
                        ' chosen path, overwriting any file already there.
                        System.IO.File.Copy(sTempFile_, sFileName_.Trim, True)
                    End If
                Catch ex As Exception
                    Cursor.Current = Cursors.Default
                    MessageBox.Show(ex.Message, "Error", MessageBoxButtons.OK, MessageBoxIcon.Error)
                Finally
                    Cursor.Current = Cursors.Default
                End Try
            Case mnuEmailSupportNYLite
                Try
                    Dim sFileName_ As String = System.Windows.Forms.Application.StartupPath + "\SupportNYlite-Form.rtf"
                    ' When the form is missing from the startup folder, nothing happens and no
                    ' message is shown.
                    If System.IO.File.Exists(sFileName_) Then
                        ' The email dialog gets the form path, the case manager and the Lite
                        ' document type.
                        Dim objEmail As New Email.Email(sFileName_, moDataProvider_.CaseManager, Email.Email.EmailDocType.Lite)
                        objEmail.ShowDialog()
                    End If
                Catch ex As Exception
                    MessageBox.Show(ex.Message, "Error", MessageBoxButtons.OK, MessageBoxIcon.Error)
                End Try
        End Select
    End Sub

    ''' <summary>
    ''' The steps run in this order: confirm (the default answer is No), stop the timer, offer to
    ''' save, show the import options, create a new case, then pick the file. A new empty case is
    ''' created before the file dialog, so cancelling the file choice leaves that empty case loaded.
    ''' </summary>
    Private Sub OnImportFromSupportNYLite()
        Try
            Dim sMsg_ As String = "This option will create a new SupportNY data file for your client, which can be " + vbCrLf + "initially filled in with the client supplied data on SupportNYlite form. Continue?"
            If MessageBox.Show(sMsg_, "Import", MessageBoxButtons.YesNo, MessageBoxIcon.Question, MessageBoxDefaultButton.Button2) = Windows.Forms.DialogResult.Yes Then
                CheckForTimer()
                Dim Cancel As Boolean = False
                AskForSaveChanges(Cancel)
                If Cancel Then
                    Exit Sub
                End If
                Dim objfrmLite As New ElbeZa.SupportNY.GUI.frmLiteImport
                If objfrmLite.ShowDialog = Windows.Forms.DialogResult.Cancel Then
                    Exit Sub
                End If
                CheckFSCCntOnSave_ = True
                moDataProvider_.CaseManager.CreateNew()
                SetApplicationText()
                RefreshCurrentPlugin()
                Dim sFileName As String = GetFileName("rtf", "rtf files (*.rtf)|*.rtf", "Select Client Submitted SupportNYlite Form")
                If sFileName.Length > 0 Then
                    Try
                        Cursor.Current = Cursors.WaitCursor
                        With moDataProvider_.CaseManager
                            ' AttorneyFor and PlaintiffIs are taken from the options dialog and
                            ' set before LoadSupportNYLite reads the file.
                            .GeneralInfoBO.AttorneyFor = objfrmLite.AttFor
                            .GeneralInfoBO.PlaintiffIs = objfrmLite.PlaintiffIs
                            .LoadSupportNYLite(sFileName)
                        End With
                    Catch ex As Exception
                        Throw
                    Finally
                        ' The refresh runs in Finally, so the views match the case data even when
                        ' the load fails. The error is then rethrown to the outer handler, which
                        ' shows it, and the success message is skipped.
                        RefreshCurrentPlugin()
                        Cursor.Current = Cursors.Default
                    End Try
                    MessageBox.Show("SupportNYlite form data was imported successfully.")
                End If
            End If
        Catch ex As Exception
            Cursor.Current = Cursors.Default
            MessageBox.Show(ex.Message, "Error", MessageBoxButtons.OK, MessageBoxIcon.Error)
        Finally
            Cursor.Current = Cursors.Default
        End Try
    End Sub

    Private Sub ShowOtherForm()
        Debugger.Break()
    End Sub

    Private Sub OnHelp(ByVal FileName As String)
        ' Help files are looked up in the folder returned by GetHelpFolderPath and shown through
        ' Help.ShowHelp, with the shell window as parent.
        Dim HelpFile As String = GetHelpFolderPath() + "\" + FileName
        If IO.File.Exists(HelpFile) Then
            Help.ShowHelp(Registrar.Instance.Shell.Host, HelpFile)
        Else
            MessageBox.Show(HelpFile + " file not found.")
        End If
    End Sub

    Private Sub OnPDFManual(ByVal FileName As String)
        ' The PDF is opened with Process.Start, which uses the system's default viewer for the
        ' file type.
        Dim HelpFile As String = GetHelpFolderPath() + "\" + FileName
        If IO.File.Exists(HelpFile) Then
            Process.Start(HelpFile)
        Else
            MessageBox.Show(HelpFile + " file not found.")
        End If
    End Sub


    Private Sub OnOpenInternetBrowser(ByVal WebPath As String)
        Diagnostics.Process.Start(WebPath)
    End Sub

    ''' <summary>
    ''' A non-blank code is imported silently, as on the renewal path; a blank one opens the setup
    ''' dialog. The license is checked again only when the setup reports NeedRefresh.
    ''' </summary>
    Private Sub OnActivate(ByVal RenewalCode As String)
        Dim CodeSetupobj As EzSupportNYKey.CodeSetup = Nothing
        Dim Msg As String = ""
        Dim DispMessage As String = ""
        Dim isValid As Boolean = False
        CodeSetupobj = New EzSupportNYKey.CodeSetup
        If RenewalCode.Trim.Length > 0 Then
            CodeSetupobj.ImportSetupCode(RenewalCode.Trim)
        Else
            CodeSetupobj.ShowDialog()
        End If
        If CodeSetupobj.NeedRefresh Then
            If easySupportNYKey_ Is Nothing Then
                easySupportNYKey_ = New EzSupportNYKey.clsMain
            End If
            isValid = easySupportNYKey_.IsPracticeValid(EzSupportNYKey.clsMain.EZSupNYModules.SupportNY, Msg, DispMessage)
            If isValid Then
                MessageBox.Show("Congratulations! EzSupport-NY has been successfully activated.")
            End If
            ' Passes False, so the registration refresh cannot offer the renewal again and call
            ' back into OnActivate.
            GetRegistrationInfo(False)
        End If
    End Sub

    ''' <summary>
    ''' Checks the license, stores the result on the data provider as IsAppActive, and puts Msg in
    ''' the status bar. DispMessage is shown at most once on each branch.
    ''' </summary>
    Private Sub GetRegistrationInfo(ByVal CheckRenewalCode As Boolean)
        Dim Msg As String = ""
        Dim DispMessage As String = ""
        Dim isValid As Boolean = False
        Dim bRenewalAvailable As Boolean = False
        If easySupportNYKey_ Is Nothing Then
            easySupportNYKey_ = New EzSupportNYKey.clsMain
        End If
        isValid = easySupportNYKey_.IsPracticeValid(EzSupportNYKey.clsMain.EZSupNYModules.SupportNY, Msg, DispMessage, bRenewalAvailable)
        moDataProvider_.IsAppActive = isValid
        If Not sBar_ Is Nothing Then
            sBar_.SetStatusBarText(Msg)
        End If
        ' Renewal is offered only at startup, when CheckRenewalCode is True, and only if the
        ' license reports a renewal is available.
        If CheckRenewalCode And bRenewalAvailable Then
            Dim bErrorOccured As Boolean = False
            Dim sRenewCode_ As String = easySupportNYKey_.GetRenewalCode(bErrorOccured)
            If sRenewCode_.Trim.Length > 0 Then
                Dim sMsg_ As String = "Congratulations! Your software subscription has been renewed. To update license on this machine, click YES."
                ' Yes imports the code through OnActivate. No falls back to showing the license's
                ' display message.
                If MessageBox.Show(sMsg_, "Code Renewal", MessageBoxButtons.YesNo, MessageBoxIcon.Warning, MessageBoxDefaultButton.Button2) = Windows.Forms.DialogResult.Yes Then
                    OnActivate(sRenewCode_.Trim)
                Else
                    If DispMessage.Trim.Length > 0 Then
                        MessageBox.Show(DispMessage)
                    End If
                End If
            Else
                ' When fetching the code failed, the display message is suppressed. It is shown
                ' only when the fetch simply returned nothing.
                If bErrorOccured = False Then
                    If DispMessage.Trim.Length > 0 Then
                        MessageBox.Show(DispMessage)
                    End If
                End If
            End If
        Else
            If DispMessage.Trim.Length > 0 Then
                MessageBox.Show(DispMessage)
            End If
        End If
    End Sub

    ''' <summary>
    ''' Yes is the default answer here. The timer is stopped and the user may save before the update
    ''' check. Shutdown happens in OnUpdatePathFound, and only if the user accepts there.
    ''' </summary>
    Private Sub OnDownloadUpdate()
        Try
            Dim sMsg As String = "To download update, EzSupport-NY needs to be closed." + vbCrLf + _
                          "Do you want to continue?"
            If MessageBox.Show(sMsg, "Update Download", MessageBoxButtons.YesNo, MessageBoxIcon.Question, MessageBoxDefaultButton.Button1) = Windows.Forms.DialogResult.No Then
                Exit Sub
            End If
            CheckForTimer()
            Dim Cancel As Boolean = False
            AskForSaveChanges(Cancel)
            If Cancel Then
                Exit Sub
            End If
            InstallUpdate()
        Catch ex As Exception
            MessageBox.Show(ex.Message, "Error", MessageBoxButtons.OK, MessageBoxIcon.Error)
        End Try
    End Sub

    ''' <summary>
    ''' Creates the license object if needed, then asks it for the update path. Any outcome reaches
    ''' callers through the OnUpdatePathFound event, not through the return value.
    ''' </summary>
    Private Function InstallUpdate() As Boolean
        Try
            If easySupportNYKey_ Is Nothing Then
                easySupportNYKey_ = New EzSupportNYKey.clsMain
            End If
            ' Callers look at UpdatePath_, which only the OnUpdatePathFound handler sets. This
            ' function always returns False and passes errors on to its caller.
            easySupportNYKey_.GetProductUpdatePath()
            Return False
        Catch ex As Exception
            Throw
        End Try
        Return False
    End Function

    ''' <summary>
    ''' SaveOnly and DefaultTab are passed straight to the settings form, which is shown modally.
    ''' Errors are shown in a box instead of being thrown.
    ''' </summary>
    Private Sub ShowFirmSettings(ByVal SaveOnly As Boolean, ByVal DefaultTab As DefSettingsTabs)
        Try
            Dim frm As New frmDefaultSettings(SaveOnly, DefaultTab)
            frm.ShowDialog()
        Catch ex As Exception
            MessageBox.Show(ex.Message, "Error", MessageBoxButtons.OK, MessageBoxIcon.Error)
        End Try
    End Sub

    Private Sub SetApplicationText()
        Registrar.Instance.Shell.SetApplicationText("EzSupport-NY" + GetFileCaption())
    End Sub

    ''' <summary>
    ''' Builds the caption suffix from the trimmed loaded name. For example, "C:\Cases\case1.cis"
    ''' gives " (C:\Cases\case1.cis)", so the title reads "EzSupport-NY (C:\Cases\case1.cis)"; a
    ''' blank name gives " (Untitled)".
    ''' </summary>
    Private Function GetFileCaption() As String
        Dim FileName As String = moDataProvider_.CaseManager.LoadedFileName.Trim
        If FileName.Length = 0 Then
            FileName = " (Untitled)"
        Else
            FileName = " (" + FileName + ")"
        End If
        Return FileName
    End Function

    ''' <summary>
    ''' The steps run in this order: stop the timer, offer to save, then replace the case, reset the
    ''' caption and refresh the views. Cancel at the prompt leaves the current case untouched.
    ''' </summary>
    Private Sub OnNewCase()
        Dim bCancel As Boolean = False
        Try
            Cursor.Current = Cursors.WaitCursor
            CheckForTimer()
            AskForSaveChanges(bCancel)
            If bCancel = True Then
                Exit Sub
            End If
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
    ''' A name comes from the recent-files list; a blank one opens the dialog. A missing file is
    ''' reported, dropped from the recent list and the list saved, and then nothing is loaded.
    ''' </summary>
    Private Sub OnOpenCaseFile(Optional ByVal FileName As String = "")
        Try
            Cursor.Current = Cursors.WaitCursor
            CheckForTimer()
            Dim Cancel As Boolean = False
            AskForSaveChanges(Cancel)
            If Cancel = True Then
                Exit Sub
            End If

            If FileName.Trim.Length = 0 Then
                FileName = GetFileName("cis", "cis files (*.cis)|*.cis", "")
            Else
                Dim oFile As New System.IO.FileInfo(FileName)
                If Not oFile.Exists Then
                    Dim sFileName As String = FileName
                    FileName = ""
                    MessageBox.Show(sFileName + " does not exists.")
                    Dim oListToolItem As Infragistics.Win.UltraWinToolbars.ListToolItem = Nothing
                    If FileListTool_.ListToolItems.IndexOf(sFileName) > -1 Then
                        oListToolItem = FileListTool_.ListToolItems.Item(FileListTool_.ListToolItems.IndexOf(sFileName))
                    End If
                    FileListTool_.ListToolItems.Remove(oListToolItem)
                    SaveRecentFileList()
                End If
            End If
            If FileName.Trim.Length > 0 Then
                ' The demo count check is re-armed only when a different file is loaded.
                ' Re-opening the current file keeps the flag as it was.
                If FileName.Trim <> moDataProvider_.CaseManager.LoadedFileName Then
                    CheckFSCCntOnSave_ = True
                End If
                Try
                    moDataProvider_.CaseManager.LoadFile(FileName)
                Catch ex As Exception
                    Throw
                Finally
                    ' Caption and views are refreshed in Finally, so they reflect whatever state a
                    ' failed load left. The error is then rethrown to the outer handler, which
                    ' shows it.
                    SetApplicationText()
                    RefreshCurrentPlugin()
                End Try
                UpdateRecentFileList(FileName)

                ' Any message left by the file reader after the load is shown once the recent list
                ' is updated.
                Dim sMsg_ As String = moDataProvider_.CaseManager.FileReader.Message
                If sMsg_.Trim.Length > 0 Then
                    MessageBox.Show(sMsg_)
                End If
            End If
        Catch ex As Exception
            Cursor.Current = Cursors.Default
            MessageBox.Show(ex.Message, "Error", MessageBoxButtons.OK, MessageBoxIcon.Error)
        Finally
            Cursor.Current = Cursors.Default
        End Try
    End Sub

    ''' <summary>
    ''' Depth-first search from CurrentControl that returns the first focused control found, or
    ''' Nothing when no control in the tree has focus.
    ''' </summary>
    Private Function GetFocusedControl(ByVal CurrentControl As Control) As Control
        Dim rControl As Control = Nothing
        If CurrentControl.Focused Then
            Return CurrentControl
        End If
        For Each oChildControl As Control In CurrentControl.Controls
            rControl = GetFocusedControl(oChildControl)
            If Not rControl Is Nothing Then
                Return rControl
            End If
        Next
        Return rControl
    End Function

    ''' <summary>
    ''' Cancel is only ever set to True here, so callers must start it at False. ExecuteLostFocus
    ''' runs first so a pending edit counts toward IsDirty. Cancel is the default button.
    ''' </summary>
    Private Sub AskForSaveChanges(ByRef Cancel As Boolean)
        Dim sMessage As String = "Do you want to save changes?"
        ExecuteLostFocus()
        If moDataProvider_.CaseManager.IsDirty = True Then
            Select Case MessageBox.Show(sMessage, mnuSave, MessageBoxButtons.YesNoCancel, MessageBoxIcon.Question, MessageBoxDefaultButton.Button3)
                Case DialogResult.No
                Case DialogResult.Cancel
                    Cancel = True
                Case DialogResult.Yes
                    Try
                        OnFileSave(moDataProvider_.CaseManager.LoadedFileName.Trim)
                        ' A save that leaves the case dirty, such as a cancelled Save As dialog,
                        ' counts as Cancel, so the caller does not discard the unsaved data.
                        If moDataProvider_.CaseManager.IsDirty Then Cancel = True
                    Catch ex As Exception
                        Cancel = True
                        MessageBox.Show(ex.Message, "Error", MessageBoxButtons.OK, MessageBoxIcon.Error)
                    End Try
            End Select
        End If
    End Sub

    ''' <summary>
    ''' Stopping goes through StopTimer, so the timer detail dialog appears before the calling
    ''' action continues.
    ''' </summary>
    Private Sub CheckForTimer()
        If TimerRunning_ = True Then
            StopTimer()
        End If
    End Sub
    ''' <summary>
    ''' Refuses to save while the docs plugin reports unsaved changes. A blank name opens the save
    ''' dialog with the loaded name suggested, and only that path updates the recent list. A
    ''' cancelled dialog saves nothing.
    ''' </summary>
    Private Sub OnFileSave(Optional ByVal FileName As String = "")
        Dim bRenameOnDocMerge As Boolean = False
        If Me.IsControlDirty(DirtyControls.docs) Then
            Throw New Exception("NY Documents has unsaved changes. Please close NY Docs first.")
        End If
        If FileName.Length = 0 Then
            FileName = GetNewFileName(moDataProvider_.CaseManager.LoadedFileName.Trim, _
                                        "cis", "cis files (*.cis)|*.cis")
            bRenameOnDocMerge = True
        End If
        If FileName.Trim.Length > 0 Then
            ' The demo check may throw before the flag is cleared, so a refused save keeps the
            ' check armed for the next attempt.
            UpdateAllowedSaveCount()
            CheckFSCCntOnSave_ = False
            ExecuteLostFocus()
            Dim iResultCount As Integer = moDataProvider_.CaseManager.SaveFile(FileName)
            ' A SaveFile result of 0 is taken as success: only then is the caption refreshed and,
            ' after Save As, the recent list updated.
            If iResultCount = 0 Then
                SetApplicationText()
                If bRenameOnDocMerge = True Then
                    UpdateRecentFileList(FileName)
                End If
            End If
        End If
    End Sub

    ''' <summary>
    ''' Sends the docs plugin a message named after the enum value, carrying an Item whose Tag the
    ''' plugin may set. Only a Boolean Tag is read. An absent plugin, any other Tag or any exception
    ''' all read as not dirty.
    ''' </summary>
    Private ReadOnly Property IsControlDirty(ByVal CheckCtrl As DirtyControls) As Boolean
        Get
            Dim bIsDirty As Boolean = False
            Try
                Dim CustomerDocPlugin As Plugin = Registrar.Instance.GetPlugin("ElbeZa.Docs.EzDocs")
                If Not CustomerDocPlugin Is Nothing Then
                    Dim oItem_ As New Item(CheckCtrl.ToString, CheckCtrl.ToString)
                    CustomerDocPlugin.SendMessage(CheckCtrl.ToString, oItem_)
                    If Not oItem_.Tag Is Nothing Then
                        If TypeOf (oItem_.Tag) Is Boolean Then
                            bIsDirty = CType(oItem_.Tag, Boolean)
                        End If
                    End If
                End If
            Catch ex As Exception
            End Try
            Return bIsDirty
        End Get
    End Property

    ''' <summary>
    ''' Pending edits are committed before the print options dialog opens.
    ''' </summary>
    Private Sub OnPrint()
        ExecuteLostFocus()
        With New Print.frmPrintOptions
            .ShowDialog()
        End With
    End Sub

    ''' <summary>
    ''' Throws when the flag is armed, the license check fails and the settings report no saves
    ''' left. A valid license skips the settings check entirely.
    ''' </summary>
    Private Sub UpdateAllowedSaveCount()
        Dim DefSet As DefaultSettings = moDataProvider_.CaseManager.DefaultSettingsBO
        'Check count only in the case of Save as...
        If easySupportNYKey_ Is Nothing Then
            easySupportNYKey_ = New EzSupportNYKey.clsMain
        End If
        If CheckFSCCntOnSave_ = True And _
            easySupportNYKey_.IsPracticeValid(EzSupportNYKey.clsMain.EZSupNYModules.SupportNY) = False Then
            If Not DefSet.IsAllowedToSaveFile() Then
                Throw New Exception("Can not save more files in Demo mode.")
            End If
        End If
    End Sub

    ''' <summary>
    ''' Returns "" when the dialog is cancelled. It starts in the default document folder and
    ''' replaces the dialog title only when title is non-blank.
    ''' </summary>
    Private Function GetFileName(ByVal Ext As String, ByVal Filter As String, ByVal title As String) As String
        Dim FileName As String = ""
        Dim dlg As New OpenFileDialog
        With dlg
            .DefaultExt = Ext
            .RestoreDirectory = True
            .CheckPathExists = True
            .InitialDirectory = moDataProvider_.CaseManager.DefaultSettingsBO.DefaultDocumentFolder
            If title.Trim.Length > 0 Then
                .Title = title
            End If
            .Filter = Filter
            If .ShowDialog = DialogResult.OK Then
                FileName = .FileName
            End If
        End With
        Return FileName
    End Function

    ''' <summary>
    ''' The current name is suggested, and the dialog asks before overwriting an existing file. A
    ''' cancel returns "", which callers treat as nothing to save.
    ''' </summary>
    Private Function GetNewFileName(ByVal ExistingFileName As String, ByVal Ext As String, ByVal Filter As String) As String
        Dim FileName As String = ""
        Dim dlg As New SaveFileDialog
        With dlg
            .DefaultExt = Ext
            .RestoreDirectory = True
            .OverwritePrompt = True
            .CheckPathExists = True
            .InitialDirectory = moDataProvider_.CaseManager.DefaultSettingsBO.DefaultDocumentFolder
            .Filter = Filter
            .FileName = ExistingFileName
            If .ShowDialog = DialogResult.OK Then
                FileName = .FileName
            End If
        End With
        Return FileName
    End Function

    ''' <summary>
    ''' CaseInfo, Finances, SpousalWorksheets and EzDocs are only flagged with RefreshNeeded, while
    ''' Explorer is refreshed at once. A plugin the registrar does not return is skipped.
    ''' </summary>
    Private Sub RefreshCurrentPlugin()
        Dim aPlugin As Plugin = Nothing
        aPlugin = Registrar.Instance.GetPlugin("ElbeZa.SupportNY.CaseInfo")
        If Not aPlugin Is Nothing Then
            aPlugin.RefreshNeeded = True
        End If

        aPlugin = Registrar.Instance.GetPlugin("ElbeZa.SupportNY.Finances")
        If Not aPlugin Is Nothing Then
            aPlugin.RefreshNeeded = True
        End If
        aPlugin = Registrar.Instance.GetPlugin("ElbeZa.SupportNY.SpousalWorksheets")
        If Not aPlugin Is Nothing Then
            aPlugin.RefreshNeeded = True
        End If
        aPlugin = Registrar.Instance.GetPlugin("ElbeZa.Docs.EzDocs")
        If Not aPlugin Is Nothing Then
            aPlugin.RefreshNeeded = True
        End If

        aPlugin = Registrar.Instance.GetPlugin("ElbeZa.SupportNY.Explorer")
        If Not aPlugin Is Nothing Then
            aPlugin.RefreshPlugin(Nothing)
        End If
    End Sub

    Private Sub FileListTool__ToolClick(ByVal sender As Object, ByVal e As Infragistics.Win.UltraWinToolbars.ToolClickEventArgs) Handles FileListTool_.ToolClick
        ' The item key holds the full path, so OnOpenCaseFile checks it exists and drops it from
        ' the list if not.
        OnOpenCaseFile(e.ListToolItem.Key)
    End Sub


    ''' <summary>
    ''' Marks the timer stopped and swaps the menu states before the modal detail dialog opens.
    ''' Hours are total minutes divided by 60, so 90 minutes gives 1.5.
    ''' </summary>
    Private Sub StopTimer()
        Timer_.Stop()
        TimerRunning_ = False
        menu_.DisableMenuItem(mnuTimerStop)
        menu_.EnableMenuItem(mnuTimerStart)
        Dim ts As TimeSpan = EndSpan_.Subtract(StartSpan_)
        Dim hrs As Double = ts.TotalMinutes / 60
        Dim oTimerForm As New SupportNY.GUI.Forms.frmTimerDetail
        oTimerForm.init(hrs)
        oTimerForm.ShowDialog()
    End Sub

    ''' <summary>
    ''' Opens the timer log as a modal dialog.
    ''' </summary>
    Private Sub ShowTimerLog()
        Dim FrmTimer As GUI.Forms.frmTimer = Nothing
        FrmTimer = New GUI.Forms.frmTimer()
        FrmTimer.ShowDialog()
    End Sub

    ''' <summary>
    ''' TimerRunning_ is what CheckForTimer reads; StopTimer resets it along with the menu state.
    ''' </summary>
    Private WithEvents Timer_ As System.Windows.Forms.Timer = Nothing
    Private StartSpan_ As TimeSpan
    Private EndSpan_ As TimeSpan
    Private TimerRunning_ As Boolean = False

    ''' <summary>
    ''' Keys for the SupportNYlite popup and its three items; the popup key is also the parent for
    ''' the items added under it.
    ''' </summary>
    Private Const mnuSupportNYLiteMain As String = "SupportNYlite"
    Private Const mnuSaveSupportNYLite As String = "SaveSupportNYLite"
    Private Const mnuEmailSupportNYLite As String = "EmailSupportNYLite"
    Private Const mnuImportFromSupportNYLite As String = "Import SupportNYLite"

    ''' <summary>
    ''' Raised by the license object. On Yes the path is recorded for StartPlugin's check and
    ''' started, and the registrar is stopped with InternalCall_ set so no save prompt follows. On
    ''' No nothing changes.
    ''' </summary>
    Private Sub easySupportNYKey__OnUpdatePathFound(ByVal Message As String, ByVal Path As String) Handles easySupportNYKey_.OnUpdatePathFound
        Dim Result As DialogResult = DialogResult.No
        Result = MessageBox.Show(Message, "Northwind Labs Update", MessageBoxButtons.YesNo)
        If Result = DialogResult.Yes Then
            UpdatePath_ = Path
            Process.Start(Path)
            InternalCall_ = True
            Registrar.Instance.Stop()
        End If
    End Sub

    ''' <summary>
    ''' A non-blank path sets the stored flag so the next StartPlugin runs InstallUpdate. This
    ''' method never clears it; StartPlugin does.
    ''' </summary>
    Private Sub SetHardUpdateKey(ByVal Path As String)
        If Path.Trim.Length > 0 Then
            ProductRegUpdateValue = True
        End If
    End Sub

    ''' <summary>
    ''' Shared registry flag stored as the text of a Boolean and read back with CBool. A missing
    ''' value or any read error gives False, and write errors are ignored. The key is closed in
    ''' Finally on both paths.
    ''' </summary>
    Private Shared Property ProductRegUpdateValue() As Boolean
        Get
            Dim retVal As Boolean = False
            Dim oReg As Microsoft.Win32.RegistryKey = Nothing
            Dim oRegValue As Object = Nothing
            Try
                oReg = Common.GetRegKey("Software\ValdaLor\EzSupport\NY\Preference", False)
                oRegValue = oReg.GetValue("ProductUpdate")
                If Not oRegValue Is Nothing Then
                    retVal = CBool(oRegValue.ToString())
                End If
            Catch ex As Exception
            Finally
                If Not oReg Is Nothing Then
                    oReg.Close()
                End If
            End Try
            Return retVal
        End Get
        Set(ByVal value As Boolean)
            Dim oReg As Microsoft.Win32.RegistryKey = Nothing
            Try
                oReg = Common.GetRegKey("Software\ValdaLor\EzSupport\NY\Preference", True)
                oReg.SetValue("ProductUpdate", value.ToString, Microsoft.Win32.RegistryValueKind.String)
            Catch ex As Exception
            Finally
                If Not oReg Is Nothing Then
                    oReg.Close()
                End If
            End Try
        End Set
    End Property
End Class ' Plugin
