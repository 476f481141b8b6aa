Imports ElbeZa.HUD.Data
Imports ElbeZa.HUD.BO
Imports ElbeZa.HUD.Print
Imports System.IO
Imports ElbeZa.HUD.GUI
Imports Microsoft.Win32
Imports DataView = System.Data.DataView


Partial Public Class Application : Inherits ElbeZa.Plugin

#Region " Defines "
    ''' <summary>
    ''' StartPlugin compares the database version with this value and refuses to run unless they are
    ''' equal, so 499 and 501 both shut the application down.
    ''' </summary>
    Private Const AppReqDBVersion As Integer = 500
    ''' <summary>
    ''' These two strings are menu captions, and SetApplicationText also uses them as the title
    ''' prefix, so changing them changes both.
    ''' </summary>
    Private Const c_Purchase As String = "Purchase"
    Private Const c_Ref As String = "Refinance"

#Region "File menus"
    ''' <summary>
    ''' The keys below are the ones OnMenuItemClicked switches on. Some are also passed as the
    ''' visible caption, so renaming such a key renames the menu entry too.
    ''' </summary>
    Private Const mnuGClose As String = "TClose"
    Private Const mnuGSave As String = "TSave"
    Private Const mnuGPrint As String = "TPrint"
    Private Const mnuGHelp As String = "THelp"
    Private Const mnuNewCase As String = "NewCase"
    Private Const mnuPurchaseNew As String = "NewPurchase"
    Private Const mnuRefNew As String = "NewRef"
    Private Const mnuNewByTemplate As String = "New Based on Template"
    Private Const mnuPurchaseNewByTemp As String = "PurchaseNewByTemp"
    Private Const mnuRefNewByTemp As String = "RefNewByTemp"
    Private Const mnuOpen As String = "Open"
    Private Const mnuPurchaseOpen As String = "OpenPurchase"
    Private Const mnuRefOpen As String = "OpenRef"
    Private Const mnuSave As String = "Save"
    Private Const mnuSaveAs As String = "SaveAs"
    Private Const mnuSaveAsTemplate As String = "SaveAsTemplate"
    Private Const mnuPrinterSettings As String = "PrinterSettings"
    Private Const mnuPreview As String = "Print Preview"
    Private Const mnuPrint As String = "Print"
    Private Const mnuLetterPrint As String = "Print Letter Size"
    Private Const mnuLegalPrint As String = "Print Legal Size"
    Private Const mnuPDFPrint As String = "Save as PDF"
    Private Const mnuEmailPDFPrint As String = "Save as PDF && Email"
    Private Const mnuAdvPrint As String = "Advanced Printing"
    Private Const mnuBuyerOnlyPrint As String = "Buyer Only"
    Private Const mnuSellerOnlyPrint As String = "Seller Only"
    Private Const mnuNoTotalPrint As String = "Without Total"
    Private Const mnuMiscItemizations As String = "Itemizations"
    Private Const mnuExit As String = "Exit"
    Private Const mnuActivate As String = "Activate"
#End Region

#Region "Help menus"
    Private Const mnuAbout As String = "About"
    Private Const mnuDownloadUpdate As String = "Download Update"
    Private Const mnuTechSupport As String = "TechSupport"
    Private Const mnuHowDoI As String = "How Do I"
    Private Const mnuPDFManual As String = "PDF Manual"
#End Region

#Region "Additional Supporting Sheets"
    Private Const mnuLenderWorksheet As String = "Lender Worksheet"
    Private Const mnuBuyerSummarySheet As String = "Buyer Summary Sheet"
    Private Const mnuSellerSummarySheet As String = "Seller Summary Sheet"
    Private Const mnuBuyerSellerSummarySheet As String = "Buyer Seller Summary Sheet"
#End Region

    Private Const FirmSettings As String = "Default Settings"
    Private Const CaseManagement As String = "Case Management"
    Private Const mnuFontSetting As String = "FontSetting"
    Private Const mnuSetOff As String = "SetOff"
    Private Const mnuCalculator As String = "Calculator"
#End Region

#Region " Variables "
    ''' <summary>
    ''' This is set only by the update-path event handler when the user accepts an update. A
    ''' non-blank value here makes StartPlugin return -2 instead of finishing start-up.
    ''' </summary>
    Private UpdatePath_ As String = ""

#Region "Classes"
    ''' <summary>
    ''' This holds the MainMenu plugin cast to its menu interface, and it is assigned in
    ''' StartPlugin. SetApplicationText and SetAdvancePrintOptionMenu use it without a null check,
    ''' so they must not run before it is set.
    ''' </summary>
    Private WithEvents menu_ As IMenuProvider

    Private sBar_ As IStatusBar
    ''' <summary>
    ''' When True, StopPlugin skips the save prompt. The update handler sets it just before stopping
    ''' the application, so that installer launch is not blocked by a dialog.
    ''' </summary>
    Friend InternalCall_ As Boolean = False

    'HUD
    WithEvents easyHUDKey_ As HUDKey.clsMain = Nothing
    Private WithEvents HUDLicKey As New HUDKey.clsMain

    ''' <summary>
    ''' This is the recent-files list taken from the menu plugin. Its ToolClick event opens the
    ''' clicked path, and its item keys are what gets saved back to settings.
    ''' </summary>
    Private WithEvents FileListTool_ As Infragistics.Win.UltraWinToolbars.ListTool

    Private moDataProvider_ As Data.IDataProvider
#End Region

    'If application started or not
    Private started_ As Boolean = False
    ''' <summary>
    ''' When True, the next save runs the demo-mode save-limit check in UpdateAllowedSaveCount.
    ''' Start-up, New, New from template, Save As and opening a different file set it, and every
    ''' save clears it again.
    ''' </summary>
    Private CheckFSCCntOnSave_ As Boolean

    ''' <summary>
    ''' This table of available document versions is filled on a background thread by
    ''' GetAllDocsUpdatedVersion. It stays Nothing until that finishes, or when the docs module is
    ''' not licensed, and AskForDocsUpdate does nothing while it is Nothing.
    ''' </summary>
    Private DocsVersionDT As DataTable = Nothing

#End Region

    ''' <summary>
    ''' Only the message handler is hooked up here; all other set-up waits for StartPlugin.
    ''' </summary>
    Public Overrides Function InitPlugin(ByVal data As Object) As Integer
        AddHandler Me.OnMessage, AddressOf OnMessageCall
        Return 0
    End Function

    ''' <summary>
    ''' Returns 0 on success, and also returns 0 when called again after a start. It returns -2 when
    ''' an update was launched, and ImmediateClose when any start-up step throws.
    ''' </summary>
    Public Overrides Function StartPlugin(ByVal data As Object) As Integer
        Dim result As Integer
        Dim dbVersion As Integer
        Dim msg As String

        Try

            ' The started_ flag makes a repeated call a no-op. StopPlugin clears it so the plugin
            ' can start again.
            If Not started_ Then
                started_ = True
                Me.CheckFSCCntOnSave_ = True

                'Check for Hard Update
                Try
                    ' The registry flag is cleared before the install step, so a failed install
                    ' does not retry on every start. When the flag is not set, the key library is
                    ' asked whether a required update exists; its OnHardUpdateKey event sets the
                    ' flag for the next start. Errors here are ignored so start-up continues.
                    If ProductRegUpdateValue Then
                        ProductRegUpdateValue = False
                        InstallUpdate()
                        ' UpdatePath_ can only be non-blank if OnUpdatePathFound fired during
                        ' InstallUpdate and the user chose Yes. In that case the application is
                        ' already stopping, so start-up ends here.
                        If UpdatePath_.Trim.Length > 0 Then
                            Return -2
                        End If
                    Else
                        SetProductHardUpdateIfExists()
                    End If
                Catch ex As Exception

                End Try

                ' The host plugins are started in order below: main menu, information, explorer,
                ' then status bar. Each one is skipped if the registrar does not know it.
                Shell.Instance.Host.Visible = True
                ElbeZa.Registrar.Instance.Shell.Host.BackColor = SystemColors.Control

                '=================  Calling Host Plugins ==========================
                Dim p As Plugin = Nothing

                'MainMenu Plugin
                p = ElbeZa.Registrar.Instance.GetPlugin("ElbeZa.HUD.MainMenu")
                If Not p Is Nothing Then
                    p.StartPlugin(Nothing)
                End If

                'Information Plugin
                p = ElbeZa.Registrar.Instance.GetPlugin("ElbeZa.HUD.Information")
                If Not p Is Nothing Then
                    p.StartPlugin(Nothing)
                End If

                'Explorer is also an Explorer 
                p = ElbeZa.Registrar.Instance.GetPlugin("ElbeZa.HUD.Explorer")
                If Not p Is Nothing Then
                    p.StartPlugin(Nothing)
                End If

                'StatusBar Plugin
                p = ElbeZa.Registrar.Instance.GetPlugin("ElbeZa.HUD.StatusBar")
                If Not p Is Nothing Then
                    p.StartPlugin(Nothing)
                End If

                ' The main menu is fetched again, this time as a menu provider, so the File, View,
                ' Tools, Modules and Help entries can be added to it. The menu has already been
                ' started above.
                menu_ = DirectCast(ElbeZa.Registrar.Instance.GetPlugin("ElbeZa.HUD.MainMenu"), IMenuProvider)
                If Not menu_ Is Nothing Then
                    menu_.AddPopupSubMenu("File", mnuNewCase, "New", "imgNew", True, 0)
                    menu_.AddSubMenu(mnuNewCase, mnuPurchaseNew, c_Purchase, "", False, Shortcut.Ctrl1)
                    menu_.AddSubMenu(mnuNewCase, mnuRefNew, c_Ref, "", False, Shortcut.Ctrl2)

                    menu_.AddPopupSubMenu("File", mnuNewByTemplate, mnuNewByTemplate, "imgNew", False, 0)
                    menu_.AddSubMenu(mnuNewByTemplate, mnuPurchaseNewByTemp, c_Purchase, "", False, Shortcut.Ctrl3)
                    menu_.AddSubMenu(mnuNewByTemplate, mnuRefNewByTemp, c_Ref, "", False, Shortcut.Ctrl4)

                    menu_.AddPopupSubMenu("File", mnuOpen, "&Open", "imgOpen", True, 1)
                    menu_.AddSubMenu(mnuOpen, mnuPurchaseOpen, c_Purchase, "", False, Shortcut.Ctrl5)
                    menu_.AddSubMenu(mnuOpen, mnuRefOpen, c_Ref, "", False, Shortcut.Ctrl6)

                    menu_.AddSubMenu("File", mnuSave, "&Save", "imgSave", False, Shortcut.CtrlS, False, True)
                    menu_.AddSubMenu("File", mnuSaveAs, "Save &As...", "imgDefault", False, Shortcut.None)
                    menu_.AddSubMenu("File", mnuSaveAsTemplate, "Save As Template...", "imgDefault", False, Shortcut.None)

                    menu_.AddSubMenu("File", mnuPrinterSettings, "Print Setup", "", _
                        False, Shortcut.None, False, True)

                    menu_.AddSubMenu("File", mnuPreview, mnuPreview, "imgPrintPreview", False, Shortcut.CtrlP)

                    ' This must run before LoadRecentFiles, which fills the list it captures.
                    AddRecentFilesMenu()

                    menu_.AddSubMenu("File", mnuExit, "E&xit", "imgDefault", False, Shortcut.None, False, True)

                    'Add Menu items to View menu
                    menu_.AddSubMenu("View", "mnuPage1", "HUD Page1", "", False, Shortcut.CtrlA)
                    menu_.AddSubMenu("View", "mnuPage2", "HUD Page2", "", False, Shortcut.CtrlB)
                    ' HUD Page3 and Ledger both use Ctrl+D. SetAdvancePrintOptionMenu shows
                    ' exactly one of the two, depending on the case type.
                    menu_.AddSubMenu("View", "mnuHPage3", "HUD Page3", "", False, Shortcut.CtrlD)
                    menu_.AddSubMenu("View", "mnuRPage3", "Ledger", "Ledger", False, Shortcut.CtrlD)
                    menu_.AddSubMenu("View", "mnuPage4", "Ledger", "Ledger", False, Shortcut.CtrlE)
                    menu_.AddSubMenu("View", "mnuPage5", "1099-s", "imgExport", False, Shortcut.CtrlF)

                    'Add Menu items to Tools menu
                    menu_.AddSubMenu("Tools", "Tax Proration", "&Tax Proration", "TaxPro", False, Shortcut.CtrlT)
                    menu_.AddSubMenu("Tools", mnuLenderWorksheet, "&Lender Worksheet", "LenderWS", False, Shortcut.CtrlL)
                    menu_.AddSubMenu("Tools", FirmSettings, "&Default Settings", "Options", False, Shortcut.None)
                    menu_.AddSubMenu("Tools", CaseManagement, "&Case Management", "imgDefaultSettings", False, Shortcut.CtrlM)
                    menu_.AddSubMenu("Tools", mnuFontSetting, "Font Setting", "imgDefault", False, Shortcut.None)
                    menu_.AddSubMenu("Tools", mnuSetOff, "Set Off", "imgDefault", False, Shortcut.None)
                    menu_.AddSubMenu("Tools", mnuCalculator, mnuCalculator, "imgDefault", False, Shortcut.None)

                    'Add Menu items to Module menu
                    menu_.AddSubMenu("Modules", "mnuLedger", "Open Ledger", "Ledger", False, Shortcut.None)
                    menu_.AddSubMenu("Modules", "mnu1099S", "Open 1099-s", "imgExport", False, Shortcut.None)

                    menu_.AddPopupSubMenu("Modules", mnuAdvPrint, mnuAdvPrint, "imgDefault", False, 0)
                    menu_.AddSubMenu(mnuAdvPrint, mnuBuyerOnlyPrint, mnuBuyerOnlyPrint, "", False, Shortcut.None)
                    menu_.AddSubMenu(mnuAdvPrint, mnuSellerOnlyPrint, mnuSellerOnlyPrint, "", False, Shortcut.None)
                    menu_.AddSubMenu(mnuAdvPrint, mnuNoTotalPrint, mnuNoTotalPrint, "", False, Shortcut.None)
                    menu_.AddSubMenu(mnuAdvPrint, mnuMiscItemizations, mnuMiscItemizations, "", False, Shortcut.None)

                    menu_.AddSubMenu(mnuAdvPrint, mnuBuyerSummarySheet, mnuBuyerSummarySheet, "", False, Shortcut.None)
                    menu_.AddSubMenu(mnuAdvPrint, mnuSellerSummarySheet, mnuSellerSummarySheet, "", False, Shortcut.None)
                    menu_.AddSubMenu(mnuAdvPrint, mnuBuyerSellerSummarySheet, mnuBuyerSellerSummarySheet, "", False, Shortcut.None)


                    menu_.AddSubMenu("Help", mnuHowDoI, "&How Do I", "imgHelp", False, Shortcut.F1)
                    menu_.AddSubMenu("Help", mnuPDFManual, "PDF &Manual", "imgPDFManual", False, Shortcut.CtrlH)
                    menu_.AddSubMenu("Help", mnuActivate, "&Activate", "imgActivate", False, Shortcut.None, False, True)
                    menu_.AddSubMenu("Help", mnuDownloadUpdate, "Download &Update", "imgDownload", False, Shortcut.None)
                    menu_.AddSubMenu("Help", mnuTechSupport, "Brightline Systems Support Center", "imgHelp", False, Shortcut.None)
                    menu_.AddSubMenu("Help", mnuAbout, "A&bout", "imgDefault", False, Shortcut.None, False, True)

                    ' The click handler is attached only after every item exists. CloseAll removes
                    ' it again.
                    AddHandler menu_.OnMenuItemClicked, AddressOf OnMenuItemClicked
                End If

                ' These plugins are looked up without a check. The data provider must exist,
                ' because the code below dereferences it immediately.
                sBar_ = DirectCast(ElbeZa.Registrar.Instance.GetPlugin("ElbeZa.HUD.StatusBar"), IStatusBar)

                moDataProvider_ = DirectCast(ElbeZa.Registrar.Instance.GetPlugin("ElbeZa.HUD.Data.DataProvider"), Data.IDataProvider)

                Dim UserServerAvailable As Boolean = moDataProvider_.IsUserServerAvailable

                Dim dbMgr As Data.DataManager = ElbeZa.HUD.Data.DataManager.Instance()

                ' Passing True lets a pending subscription renewal be offered at start-up. This
                ' call also sets whether the app is active, updates the status text, and may start
                ' the background fetch of document versions.
                GetRegistrationInfo(True)

                'Set Application text based on Active CaseType default. Application can open with both types of file so we do not know case type until user change it.
                SetApplicationText(moDataProvider_.CaseManager.DefaultFileType)

                ' Loads the saved recent-file paths into the list captured by AddRecentFilesMenu.
                LoadRecentFiles()

                'Compare db version with application required db version
                dbVersion = moDataProvider_.GetDbVersion

                ' Only an exact match passes. A higher or lower database version throws, and the
                ' Catch below turns that into an error box and an ImmediateClose result.
                Select Case dbVersion
                    Case Is > AppReqDBVersion
                        msg = "Database version is higher than Application required DB version." & ControlChars.NewLine & "HUD will shut down."
                        Throw New Exception(msg)
                    Case Is < AppReqDBVersion
                        msg = "Database version is lower than Application required DB version." & ControlChars.NewLine & "HUD will shut down."
                        Throw New Exception(msg)
                End Select
                'Check if user's settings are saved: first time user logins First name = ""

                Dim settings As DefaultSettings = moDataProvider_.CaseManager.DefaultSettingsBO
                ' A blank settlement agent name marks a first run. The settings dialog opens in
                ' save-only mode on the settlement tab, then a new case of the preferred default
                ' type is created. The type is Refinance only when that setting's text equals the
                ' Refinance enum name.
                If settings.SettlementAgent.Name1.Trim.Length = 0 Then
                    ShowFirmSettings(True, Constants.DefSettingsTabs.tbSettlement)
                    Dim fType As Constants.FileType = Constants.FileType.Purchase
                    If moDataProvider_.CaseManager.DefaultSettingsBO.DefaultFileType = Constants.FileType.Refinance.ToString Then
                        fType = Constants.FileType.Refinance
                    End If

                    'CreateNew new file of type preference.
                    moDataProvider_.CaseManager.CreateNew(fType)
                End If

                ' The HUD plugin is refreshed last so it reflects whatever case now exists.
                p = ElbeZa.Registrar.Instance.GetPlugin("ElbeZa.HUD.HUD")
                'Refresh Plugin to make sure that it will show default Background.
                If p IsNot Nothing Then p.RefreshPlugin(True)
            End If
        Catch ex As Exception
            ' Any exception during start-up, including the database version mismatch, ends in a
            ' shown message and the ImmediateClose code.
            result = Constants.ImmediateClose
            MessageBox.Show(ex.Message, "Error", MessageBoxButtons.OK, MessageBoxIcon.Error)
        End Try

        ' The result is 0 unless the Catch set it.
        Return result

    End Function
    ''' <summary>
    ''' Only the status bar reference is refreshed here.
    ''' </summary>
    Public Overrides Function associate() As Integer
        sBar_ = DirectCast(ElbeZa.Registrar.Instance.GetPlugin("ElbeZa.HUD.StatusBar"), IStatusBar)
        Return 0
    End Function

    ''' <summary>
    ''' Returns -1 when the plugin was not started or the user cancelled the save prompt, and 0
    ''' otherwise. An exception from the prompt is shown, and shutdown still continues.
    ''' </summary>
    Public Overrides Function StopPlugin(ByVal data As Object) As Integer
        Dim canceled As Boolean

        If started_ Then
            Try
                ' InternalCall_ is True when an accepted update is stopping the app. In that case
                ' no save question is asked.
                If Not Me.InternalCall_ Then
                    AskForSaveChanges(canceled)
                    If canceled Then
                        Return -1
                    End If
                End If
            Catch ex As Exception
                MessageBox.Show(ex.Message, "Error", MessageBoxButtons.OK, MessageBoxIcon.Error)
            End Try
            ' The host is closed and started_ is cleared, so a later StartPlugin runs its full
            ' start-up again.
            CloseAll()
            started_ = False

            Return 0
        Else
            Return -1
        End If

    End Function

    ''' <summary>
    ''' Hides the host and detaches the menu click handler before stopping the host plugins. This
    ''' means no menu command can reach this plugin while the others are shutting down.
    ''' </summary>
    Private Sub CloseAll()
        Dim p As Plugin = Nothing

        Shell.Instance.Host.Visible = False

        If Not menu_ Is Nothing Then
            RemoveHandler menu_.OnMenuItemClicked, AddressOf OnMenuItemClicked
        End If

        ElbeZa.Registrar.Instance.Shell.Host.BackColor = SystemColors.Control

        'MainMenu Plugin
        p = ElbeZa.Registrar.Instance.GetPlugin("ElbeZa.HUD.MainMenu")
        If Not p Is Nothing Then
            p.StopPlugin(Nothing)
        End If

        'Information Plugin
        p = ElbeZa.Registrar.Instance.GetPlugin("ElbeZa.HUD.Information")
        If Not p Is Nothing Then
            p.StopPlugin(Nothing)
        End If

        'Explorer
        p = ElbeZa.Registrar.Instance.GetPlugin("ElbeZa.HUD.Explorer")
        If Not p Is Nothing Then
            p.StopPlugin(Nothing)
        End If

        'StatusBar
        p = ElbeZa.Registrar.Instance.GetPlugin("ElbeZa.HUD.StatusBar")
        If Not p Is Nothing Then
            p.StopPlugin(Nothing)
        End If

        If Not Me.menu_ Is Nothing Then

            DirectCast(Me.menu_, Plugin).StopPlugin(Nothing)
        End If
    End Sub

    Private Sub AddRecentFilesMenu()
        ' The menu plugin owns the list tool. The cast assumes it is a toolbar list tool, and the
        ' WithEvents field then receives its clicks.
        FileListTool_ = DirectCast(menu_.RecentFileList, Infragistics.Win.UltraWinToolbars.ListTool)
    End Sub

    ''' <summary>
    ''' Paths are added in stored order, each one used as both key and caption. A null stored list
    ''' leaves the menu empty.
    ''' </summary>
    Private Sub LoadRecentFiles()
        Dim settings As DefaultSettings = moDataProvider_.CaseManager.DefaultSettingsBO
        Dim strFiles() As String = settings.GetRecentFileList
        Dim N As Integer

        If Not strFiles Is Nothing Then
            For N = 0 To strFiles.GetUpperBound(0)
                FileListTool_.ListToolItems.Add(strFiles(N), strFiles(N))
            Next
        End If
    End Sub

    ''' <summary>
    ''' Records the saved case in the shared case log and replaces its task list there, but only
    ''' when the user server is reachable. All fields come from the Purchase business object,
    ''' whatever the file type. A blank file name does nothing.
    ''' </summary>
    Private Sub UpdateCaseLog(ByVal CurrentFileName As String, ByVal NewFile As Boolean)
        Dim caselog As CaseLog
        Dim caseLogTasks As CaseLogTaskList
        Dim closingDate As String = ""
        Dim caseManager As CaseManager = moDataProvider_.CaseManager
        Dim Pur As Purchase = caseManager.PurchaseBO
        Dim fileType As Constants.FileType = moDataProvider_.CaseManager.LoadedFileType
        Dim caseType As Constants.CaseType = Constants.CaseType.Purchase

        If fileType = Constants.FileType.Refinance Then
            caseType = Constants.CaseType.Refinance
        End If

        ' The file name is the key for the case log row, so nothing is recorded without one.
        If CurrentFileName.Trim.Length = 0 Then
            'NOTHING TO PASS TO CASELOG
            Exit Sub
        End If

        ' When no user server is reachable, the whole case log update is skipped without any
        ' message.
        If moDataProvider_.IsUserServerAvailable Then
            caselog = moDataProvider_.GetCaseLogBO(ActiveFilterOptions.Everything)

            ' The closing date is sent only when one exists; otherwise it stays an empty string.
            With Pur
                If .Group1400.ClosingDateExists Then closingDate = .Group1400.ClosingDate
                caselog.AddEdit(CurrentFileName, caseManager.LoadedFileType, _
                    .Borrower.Name1, .Borrower.Name2, .Seller.Name1, _
                    .Seller.Name2, .GroupB.CreatedBy, .GroupB.FileNum, closingDate, _
                     .PropertyLocation.Address.Address1, .PropertyLocation.Address.Address2, .PropertyLocation.Address.City, .PropertyLocation.Address.State, .PropertyLocation.Address.Zip)
            End With

            ' The ID is looked up after AddEdit, so a new case already has its row. A missing task
            ' list object ends the update.
            Dim CaseLogID As Guid = moDataProvider_.GetCaseLogID(CurrentFileName)
            caseLogTasks = moDataProvider_.GetCaseLogTaskListBO(CaseLogID)
            If caseLogTasks Is Nothing Then Exit Sub
            ' Existing tasks are cleared first, so the log ends up holding exactly the case's
            ' current tasks rather than adding duplicates on each save.
            caseLogTasks.ClearTasks(CaseLogID)

            'Now save tasks - Broker Tasks
            Dim dvTaskList As DataView = moDataProvider_.CaseManager.PurchaseBO.GroupTasks.GetDataView()
            Dim I As Integer
            Dim dRow As DataRow

            'Tasks
            For I = 0 To dvTaskList.Count - 1
                ' Each task is copied field by field into a new row with a fresh GUID, linked to
                ' this case log ID.
                dRow = caseLogTasks.DataTable.NewRow
                With dRow
                    .Item("CaseLogTaskID") = System.Guid.NewGuid
                    .Item("CaseLogID") = CaseLogID
                    .Item("Description") = dvTaskList.Item(I).Item("Description")
                    .Item("Assigned") = dvTaskList.Item(I).Item("Assigned")
                    .Item("CaseTypeID") = dvTaskList.Item(I).Item("CaseTypeID")
                    .Item("TaskPriorityTypeID") = dvTaskList.Item(I).Item("TaskPriorityTypeID")
                    .Item("DueDate") = dvTaskList.Item(I).Item("DueDate")
                    .Item("Status") = dvTaskList.Item(I).Item("Status")
                    .Item("Notes") = dvTaskList.Item(I).Item("Notes")
                End With
                caseLogTasks.DataTable.Rows.Add(dRow)
            Next
            ' Writes the cleared and re-added rows back in one call.
            caseLogTasks.Update()

        End If
    End Sub


    ''' <summary>
    ''' Moves a saved or opened path to the top of the recent list. While the list is below the
    ''' limit, it grows only for a new path. At the limit, the size stays fixed: with a limit of 4,
    ''' [A,B,C,D] plus E gives [E,A,B,C], and reopening C gives [C,A,B,D].
    ''' </summary>
    Private Sub UpdateRecentFileList(ByVal CurrentFileName As String)
        If CurrentFileName.Trim.Length > 0 Then
            ' Below the limit, an existing entry is removed before the insert, so a path is never
            ' listed twice.
            If FileListTool_.ListToolItems.Count < Constants.MaxRecentFileAllowed Then
                If FileListTool_.ListToolItems.IndexOf(CurrentFileName) > -1 Then
                    FileListTool_.ListToolItems.Remove(FileListTool_.ListToolItems(FileListTool_.ListToolItems.IndexOf(CurrentFileName)))
                End If
                FileListTool_.ListToolItems.Insert(0, CurrentFileName, CurrentFileName)
            Else
                ' At the limit, the entry removed is the path itself if it is listed. Otherwise it
                ' is the bottom item, which is the least recently used one.
                Dim ItemToDel As Infragistics.Win.UltraWinToolbars.ListToolItem = Nothing
                If FileListTool_.ListToolItems.IndexOf(CurrentFileName) = -1 Then
                    'Delete the last item
                    ItemToDel = FileListTool_.ListToolItems(FileListTool_.ListToolItems.Count - 1)
                Else
                    'Delete that item
                    ItemToDel = FileListTool_.ListToolItems(FileListTool_.ListToolItems.IndexOf(CurrentFileName))
                End If
                FileListTool_.ListToolItems.Remove(ItemToDel)
                FileListTool_.ListToolItems.Insert(0, CurrentFileName, CurrentFileName)
            End If
            ' Each change is saved to settings straight away, so the list survives a crash.
            SaveRecentFileList()
        End If
    End Sub

    ''' <summary>
    ''' Stores the list's keys in display order, top first, which is the same order LoadRecentFiles
    ''' adds them back. An empty list passes Nothing.
    ''' </summary>
    Private Sub SaveRecentFileList()
        Dim FileList() As String = Nothing
        Dim I As Integer
        Dim settings As DefaultSettings

        ' The array is grown one slot per item with ReDim Preserve.
        For I = 0 To FileListTool_.ListToolItems.Count - 1
            ReDim Preserve FileList(I)
            FileList(I) = FileListTool_.ListToolItems.Item(I).Key
        Next
        settings = moDataProvider_.CaseManager.DefaultSettingsBO
        settings.SaveRecentFileList(FileList)
    End Sub

#Region " handle Message "
    ''' <summary>
    ''' Handles messages from other plugins. Each known message first commits the focused control's
    ''' pending edit so the case data is current.
    ''' </summary>
    Public Sub OnMessageCall(ByVal sender As Object, ByVal messageId As String, ByVal messageArgs As Item)
        ' A tab change triggers the docs update check only when the new tab is the Docs tab. A
        ' non-string tag or a failure in the check is ignored.
        If messageId = "TabChanged" Then
            ExecuteLostFocus()
            If Not messageArgs.Tag Is Nothing Then
                Try
                    Dim TabName As String = CType(messageArgs.Tag, String)
                    If TabName = Constants.HudTabs.Docs.ToString Then
                        AskForDocsUpdate()
                    End If
                Catch ex As Exception

                End Try

            End If
        ElseIf messageId = "SaveFile" Then
            ExecuteLostFocus()
            ' The tag chooses the validation: "Validate1099s" turns on 1099-S validation,
            ' "ValidateRT" turns on the other check, and any other string saves with neither. The
            ' save uses the loaded file name, and OnFileSave asks for one when it is blank.
            If Not messageArgs.Tag Is Nothing Then
                Dim str As String = CType(messageArgs.Tag, String)
                OnFileSave(str = "Validate1099s", str = "ValidateRT", moDataProvider_.CaseManager.LoadedFileName.Trim)
            End If

        ElseIf messageId = "DefaultSettings" Then
            ' This message opens the default settings dialog on the email tab.
            ShowFirmSettings(False, Constants.DefSettingsTabs.tbEmail)
        End If
    End Sub
#End Region

    ''' <summary>
    ''' Warns when the document module is not installed, then offers a document-template update once
    ''' the background version table has arrived. Accepting starts the update and stops the whole
    ''' application.
    ''' </summary>
    Private Sub AskForDocsUpdate()
        Dim licStatus As HUDKey.clsMain.HUDModStatus = Nothing
        Dim msg As String = "Real Estate Docs is not licensed. Only few forms will be shown and demo will be printed on Forms." & ControlChars.NewLine & "Call Brightline Systems at 800-555-0100."

        ' This relies on easyHUDKey_ having been created, which GetRegistrationInfo does at
        ' start-up.
        licStatus = easyHUDKey_.GetModuleStatus(HUDKey.clsMain.enumHudModule.REDocs, "", "", False)
        If licStatus = HUDKey.clsMain.HUDModStatus.NotInstalled Then
            MessageBox.Show(msg, "Real Estate Docs", MessageBoxButtons.OK, MessageBoxIcon.Error)
        End If

        ' The table stays Nothing until the background fetch finishes. Before then, switching to
        ' the Docs tab only shows the licence message.
        If Not Me.DocsVersionDT Is Nothing Then
            Dim InstalledCMVersion As Integer = 0
            Dim InstalledStateVersion As Integer = 0
            Dim AllStateVersions As String = ""
            Dim CurrentState As String = ""
            Dim InstallationVersion As Integer = 0
            Dim UpdatePath As String = ""
            Dim Updated As Boolean = False
            Dim settings As DefaultSettings = moDataProvider_.CaseManager.DefaultSettingsBO

            AllStateVersions = settings.GetDocsInstalledVersion
            CurrentState = settings.REDocsDefaultState

            ' Both the installed-versions string and the default state must be non-blank.
            ' Otherwise both installed versions stay 0, and any listed version above 0 counts as
            ' an update.
            If AllStateVersions.Trim.Length > 0 AndAlso CurrentState.Trim.Length > 0 Then
                InstallationVersion = GetREDocsVersion(AllStateVersions.Trim, "CM")
                InstalledStateVersion = GetREDocsVersion(AllStateVersions.Trim, CurrentState)
            End If

            Updated = False
            UpdatePath = ""
            ' The "CM" entry is checked first, and the state entry only if CM has no update.
            ' UpdatePath comes from whichever entry matched.
            Updated = IsUpdateAvailable("CM", InstallationVersion, UpdatePath)
            If Not Updated Then
                Updated = IsUpdateAvailable(CurrentState, InstalledStateVersion, UpdatePath)
            End If

            If Updated Then
                msg = "Updated System Templates Available. Do you want to download?" & ControlChars.NewLine & "(It will not change your User Templates.)"
                If MessageBox.Show(msg, "Update", MessageBoxButtons.YesNo, MessageBoxIcon.Question, MessageBoxDefaultButton.Button1) = _
                        Windows.Forms.DialogResult.Yes Then
                    ' Launches the update location and stops the application so files can be
                    ' replaced.
                    Process.Start(UpdatePath)
                    ElbeZa.Registrar.Instance.Stop()
                Else
                    ' Declining clears the table, so the question is not asked again on later Docs
                    ' tab visits this session.
                    Me.DocsVersionDT = Nothing
                End If
            End If
        End If
    End Sub

    'Check if update is available for provided State REDocs
    Private Function IsUpdateAvailable(ByVal StateID As String, ByVal InstalledStateDocsVersion As Integer, _
                            ByRef UpdatePath As String) As Boolean
        ' Looks up the first row of the version table for the given ID and reports whether its
        ' version is greater than the installed one. UpdatePath is written only when it returns
        ' True. For example, installed 3 and listed 5 returns True with that row's path; no row,
        ' or a listed 3, returns False.
        Dim Version As Integer = 0
        ' Single quotes are doubled so an ID containing a quote still forms a valid RowFilter
        ' literal.
        Dim filter As String = "StateID = '" & StateID.Replace("'", "''") & "'"
        Dim dvALL As DataView
        Dim Updated As Boolean = False

        dvALL = New DataView(Me.DocsVersionDT)
        dvALL.RowFilter = filter

        If dvALL.Count > 0 Then
            ' The version column must convert with CInt. A null or non-numeric value throws to the
            ' caller.
            Version = CInt(dvALL(0).Item("VersionNum"))
            If Version > InstalledStateDocsVersion Then
                UpdatePath = dvALL(0).Item("UpdatePath").ToString
                Updated = True
            End If
        End If

        Return Updated
    End Function

    'Returns installed version for provided state
    Private Function GetREDocsVersion(ByVal AllStateVersions As String, ByVal State As String) As Integer
        ' Parses a "KEY=number;KEY=number" string. For example, "CM=12;NY=7" with State "NY" gives
        ' 7, and with "CM" gives 12. A missing key returns 0.
        Dim VersionNum As Integer = 0
        Dim AllStateArr() As Char = {";"c}
        Dim StrArray() As String = AllStateVersions.Split(AllStateArr)

        ' The "=" is included in the prefix, so "N" does not match "NY=7". Elements are not
        ' trimmed, so " NY=7" with a leading space does not match either.
        Dim StateLookFor As String = State & "="
        Dim Element As String

        For Each Element In StrArray
            If Element.StartsWith(StateLookFor) Then
                Dim n As Integer = Element.IndexOf(StateLookFor)
                If n >= 0 Then
                    Dim Start As Integer = n + StateLookFor.Length
                    Dim VersionStr As String = Element.Substring(Start)
                    ' A non-numeric value such as "NY=x" falls to Exit For, so only the first
                    ' element with the prefix is ever considered, and the result is 0.
                    If IsNumeric(VersionStr) Then
                        Return CInt(VersionStr)
                    End If
                End If
                Exit For
            End If
        Next
        Return VersionNum

    End Function

    ''' <summary>
    ''' Dispatches every menu key added in StartPlugin. Most branches show a wait cursor and turn an
    ''' exception into an error box, so a failing command does not end the application.
    ''' </summary>
    Private Sub OnMenuItemClicked(ByVal sender As Object, ByVal key As String)
        Select Case key
            ' New and the toolbar close key create a new case of the type currently loaded.
            Case mnuGClose, mnuNewCase
                OnNewCase(moDataProvider_.CaseManager.LoadedFileType)
            Case mnuOpen
                OnOpenCaseFile(moDataProvider_.CaseManager.LoadedFileType)

            Case mnuPurchaseNew
                OnNewCase(Constants.FileType.Purchase)
            Case mnuRefNew
                OnNewCase(Constants.FileType.Refinance)

            Case mnuPurchaseOpen
                OnOpenCaseFile(Constants.FileType.Purchase)
            Case mnuRefOpen
                OnOpenCaseFile(Constants.FileType.Refinance)

            Case mnuPurchaseNewByTemp
                Try
                    Cursor.Current = Cursors.WaitCursor
                    OnOpenBasedOnTemplate(Constants.FileType.Purchase)
                Catch ex As Exception
                    Cursor.Current = Cursors.Default
                    MessageBox.Show(ex.Message, "Error", MessageBoxButtons.OK, MessageBoxIcon.Error)
                Finally
                    Cursor.Current = Cursors.Default
                End Try

            Case mnuRefNewByTemp
                Try
                    Cursor.Current = Cursors.WaitCursor
                    OnOpenBasedOnTemplate(Constants.FileType.Refinance)
                Catch ex As Exception
                    Cursor.Current = Cursors.Default
                    MessageBox.Show(ex.Message, "Error", MessageBoxButtons.OK, MessageBoxIcon.Error)
                Finally
                    Cursor.Current = Cursors.Default
                End Try

            ' Save passes the loaded name, so the name dialog appears only for an untitled case.
            ' The demo check runs only if CheckFSCCntOnSave_ was set since the last save.
            Case mnuSave, mnuGSave
                Try
                    Cursor.Current = Cursors.WaitCursor
                    OnFileSave(False, False, moDataProvider_.CaseManager.LoadedFileName.Trim)
                Catch ex As Exception
                    Cursor.Current = Cursors.Default
                    MessageBox.Show(ex.Message, "Error", MessageBoxButtons.OK, MessageBoxIcon.Error)
                Finally
                    Cursor.Current = Cursors.Default
                End Try

            ' Save As passes no name, so the dialog always appears. It forces the demo save-limit
            ' check before saving.
            Case mnuSaveAs
                Try
                    Cursor.Current = Cursors.WaitCursor
                    CheckFSCCntOnSave_ = True
                    OnFileSave(False, False)

                Catch ex As Exception
                    Cursor.Current = Cursors.Default
                    MessageBox.Show(ex.Message, "Error", MessageBoxButtons.OK, MessageBoxIcon.Error)
                Finally
                    Cursor.Current = Cursors.Default
                End Try
            Case mnuSaveAsTemplate
                Try
                    Cursor.Current = Cursors.WaitCursor
                    OnSaveTemplate()

                Catch ex As Exception
                    Cursor.Current = Cursors.Default
                    MessageBox.Show(ex.Message, "Error", MessageBoxButtons.OK, MessageBoxIcon.Error)
                Finally
                    Cursor.Current = Cursors.Default
                End Try

            ' Stopping the registrar goes through StopPlugin, which asks about unsaved changes.
            Case mnuExit
                ElbeZa.Registrar.Instance.Stop()

            Case mnuActivate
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
                OnDownloadUpdate()

            Case mnuTechSupport
                ' Opens the support page in the default browser through the shell.
                OnOpenInternetBrowser("http://www.brightline.example/techsupport")

            Case mnuHowDoI, mnuGHelp
                Try
                    Cursor.Current = Cursors.WaitCursor
                    ElbeZa.Utility.OnHelp(Nothing)
                Catch ex As Exception
                    Cursor.Current = Cursors.Default
                    MessageBox.Show(ex.Message, "Error", MessageBoxButtons.OK, MessageBoxIcon.Error)
                    Cursor.Current = Cursors.Default
                End Try

            Case mnuPDFManual
                Try
                    Cursor.Current = Cursors.WaitCursor
                    OnPDFManual()
                Catch ex As Exception
                    Cursor.Current = Cursors.Default
                    MessageBox.Show(ex.Message, "Error", MessageBoxButtons.OK, MessageBoxIcon.Error)
                Finally
                    Cursor.Current = Cursors.Default
                End Try

            Case mnuLenderWorksheet
                ' The lender worksheet opens modally on the Purchase business object. Unlike most
                ' branches, it has no error handling of its own.
                Dim mfrmSS As New frmTextControl(moDataProvider_.CaseManager.PurchaseBO, PrintBase.PrintType.LenderWorkSheet)
                mfrmSS.ShowDialog()

            Case FirmSettings
                ShowFirmSettings(False, Constants.DefSettingsTabs.tbSettlement)
            Case CaseManagement
                ShowCaseManagement()

            Case mnuFontSetting
                Try
                    Cursor.Current = Cursors.WaitCursor
                    Dim fontFrm As New frmFontSetting(moDataProvider_.CaseManager.PurchaseBO)
                    fontFrm.ShowDialog()
                Catch ex As Exception
                    Cursor.Current = Cursors.Default
                    MessageBox.Show(ex.Message, "Error", MessageBoxButtons.OK, MessageBoxIcon.Error)
                Finally
                    Cursor.Current = Cursors.Default
                End Try

            Case mnuSetOff
                Try
                    Cursor.Current = Cursors.WaitCursor
                    Dim setOffFrm As New frmSetOffs(moDataProvider_.CaseManager.PurchaseBO)
                    setOffFrm.ShowDialog()
                Catch ex As Exception
                    Cursor.Current = Cursors.Default
                    MessageBox.Show(ex.Message, "Error", MessageBoxButtons.OK, MessageBoxIcon.Error)
                Finally
                    Cursor.Current = Cursors.Default
                End Try
            ' A failure to start the calculator is ignored apart from restoring the cursor.
            Case mnuCalculator
                Try
                    Cursor.Current = Cursors.WaitCursor
                    Dim objProcess As New System.Diagnostics.Process()
                    objProcess.StartInfo.FileName = "Calc.exe"
                    objProcess.Start()

                Catch ex As Exception
                    Cursor.Current = Cursors.Default
                Finally
                    Cursor.Current = Cursors.Default
                End Try

            ' The About box is given this plugin as Parent_ and shown modally.
            Case mnuAbout
                Try
                    Dim objAbout As New About
                    With objAbout
                        .Parent_ = Me
                        .ShowDialog()
                    End With
                Catch ex As Exception
                    MessageBox.Show(ex.Message, "Error", MessageBoxButtons.OK, MessageBoxIcon.Error)
                End Try
            Case mnuPrinterSettings
                Try
                    Cursor.Current = Cursors.WaitCursor
                    ShowPrinterSettings()
                Catch ex As Exception
                    Cursor.Current = Cursors.Default
                    MessageBox.Show(ex.Message, "Error", MessageBoxButtons.OK, MessageBoxIcon.Error)
                Finally
                    Cursor.Current = Cursors.Default
                End Try

            Case mnuLetterPrint
                System.Diagnostics.Debugger.Break()
                MessageBox.Show("Merge implementation")
            Case mnuLegalPrint
                System.Diagnostics.Debugger.Break()
                MessageBox.Show("Merge implementation")
            Case mnuPDFPrint
                System.Diagnostics.Debugger.Break()
                MessageBox.Show("Merge implementation")
            Case mnuEmailPDFPrint
                System.Diagnostics.Debugger.Break()
                MessageBox.Show("Merge implementation")


            ' Preview and the toolbar print key open the full preview. The other print choices
            ' below open it filtered to buyer-only, seller-only or without totals.
            Case mnuPreview, mnuGPrint
                Try
                    ShowPreview(Constants.DataType.AllData)
                Catch ex As Exception
                    MessageBox.Show(ex.Message, "Error", MessageBoxButtons.OK, MessageBoxIcon.Error)
                End Try

            Case mnuBuyerOnlyPrint
                Try
                    ShowPreview(Constants.DataType.BuyerOnly)
                Catch ex As Exception
                    MessageBox.Show(ex.Message, "Error", MessageBoxButtons.OK, MessageBoxIcon.Error)
                End Try

            Case mnuSellerOnlyPrint
                Try
                    ShowPreview(Constants.DataType.SellerOnly)
                Catch ex As Exception
                    MessageBox.Show(ex.Message, "Error", MessageBoxButtons.OK, MessageBoxIcon.Error)
                End Try

            Case mnuNoTotalPrint
                Try
                    ShowPreview(Constants.DataType.WithoutTotal)
                Catch ex As Exception
                    MessageBox.Show(ex.Message, "Error", MessageBoxButtons.OK, MessageBoxIcon.Error)
                End Try

            ' The itemization form receives the module's licence status, so it can behave
            ' differently when that module is not installed.
            Case mnuMiscItemizations
                Try
                    If easyHUDKey_ Is Nothing Then easyHUDKey_ = New HUDKey.clsMain()
                    Dim licStatus As HUDKey.clsMain.HUDModStatus = HUDKey.clsMain.HUDModStatus.NotInstalled
                    licStatus = easyHUDKey_.GetModuleStatus(HUDKey.clsMain.enumHudModule.ItemizeSettlAddCharg, "", "", False)
                    Dim miscFrm As New frmPrintItems(moDataProvider_.CaseManager.PurchaseBO, licStatus)
                    miscFrm.ShowDialog()
                Catch ex As Exception
                    MessageBox.Show(ex.Message, "Error", MessageBoxButtons.OK, MessageBoxIcon.Error)
                End Try

            Case mnuBuyerSummarySheet
                Try
                    Dim BSummarySheet As New frmTextControl(moDataProvider_.CaseManager.PurchaseBO, PrintBase.PrintType.BuyerSummarySheet)
                    BSummarySheet.ShowDialog()
                Catch ex As Exception
                    MessageBox.Show(ex.Message, "Error", MessageBoxButtons.OK, MessageBoxIcon.Error)
                End Try
            Case mnuSellerSummarySheet
                Try
                    Dim SSummarySheet As New frmTextControl(moDataProvider_.CaseManager.PurchaseBO, PrintBase.PrintType.SellerSummarySheet)
                    SSummarySheet.ShowDialog()
                Catch ex As Exception
                    MessageBox.Show(ex.Message, "Error", MessageBoxButtons.OK, MessageBoxIcon.Error)
                End Try
            Case mnuBuyerSellerSummarySheet
                Try
                    Dim BSSummarySheet As New frmTextControl(moDataProvider_.CaseManager.PurchaseBO, PrintBase.PrintType.BuyerSellerSummarySheet)
                    BSSummarySheet.ShowDialog()
                Catch ex As Exception
                    MessageBox.Show(ex.Message, "Error", MessageBoxButtons.OK, MessageBoxIcon.Error)
                End Try
        End Select
    End Sub

    ''' <summary>
    ''' Chooses the paper type from the saved printer settings, commits the pending edit, warns
    ''' about unassigned GFE items, then opens the preview modally.
    ''' </summary>
    Private Sub ShowPreview(ByVal LoadType As Constants.DataType)
        Dim papertype As PrintBase.PaperType = PrintBase.PaperType.Legal
        Dim settings As New DefaultSettings

        With settings.PrinterSettings
            Dim PageSize As String = .PrinterPaperSize
            ' Letter is chosen when the saved size contains the Letter enum name, ignoring case;
            ' for example, "US Letter 8.5x11" gives Letter. Any other size leaves the Legal
            ' default.
            If PageSize.IndexOf(PrintBase.PaperType.Letter.ToString, StringComparison.CurrentCultureIgnoreCase) > -1 Then
                papertype = PrintBase.PaperType.Letter
            End If
        End With

        'Preview should validate data
        ExecuteLostFocus()

        'Check if Autogfeprint is on and bucket 0 is empty for each grpGFE section.
        'If autogfprint is on and still bucket 0 has some values then show message to user
        With moDataProvider_.CaseManager.PurchaseBO.GroupGFE
            ' The warning appears only when automatic GFE printing is on and bucket 0 has rows.
            ' The preview still opens after the message.
            If .AutoGFEPrint AndAlso (.GetDataView(0).Count > 0) Then
                Dim msg As String = "You have not selected tolerance requirements for Bucket 0 items. It is critical" & ControlChars.CrLf & _
                                    "that before you finalize HUD, Bucket 0 group must be empty unless it is an item" & ControlChars.CrLf & _
                                    "which is not on GFE."
                MessageBox.Show(msg)
            End If
        End With

        ' The preview reads the Purchase business object directly, which is why the focused edit
        ' must be committed first.
        Dim prevFrm As New frmPreview(moDataProvider_.CaseManager.PurchaseBO, papertype, LoadType)
        prevFrm.ShowDialog()
    End Sub

    ''' <summary>
    ''' Loads the saved printer name, source and size into the dialog, and writes them back only
    ''' when the dialog returns OK.
    ''' </summary>
    Private Sub ShowPrinterSettings()
        Dim settings As New DefaultSettings
        Dim printSetupFrm As New frmPrintSetup

        With settings.PrinterSettings
            printSetupFrm.PrinterName = .PrinterName
            printSetupFrm.PaperSource = .PrinterPaperSource
            printSetupFrm.PaperSize = .PrinterPaperSize
            ' Cancelling leaves the stored settings untouched, because nothing is saved on that
            ' path.
            If printSetupFrm.ShowDialog = DialogResult.OK Then
                .PrinterName = printSetupFrm.PrinterName
                .PrinterPaperSource = printSetupFrm.PaperSource
                .PrinterPaperSize = printSetupFrm.PaperSize
                .Save()
            End If
        End With
    End Sub

    ''' <summary>
    ''' The manual is looked up in the Help folder beside the executable. A missing file gives a
    ''' message box rather than an exception.
    ''' </summary>
    Private Sub OnPDFManual()
        Dim FileStr As String = System.Windows.Forms.Application.StartupPath & "\Help\Easy HUD Manual.pdf"
        If File.Exists(FileStr) Then
            Process.Start(FileStr)
        Else
            MessageBox.Show(FileStr & " file not found.")
        End If


    End Sub

    Private Sub OnOpenInternetBrowser(ByVal WebPath As String)
        Process.Start(WebPath)
    End Sub

    ''' <summary>
    ''' Applies an activation code, either the renewal code passed in or one entered in the setup
    ''' dialog. It then re-reads the licence and refreshes the app state.
    ''' </summary>
    Private Sub OnActivate(ByVal RenewalCode As String)
        Dim objCodeSetup As HUDKey.CodeSetup = Nothing
        Dim licStatus As HUDKey.clsMain.HUDModStatus = Nothing
        Dim msg As String = ""
        Dim errMsg As String = ""

        licStatus = HUDKey.clsMain.HUDModStatus.NotInstalled
        objCodeSetup = New HUDKey.CodeSetup()

        ' A renewal code is imported without showing the dialog. A blank code opens the
        ' interactive setup instead.
        If RenewalCode.Trim.Length > 0 Then
            objCodeSetup.ImportSetupCode(RenewalCode.Trim)
        Else
            objCodeSetup.ShowDialog()
        End If


        ' Nothing is rechecked unless the setup object reports that it needs a refresh, for
        ' example when the dialog was cancelled.
        If objCodeSetup.NeedRefresh Then
            If easyHUDKey_ Is Nothing Then easyHUDKey_ = New HUDKey.clsMain()
            licStatus = easyHUDKey_.GetModuleStatus(HUDKey.clsMain.enumHudModule.HUDCoreModule, msg, errMsg, False)
            Dim AppRefreshList As Boolean
            If licStatus = HUDKey.clsMain.HUDModStatus.HUDIsInstalled Then
                MessageBox.Show("Congratulations! Easy HUD has been successfully activated.")
                AppRefreshList = False
                If easyHUDKey_ Is Nothing Then easyHUDKey_ = New HUDKey.clsMain()
            End If
            ' False is passed here because GetRegistrationInfo(True) can call OnActivate, and
            ' passing True again could offer the same renewal repeatedly.
            GetRegistrationInfo(False)
        End If
    End Sub

    ''' <summary>
    ''' Reads the core licence status, updates whether the app is active and the status bar text,
    ''' and optionally offers a pending renewal. It then starts the background document-version
    ''' fetch if that module is licensed.
    ''' </summary>
    Private Sub GetRegistrationInfo(ByVal CheckRenewalCode As Boolean)
        Dim licStatus As HUDKey.clsMain.HUDModStatus = Nothing
        Dim statusMsg As String = ""
        Dim errMsg As String = ""

        licStatus = HUDKey.clsMain.HUDModStatus.NotInstalled
        Dim UpgradeOption As Boolean = False
        If easyHUDKey_ Is Nothing Then easyHUDKey_ = New HUDKey.clsMain()
        licStatus = easyHUDKey_.GetModuleStatus(HUDKey.clsMain.enumHudModule.HUDCoreModule, statusMsg, errMsg, UpgradeOption)
        ' IsAppActive is True only for the HUDIsInstalled status. Every other status leaves the
        ' data provider inactive.
        Me.moDataProvider_.IsAppActive = (licStatus = HUDKey.clsMain.HUDModStatus.HUDIsInstalled)
        If Not Me.sBar_ Is Nothing Then
            sBar_.SetStatusBarText(statusMsg)
        End If

        ' The renewal question is asked only when the caller allows it and the upgrade option from
        ' the status call is True. Both operands are always evaluated because And does not
        ' short-circuit.
        If CheckRenewalCode And UpgradeOption Then
            'Check for renewal code
            Dim ErrInGetREnewalCode As Boolean = False
            Dim RenewalCode As String = easyHUDKey_.GetRenewalCode(ErrInGetREnewalCode)
            If RenewalCode.Trim.Length > 0 Then
                Dim msg As String = "Congratulations! Your software subscription has been renewed. To update license on this machine, click YES."
                Dim Answer As DialogResult = MessageBox.Show(msg, "Code Renewal", MessageBoxButtons.YesNo, _
                                            MessageBoxIcon.Exclamation, MessageBoxDefaultButton.Button2)
                If Answer = DialogResult.Yes Then
                    OnActivate(RenewalCode.Trim)
                Else
                    ' The licence error text is shown when the user declines the renewal, when no
                    ' code is found and fetching it raised no error, or when no renewal check ran.
                    ' A failed code fetch is not followed by this message.
                    If errMsg.Trim.Length > 0 Then
                        MessageBox.Show(errMsg)
                    End If
                End If
            Else
                If ErrInGetREnewalCode = False Then
                    If errMsg.Trim.Length > 0 Then
                        MessageBox.Show(errMsg)
                    End If
                End If
            End If
        Else
            If errMsg.Trim.Length > 0 Then
                MessageBox.Show(errMsg)
            End If
        End If

        'Add Code for Docs
        licStatus = easyHUDKey_.GetModuleStatus(HUDKey.clsMain.enumHudModule.REDocs, "", "", False)
        ' Only a licensed document module starts the fetch. AskForDocsUpdate reads its result
        ' later from DocsVersionDT.
        If licStatus = HUDKey.clsMain.HUDModStatus.HUDIsInstalled Then
            Dim th As New Threading.Thread(AddressOf GetAllDocsUpdatedVersion)
            th.Start()
        End If


    End Sub

    'Thread for Docs updated version
    Private Sub GetAllDocsUpdatedVersion()
        ' This runs on its own thread. Any failure is ignored, which leaves DocsVersionDT as it
        ' was, so no update prompt appears.
        Try
            If easyHUDKey_ Is Nothing Then easyHUDKey_ = New HUDKey.clsMain
            Me.DocsVersionDT = easyHUDKey_.GetREDocsAvailableVersions
        Catch ex As Exception

        End Try
    End Sub

    'Open Update Application
    Private Sub OnDownloadUpdate()
        ' Asks for confirmation, then offers to save, then starts the product update. Saying No or
        ' cancelling the save prompt stops before anything is installed.
        Dim Cancel As Boolean = False
        Dim Answer As DialogResult = Windows.Forms.DialogResult.No
        Dim mgg As String = "To download update, Easy HUD needs to be closed." & ControlChars.CrLf & _
                            "Do you want to continue?"

        Try
            Answer = MessageBox.Show(mgg, "Update Download", MessageBoxButtons.YesNo, MessageBoxIcon.Question, _
                                    MessageBoxDefaultButton.Button1)
            If Answer = Windows.Forms.DialogResult.No Then
                Return
            End If

            ' The save prompt comes before InstallUpdate because an accepted update stops the
            ' application without asking again.
            AskForSaveChanges(Cancel)
            If Cancel Then Return

            ' The outcome arrives through the OnUpdatePathFound event, which asks the user again
            ' before launching anything.
            InstallUpdate()

        Catch ex As Exception
            MessageBox.Show(ex.Message, "Error", MessageBoxButtons.OK, MessageBoxIcon.Error)
        End Try
    End Sub

    ''' <summary>
    ''' Asks the key library for the product update path. Errors are ignored, so a failed lookup
    ''' leaves UpdatePath_ blank and start-up continues.
    ''' </summary>
    Private Sub InstallUpdate()
        Try
            If easyHUDKey_ Is Nothing Then easyHUDKey_ = New HUDKey.clsMain()
            easyHUDKey_.GetProductUpdatePath()
        Catch ex As Exception

        End Try

    End Sub

    ''' <summary>
    ''' SaveOnly is True on a first run. DefaultTab chooses which tab opens first. Errors are shown
    ''' rather than thrown.
    ''' </summary>
    Private Sub ShowFirmSettings(ByVal SaveOnly As Boolean, ByVal DefaultTab As Constants.DefSettingsTabs)
        Try
            Dim settingFrm As New ElbeZa.HUD.GUI.frmDefaultSettings(SaveOnly, DefaultTab)
            settingFrm.ShowDialog()
            Dim b As Boolean
            b = moDataProvider_.IsUserServerAvailable

        Catch ex As Exception
            MessageBox.Show(ex.Message, "Error", MessageBoxButtons.OK, MessageBoxIcon.Error)
        End Try
    End Sub

    Private Sub ShowCaseManagement()
        Try
            Dim CasemgmtFrm As New ElbeZa.HUD.DB.frmCaseManagement()
            CasemgmtFrm.ShowDialog()
        Catch ex As Exception
            MessageBox.Show(ex.Message, "Error", MessageBoxButtons.OK, MessageBoxIcon.Error)
        End Try

    End Sub

    ''' <summary>
    ''' Sets the window title to the case type followed by the file name in parentheses, for example
    ''' "Refinance (C:\x.ref)" or "Purchase (Untitled)". It then shows or hides the type-specific
    ''' menu items.
    ''' </summary>
    Private Sub SetApplicationText(ByVal CaseType As Constants.FileType)
        'Although this sub is called once in start application to set default filetype. We have also derived this code from 
        'various functions. In future, we have plan to use this functionality..
        Dim fileName As String = moDataProvider_.CaseManager.LoadedFileName.Trim
        Dim CaseTypeStr As String = ""
        Dim UntitledString As String = ""

        ' A blank loaded name gives "Untitled" in the title.
        If fileName.Length = 0 Then
            UntitledString = " (Untitled)"
        Else
            UntitledString = " (" + fileName + ")"
        End If

        Select Case CaseType
            Case Constants.FileType.Purchase
                CaseTypeStr = c_Purchase
            Case Constants.FileType.Refinance
                CaseTypeStr = c_Ref
            ' Any type other than Purchase or Refinance throws before the title or menus change.
            Case Else
                Throw New Exception("Invalid file type.")
        End Select

        ElbeZa.Registrar.Instance.Shell.SetApplicationText(CaseTypeStr + UntitledString)

        'Enable Disable menu items under advanced printing link based oon case type
        SetAdvancePrintOptionMenu(CaseType)
    End Sub

    ''' <summary>
    ''' Purchase-only items are shown for Purchase and hidden for Refinance. Of the items set here,
    ''' the refinance ledger page is the only one shown just for Refinance.
    ''' </summary>
    Private Sub SetAdvancePrintOptionMenu(ByVal CaseType As Constants.FileType)
        With menu_
            ' These calls use menu_ without a null check, so they require the main menu to have
            ' been found at start-up.
            .Visible(mnuBuyerOnlyPrint, CaseType = Constants.FileType.Purchase)
            .Visible(mnuSellerOnlyPrint, CaseType = Constants.FileType.Purchase)
            .Visible("mnu1099S", CaseType = Constants.FileType.Purchase)
            'View menu - Make Buyers visible based on Purchase.
            .Visible("mnuHPage3", CaseType = Constants.FileType.Purchase)
            .Visible("mnuRPage3", CaseType = Constants.FileType.Refinance)
            .Visible("mnuPage4", CaseType = Constants.FileType.Purchase)
            .Visible("mnuPage5", CaseType = Constants.FileType.Purchase)
            .Visible(mnuBuyerSummarySheet, CaseType = Constants.FileType.Purchase)
            .Visible(mnuSellerSummarySheet, CaseType = Constants.FileType.Purchase)
            .Visible(mnuBuyerSellerSummarySheet, CaseType = Constants.FileType.Purchase)

        End With
    End Sub

    ''' <summary>
    ''' Asks to save the current case, creates an empty case of the given type, then updates the
    ''' title and refreshes the explorer. Cancelling the prompt leaves everything unchanged.
    ''' </summary>
    Private Sub OnNewCase(ByVal CaseType As Constants.FileType)
        Try
            Cursor.Current = Cursors.WaitCursor
            Dim UserServerAvailable As Boolean
            Dim Cancel As Boolean = False

            ' A True Cancel here covers the user choosing Cancel and a Yes save that failed or was
            ' abandoned.
            AskForSaveChanges(Cancel)
            If Cancel Then Return

            ' A new case re-arms the demo save-limit check for its first save.
            CheckFSCCntOnSave_ = True
            UserServerAvailable = moDataProvider_.IsUserServerAvailable
            moDataProvider_.CaseManager.CreateNew(CaseType)

            SetApplicationText(CaseType)

            Me.RefreshCurrentPlugin()
        Catch ex As Exception
            Cursor.Current = Cursors.Default
            MessageBox.Show(ex.Message, "Error", MessageBoxButtons.OK, MessageBoxIcon.Error)
        Finally
            Cursor.Current = Cursors.Default
        End Try
    End Sub

    ''' <summary>
    ''' Starts a new case from the template set for the type in default settings, or from one picked
    ''' in a file dialog when none is set. Exceptions are thrown back to the menu handler.
    ''' </summary>
    Private Sub OnOpenBasedOnTemplate(ByVal FileType As Constants.FileType)
        Dim Cancel As Boolean = False
        Dim FileName As String = ""
        Dim UserServerAvailable As Boolean
        AskForSaveChanges(Cancel)
        If Cancel Then Return

        ' Any type other than Purchase or Refinance throws before a template is looked up.
        Select Case FileType
            Case Constants.FileType.Purchase
                FileName = moDataProvider_.CaseManager.DefaultSettingsBO.HudTemplate
            Case Constants.FileType.Refinance
                FileName = moDataProvider_.CaseManager.DefaultSettingsBO.RefTemplate
            Case Else
                Throw New Exception("Invalid File Type.")
        End Select

        ' A blank template setting falls back to the open dialog. Cancelling the dialog leaves the
        ' name blank, and nothing happens.
        If FileName.Trim.Length = 0 Then
            FileName = GetFileName(FileType, True)
        End If

        If FileName.Trim.Length > 0 Then
            CheckFSCCntOnSave_ = True
            Try
                UserServerAvailable = moDataProvider_.IsUserServerAvailable
                moDataProvider_.CaseManager.NewBasedOnTemplate(FileName)
            Catch ex As Exception
                Throw
            Finally
                ' The title and explorer are refreshed even when loading the template fails, so
                ' they show whatever state the case manager ended in before the exception is
                ' rethrown.
                SetApplicationText(moDataProvider_.CaseManager.LoadedFileType)
                Me.RefreshCurrentPlugin()
            End Try
        End If
    End Sub


    ''' <summary>
    ''' Opens a case file, either one picked in a dialog for the given type or, from the recent
    ''' list, a full path passed in. When a path is passed, the type argument is not used, because
    ''' the title follows the type of the file actually loaded.
    ''' </summary>
    Private Sub OnOpenCaseFile(ByVal FileType As Constants.FileType, Optional ByVal FileName As String = "")
        Try
            Cursor.Current = Cursors.WaitCursor

            Dim Cancel As Boolean = False
            Dim UserServerAvailable As Boolean
            AskForSaveChanges(Cancel)
            If Cancel Then Return

            ' No path means asking for one. Cancelling the dialog gives a blank name, and nothing
            ' is opened.
            If FileName.Trim.Length = 0 Then
                FileName = GetFileName(FileType, False)
            Else
                'Check if file exists or not..
                Dim finfo As New FileInfo(FileName)
                ' A recent path that no longer exists is reported, dropped from the recent list,
                ' and the list is saved again. The blank name then skips loading.
                If Not finfo.Exists Then
                    Dim FName As String = FileName
                    FileName = ""
                    MessageBox.Show(FName + " does not exists.")
                    Dim ItemToDel As Infragistics.Win.UltraWinToolbars.ListToolItem = Nothing
                    If FileListTool_.ListToolItems.IndexOf(FName) > -1 Then
                        ItemToDel = FileListTool_.ListToolItems(FileListTool_.ListToolItems.IndexOf(FName))
                    End If
                    FileListTool_.ListToolItems.Remove(ItemToDel)
                    SaveRecentFileList()
                End If
            End If

            If FileName.Trim.Length > 0 Then
                ' Reopening the file that is already loaded does not re-arm the demo save-limit
                ' check.
                If FileName.Trim <> moDataProvider_.CaseManager.LoadedFileName Then
                    CheckFSCCntOnSave_ = True
                End If

                Try
                    UserServerAvailable = moDataProvider_.IsUserServerAvailable
                    moDataProvider_.CaseManager.LoadFile(FileName)

                    ' After a successful load, the user is warned if 1099-S forms were filed but
                    ' some sellers have none.
                    CheckAll1099sSubmitted()
                Catch ex As Exception
                    Throw
                Finally
                    ' This runs even when loading throws, so the title and explorer match the case
                    ' manager's state before the error reaches the outer Catch.
                    SetApplicationText(moDataProvider_.CaseManager.LoadedFileType)
                    Me.RefreshCurrentPlugin()
                End Try
                ' This is reached only if loading succeeded, since the rethrow skips it. The path
                ' then moves to the top of the recent list.
                UpdateRecentFileList(moDataProvider_.CaseManager.LoadedFileName.Trim)

            End If

        Catch ex As Exception
            Cursor.Current = Cursors.Default
            MessageBox.Show(ex.Message, "Error", MessageBoxButtons.OK, MessageBoxIcon.Error)
        Finally
            Cursor.Current = Cursors.Default
        End Try
    End Sub

    ''' <summary>
    ''' When the case has an electronically submitted 1099-S, this warns about the first seller
    ''' whose confirmation ID is blank. Any exception is ignored.
    ''' </summary>
    Private Sub CheckAll1099sSubmitted()
        Try
            If (moDataProvider_.CaseManager.PurchaseBO._1099sBO.Is1099Submitted) Then
                'Check if any Seller
                For Each objSeller As Seller In moDataProvider_.CaseManager.PurchaseBO._1099sBO.SellersList
                    If objSeller.ConfirmationID.Trim.Length = 0 Then
                        'electronically submitted Sellers not equal to number of all sellers then notify user
                        Dim msg As String = "This file has an electronically submitted 1099. You have added additional sellers for whom 1099 has not been submitted." & ControlChars.NewLine & _
                        "Either submit 1099 for each individual seller party (husband/wife are considered one party)" & ControlChars.NewLine & _
                        "or remove unfiled Seller tabs in 1099-S section."
                        MessageBox.Show(msg, "Critical Warning")
                        ' Exit Try stops at the first unfiled seller, so the warning appears at
                        ' most once per check.
                        Exit Try
                    End If
                Next
            End If
        Catch ex As Exception

        End Try
    End Sub

    ''' <summary>
    ''' Searches depth-first for the control that itself has focus, starting at CurrentControl. The
    ''' first match is returned, and Nothing is returned when no descendant is focused.
    ''' </summary>
    Private Function GetFocusedControl(ByVal CurrentControl As Control) As Control
        Dim ctrl As Control
        Dim FocusedControl As Control = Nothing

        'If the control has focus then return
        If CurrentControl.Focused Then Return CurrentControl

        For Each ctrl In CurrentControl.Controls
            'Recursive call
            FocusedControl = GetFocusedControl(ctrl)
            If Not FocusedControl Is Nothing Then Return FocusedControl
        Next

        ' This is reached only when neither this control nor any child branch has focus, so the
        ' value is Nothing.
        Return FocusedControl
    End Function

    ''' <summary>
    ''' Sends the enum name as a message to the HUD plugin, which is expected to copy that page's
    ''' pending data into the business object. Nothing happens if the plugin is absent.
    ''' </summary>
    Private Sub PushDataToBO(ByVal PushCtrl As Constants.PushDataControls)
        Dim hudPlugin As Plugin = ElbeZa.Registrar.Instance.GetPlugin("ElbeZa.HUD.HUD") 'HUD Plugin
        If Not hudPlugin Is Nothing Then
            'Sends message to plugins that data has been modified
            hudPlugin.SendMessage(PushCtrl.ToString, Nothing)
        End If
    End Sub

    ''' <summary>
    ''' Asks the HUD plugin whether a page has unsaved edits, by sending an Item whose Tag the
    ''' plugin sets. A missing plugin, a non-Boolean Tag or any exception counts as not dirty.
    ''' </summary>
    Private ReadOnly Property IsControlDirty(ByVal ChcekCtrl As Constants.DirtyControls) As Boolean
        Get
            Dim dirty As Boolean = False
            Try
                Dim hudPlugin As Plugin = ElbeZa.Registrar.Instance.GetPlugin("ElbeZa.HUD.HUD") 'HUD Plugin
                If Not hudPlugin Is Nothing Then
                    ' The Item's key and text are both the enum name. Only its Tag carries the
                    ' answer back.
                    Dim itm As New Item(ChcekCtrl.ToString, ChcekCtrl.ToString)
                    'Sends message to plugins to see if they are dirty
                    hudPlugin.SendMessage(ChcekCtrl.ToString, itm)
                    ' The answer is accepted only when the Tag holds a Boolean. Otherwise the page
                    ' counts as not dirty.
                    If Not itm.Tag Is Nothing AndAlso TypeOf itm.Tag Is Boolean Then
                        dirty = CBool(itm.Tag)
                    End If
                End If
            Catch ex As Exception

            End Try
            Return dirty
        End Get
    End Property

    ''' <summary>
    ''' Commits the focused edit and pushes page 2 data into the business object, then asks Yes, No
    ''' or Cancel when anything is dirty. The caller must stop when Cancel comes back True. It stays
    ''' as passed in when nothing is dirty or the user says No.
    ''' </summary>
    Private Sub AskForSaveChanges(ByRef Cancel As Boolean)
        Dim msg As String = "Do you want to save changes?"
        Dim filename As String

        ' The edit is committed first, so a value still being typed makes the case count as dirty.
        ExecuteLostFocus()

        'IsControlDirty function sends message to HUD plugin and HUD plugin sets Tag to true or false based on dirty status of various tabs and ledger pages.
        If IsControlDirty(Constants.DirtyControls.DirtyPage2) Then
            'push data to BO. This way later we set IsDirty flag for case manager
            PushDataToBO(Constants.PushDataControls.Page2)
        End If

        ' Page 2 was pushed above, so its changes show up in the case manager's IsDirty. Page 1 is
        ' checked separately through the HUD plugin. Cancel is the default button.
        If moDataProvider_.CaseManager.IsDirty Or IsControlDirty(Constants.DirtyControls.DirtyPage1) Then
            Select Case MessageBox.Show(msg, mnuSave, MessageBoxButtons.YesNoCancel, MessageBoxIcon.Question, _
                                                        MessageBoxDefaultButton.Button3)
                Case DialogResult.No
                Case DialogResult.Cancel
                    ' Cancel returns at once and reports it, so the caller keeps the current case.
                    Cancel = True
                    Exit Sub
                Case DialogResult.Yes
                    Try
                        filename = moDataProvider_.CaseManager.LoadedFileName
                        OnFileSave(False, False, filename.Trim)
                        ' If the case is still dirty after Yes, for example because the name
                        ' dialog was cancelled, Cancel is set. This keeps the caller from
                        ' discarding the changes.
                        If moDataProvider_.CaseManager.IsDirty Then Cancel = True
                    Catch ex As Exception
                        Cancel = True
                        MessageBox.Show(ex.Message, "Error", MessageBoxButtons.OK, MessageBoxIcon.Error)
                    End Try
            End Select
        End If
    End Sub

    ''' <summary>
    ''' Saves the current case under a new template name. It uses the same dirty checks and demo
    ''' limit as a normal save, but without 1099-S or other validation.
    ''' </summary>
    Private Sub OnSaveTemplate()
        Dim templateName As String = ""

        If IsControlDirty(Constants.DirtyControls.DirtyPage2) Then
            'push data to BO. This way later we set IsDirty flag for case manager
            PushDataToBO(Constants.PushDataControls.Page2)
        End If

        ' Unsaved page 1 changes block the save with an exception. Page 2 changes are pushed above
        ' instead.
        If IsControlDirty(Constants.DirtyControls.DirtyPage1) Then
            Throw New Exception("Real Estate Docs has unsaved changes. Please close Real Estate Docs first.")
        End If

        Dim newTemplate As String = GetNewTemplateName()

        If newTemplate.Trim.Length > 0 Then
            ' This may throw in demo mode. The throw happens before the flag is cleared, so the
            ' check still applies to the next attempt.
            UpdateAllowedSaveCount()
            CheckFSCCntOnSave_ = False
            ExecuteLostFocus()
            moDataProvider_.CaseManager.SaveFile(newTemplate, False, False)
            SetApplicationText(moDataProvider_.CaseManager.LoadedFileType)
        End If

    End Sub

    ''' <summary>
    ''' Saves the case under the given name, or under a name picked in a dialog when none is given.
    ''' It then updates the title, the recent list for newly named files, and the shared case log. A
    ''' blank name from the dialog saves nothing.
    ''' </summary>
    Private Sub OnFileSave(ByVal Validate1099sBeforeSave As Boolean, ByVal ValidateRelTrackBeforeSave As Boolean, Optional ByVal FileName As String = "")
        Dim FileNameModified As Boolean = False

        If IsControlDirty(Constants.DirtyControls.DirtyPage2) Then
            'push data to BO. This way later we set IsDirty flag for case manager
            PushDataToBO(Constants.PushDataControls.Page2)
        End If

        If IsControlDirty(Constants.DirtyControls.DirtyPage1) Then
            Throw New Exception("Real Estate Docs has unsaved changes. Please close Real Estate Docs first.")
        End If

        ' Only an empty argument opens the dialog. FileNameModified records that the name came
        ' from the user, so the recent list is updated only in that case.
        If FileName.Length = 0 Then
            FileName = GetNewFileName(moDataProvider_.CaseManager.LoadedFileName.Trim)
            FileNameModified = True
        End If

        ' A cancelled dialog gives a blank name. Nothing is saved, and the case stays dirty for
        ' AskForSaveChanges to detect.
        If FileName.Trim.Length > 0 Then
            UpdateAllowedSaveCount()
            CheckFSCCntOnSave_ = False ' Dont check when the file is opened or new is created. only on user save

            ExecuteLostFocus()
            ' The pending edit is committed again just before saving, after the dialogs, so the
            ' latest typed value is written.
            moDataProvider_.CaseManager.SaveFile(FileName, Validate1099sBeforeSave, ValidateRelTrackBeforeSave)
            SetApplicationText(moDataProvider_.CaseManager.LoadedFileType)

            ' A save under the already loaded name does not reorder the recent list.
            If FileNameModified Then
                UpdateRecentFileList(FileName)
            End If

            'Convert host name to ~IP/host
            Try
                Dim UniversalName As String = ""
                UniversalName = FileName
                ' Paths that already start with "\\" are used as they are. Other paths are turned
                ' into a network form so every machine logs the same case under the same name.
                If Not FileName.StartsWith("\\") Then
                    UniversalName = GetUniversalName(FileName)
                End If
                UpdateCaseLog(UniversalName.Trim, FileNameModified)
            Catch
            End Try

        End If
    End Sub

    ''' <summary>
    ''' Turns a drive-letter path into a network path. For example, "X:\cases\a.hud" on a mapped
    ''' drive becomes the mapped share followed by "\cases\a.hud", and local "C:\a.hud" becomes
    ''' "\\machinename\c$\a.hud" with the lower-cased machine name. Other paths come back unchanged.
    ''' </summary>
    Private Function GetUniversalName(ByVal FileName As String) As String
        Dim UniversalFileName As String = ""

        ' A colon after position 1 means the path does not begin with a single drive letter, so it
        ' is returned unchanged, as are empty paths.
        If (FileName = String.Empty) Or (FileName.IndexOf(":") > 1) Then Return FileName
        If FileName.StartsWith("\\") Then Return FileName

        ' With no colon, IndexOf gives -1, so Drive becomes "" and the path is returned unchanged
        ' at the end.
        Dim Drive As String = FileName.Substring(0, FileName.IndexOf(":") + 1) 'Drive has : 
        If Drive <> "" Then
            Dim dInfo As New System.IO.DriveInfo(Drive)
            ' Mapped network drives are resolved through Windows. Any other drive type becomes the
            ' machine's administrative share name.
            If dInfo.DriveType = IO.DriveType.Network Then
                Dim sbRemoteName As New Text.StringBuilder(1024)
                ' The API returns 0 on success. On failure the path falls through and is returned
                ' unchanged.
                Dim Err As Integer = WNetGetConnection(Drive, sbRemoteName, sbRemoteName.Capacity)
                If Err = 0 Then
                    Dim MapFile As String = sbRemoteName.ToString
                    MapFile = MapFile
                    Return FileName.Replace(Drive, MapFile)
                End If
            Else
                ' For "C:\a.hud", the drive letter "c", then "$", then the text after the colon
                ' gives "c$\a.hud". That is then prefixed with "\\" and the lower-cased machine
                ' name.
                Dim LocalHost As String = "\\" & Environment.MachineName.ToLower
                Dim LocalFile As String = FileName
                LocalFile = FileName.Substring(0, FileName.IndexOf(":")).ToLower & "$" & FileName.Substring(FileName.IndexOf(":") + 1, (FileName.Length - Drive.Length))
                LocalHost = LocalHost & "\" & LocalFile
                Return LocalHost
            End If
        End If
        ' This is reached when the drive is empty or the network lookup failed.
        Return FileName
    End Function 'GetUniversalName

    ''' <summary>
    ''' Throws "Can not save more files in Demo mode." only when the save-limit check is armed, the
    ''' core module is not installed, and the settings report no saves left. The licence status is
    ''' queried on every call, because And does not short-circuit.
    ''' </summary>
    Private Sub UpdateAllowedSaveCount()
        Dim settings As DefaultSettings = moDataProvider_.CaseManager.DefaultSettingsBO

        If easyHUDKey_ Is Nothing Then easyHUDKey_ = New HUDKey.clsMain()

        ' And and AndAlso share precedence and group left to right, so the settings check runs
        ' only when the first two conditions are both True.
        If CheckFSCCntOnSave_ And Not (easyHUDKey_.GetModuleStatus(HUDKey.clsMain.enumHudModule.HUDCoreModule, "", "", False) = HUDKey.clsMain.HUDModStatus.HUDIsInstalled) AndAlso Not settings.IsAllowedToSaveFile Then
            Throw New Exception("Can not save more files in Demo mode.")
        End If
    End Sub

    ''' <summary>
    ''' Shows an open dialog filtered to the right extension: hud or hudt for Purchase, ref or reft
    ''' for Refinance, the t forms being templates. It starts in the default case folder and returns
    ''' "" when cancelled.
    ''' </summary>
    Private Function GetFileName(ByVal FileType As Constants.FileType, ByVal Template As Boolean) As String
        Dim FileName As String = ""
        Dim ofn As New OpenFileDialog()

        With ofn
            If FileType = Constants.FileType.Purchase Then
                If Template Then
                    .DefaultExt = "hudt"
                    .Filter = "Purchase Template (*.hudt)|*.hudt"
                Else
                    .DefaultExt = "hud"
                    .Filter = "Purchase files (*.hud)|*.hud"
                End If
            Else
                If Template Then
                    .DefaultExt = "reft"
                    .Filter = "Refinance Template (*.reft)|*.reft"
                Else
                    .DefaultExt = "ref"
                    .Filter = "Refinance files (*.ref)|*.ref"
                End If
            End If
            .RestoreDirectory = True
            .CheckPathExists = True
            .InitialDirectory = moDataProvider_.CaseManager.DefaultSettingsBO.DefaultHudFilesFolder
            ' Only OK returns a name. Any other result returns the empty string, which callers
            ' treat as cancelled.
            If .ShowDialog() = DialogResult.OK Then
                FileName = .FileName
            End If
        End With

        Return FileName
    End Function

    ''' <summary>
    ''' Shows a save dialog using the extension, filter and folder the case manager and settings
    ''' give for templates. It asks before overwriting and returns "" when cancelled.
    ''' </summary>
    Private Function GetNewTemplateName() As String
        Dim FileName As String = ""
        Dim sfn As New SaveFileDialog()
        With sfn
            .DefaultExt = moDataProvider_.CaseManager.GetTemplateExt()
            .RestoreDirectory = True
            .OverwritePrompt = True
            .CheckPathExists = True
            .InitialDirectory = moDataProvider_.CaseManager.DefaultSettingsBO.DefaultTemplateLocation
            .Filter = moDataProvider_.CaseManager.GetTemplateFilter
            If .ShowDialog() = DialogResult.OK Then
                FileName = .FileName
            End If
        End With

        Return FileName
    End Function
    ''' <summary>
    ''' Shows a save dialog prefilled with the current name in the default case folder, and returns
    ''' the chosen path. It returns "" when cancelled.
    ''' </summary>
    Private Function GetNewFileName(ByVal ExistingFileName As String) As String
        Dim FileName As String = ""
        Dim sfn As New SaveFileDialog()
        Dim FileExt As String = moDataProvider_.CaseManager.SaveAsFileExt
        With sfn
            .DefaultExt = FileExt
            .RestoreDirectory = True
            .OverwritePrompt = True
            .CheckPathExists = True
            .InitialDirectory = moDataProvider_.CaseManager.DefaultSettingsBO.DefaultHudFilesFolder
            .Filter = moDataProvider_.CaseManager.SaveAsFileFilter()
            ' Prefilling with the loaded name makes Save As start from the current file.
            .FileName = ExistingFileName
            If .ShowDialog() = DialogResult.OK Then
                FileName = .FileName
                'Double check that selected file name extension is HUD or REF

                If Not FileName.EndsWith("." + FileExt, StringComparison.CurrentCultureIgnoreCase) Then
                    ' A name without the expected extension, compared ignoring case, gets it
                    ' appended. With extension "ref", "smith" becomes "smith.ref" and "smith.txt"
                    ' becomes "smith.txt.ref".
                    FileName += "." + FileExt
                End If
            End If


        End With
        Return FileName
    End Function

    ''' <summary>
    ''' Only the explorer plugin is refreshed. A missing plugin is skipped.
    ''' </summary>
    Private Sub RefreshCurrentPlugin()
        Dim p As Plugin = ElbeZa.Registrar.Instance.GetPlugin("ElbeZa.HUD.Explorer")
        If Not p Is Nothing Then
            p.RefreshPlugin(True)
        End If

    End Sub

    ''' <summary>
    ''' The item key is the full path. Passing it makes OnOpenCaseFile open the file directly, so
    ''' the Purchase argument does not decide the type shown.
    ''' </summary>
    Private Sub FileListTool__ToolClick(ByVal sender As Object, ByVal e As Infragistics.Win.UltraWinToolbars.ToolClickEventArgs) Handles FileListTool_.ToolClick
        OnOpenCaseFile(Constants.FileType.Purchase, e.ListToolItem.Key)
    End Sub

    ''' <summary>
    ''' Raised by the key library when an update is found. On Yes, the path is stored, launched, and
    ''' the application is stopped.
    ''' </summary>
    Private Sub easyHUDKey__OnUpdatePathFound(ByVal Message As String, ByVal Path As String) Handles easyHUDKey_.OnUpdatePathFound
        Dim Answer As DialogResult = DialogResult.No
        Answer = MessageBox.Show(Message, "Brightline Systems Update", MessageBoxButtons.YesNo)
        If Answer = DialogResult.Yes Then
            Me.UpdatePath_ = Path
            Process.Start(Path)
            ' This is set before stopping so StopPlugin skips the save question while the
            ' installer is running.
            Me.InternalCall_ = True
            ElbeZa.Registrar.Instance.Stop()
        End If
    End Sub


    'Set True to use next time.
    'This function is used when user upgrades to newer version by downloading present on website mainly for those users not on subscription.
    Private Sub SetHardUpdateKey(ByVal Path As String) Handles easyHUDKey_.OnHardUpdateKey
        ' A blank path leaves the flag unchanged. A non-blank one marks the update for
        ' installation at the next StartPlugin.
        If Path.Trim.Length > 0 Then
            ProductRegUpdateValue = True
        End If
    End Sub

    ''' <summary>
    ''' Persists the pending hard-update flag in the current user's preference key as the string
    ''' "True" or "False". Reading returns False when the key or value is missing or any error
    ''' occurs, and write errors are ignored.
    ''' </summary>
    Private Shared Property ProductRegUpdateValue() As Boolean
        Get
            Dim UpdateValue As Boolean = False
            Dim Key As RegistryKey = Nothing
            Try
                Dim val As Object = Nothing
                Key = Common.GetRegKey("Software\BrightlineSystems\HUD\Preference", False)
                ' The value is stored as text, so CBool parses it back. A value that cannot be
                ' parsed falls into the Catch and reads as False.
                val = Key.GetValue("ProductUpdate")
                If Not val Is Nothing Then
                    UpdateValue = CBool(val.ToString)
                End If
            Catch ex As Exception

            End Try
            Return UpdateValue
        End Get
        Set(ByVal Value As Boolean)
            Dim Key As RegistryKey = Nothing

            Try
                Key = Common.GetRegKey("Software\BrightlineSystems\HUD\Preference", True)
                ' The Boolean is written with ToString, giving "True" or "False", which the getter
                ' can read back.
                Key.SetValue("ProductUpdate", Value.ToString, RegistryValueKind.String)
            Catch ex As Exception

            End Try
        End Set

    End Property


    ''' <summary>
    ''' This is the ANSI Windows call that maps a local drive name such as "X:" to its remote share
    ''' name. It fills the StringBuilder and returns 0 on success, and GetUniversalName uses it for
    ''' mapped drives.
    ''' </summary>
    Public Declare Ansi Function WNetGetConnection Lib "mpr.dll" Alias "WNetGetConnectionA" (ByVal localName As String, ByVal remoteName As System.Text.StringBuilder, ByRef length As Integer) As Integer

End Class
