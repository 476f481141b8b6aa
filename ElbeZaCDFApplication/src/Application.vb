' Acts as the top-level application plugin. On start it checks for a pending product update,
' starts the menu, information, explorer and status bar plugins, and registers File, Tools and
' Help menu items; it then checks licensing and the database version before the user can work.
' Menu clicks and the ImportExport message go to handlers that create, open and save case files
' through the data provider's CaseManager, offering to save unsaved changes before a case is
' replaced. A recent-files menu list is kept in step with the default settings, which persist it.
' Licence state sets the status bar text, the demo-mode save limit and renewal prompts, and update
' events can launch an installer and stop the application.
Imports Infragistics.Win.UltraWinToolbars
Imports Infragistics.Win
Imports ElbeZa.CDF.Data
Imports ElbeZa.CDF.BO
Imports ElbeZa.CDF.GUI
Imports ElbeZa.CDF.Enum
Imports Microsoft.Win32
Imports System.IO


Partial Public Class Application
    Inherits Plugin

    ''' <summary>
    ''' The database must report exactly this version. StartPlugin treats a higher or a lower value
    ''' as fatal and fails the start.
    ''' </summary>
    Private Const AppReqDBVersion As Integer = 310

    ''' <summary>
    ''' Menu keys passed to AddSubMenu and matched in OnMenuItemClicked. mnuSave also serves as the
    ''' caption of the save-changes prompt.
    ''' </summary>
    Private Const mnuNewCase As String = "NewCase"
    Private Const mnuOpen As String = "Open"
    Private Const mnuSave As String = "Save"
    Private Const mnuSaveAs As String = "SaveAs"
    Private Const mnuExit As String = "Exit"
    Private Const mnuActivate As String = "Activate"
    Private Const mnuAbout As String = "About"
    Private Const mnuDownloadUpdate As String = "Download Update"
    Private Const mnuHowDoI As String = "How Do I"
    Private Const mnuPDFManual As String = "PDF Manual"

    ''' <summary>
    ''' These keys double as display text. Calculator is used as both the key and the caption of its
    ''' menu item.
    ''' </summary>
    Private Const FirmSettings As String = "Default Settings"
    Private Const Calculator As String = "Calculator"

    ''' <summary>
    ''' When True, StopPlugin skips the save-changes prompt. The update handler sets it just before
    ''' stopping the application.
    ''' </summary>
    Friend InternalCall_ As Boolean = False

    Private WithEvents menu_ As IMenuProvider
    Private sBar_ As IStatusBar

    ''' <summary>
    ''' Licence key object, created lazily by whichever method needs it first. Its update events are
    ''' handled at the end of the class.
    ''' </summary>
    Private WithEvents easyDFKey_ As EasyDF.clsMain = Nothing
    Private WithEvents DFLicKey As New EasyDF.clsMain
    ''' <summary>
    ''' Becomes non-empty only when the user accepts an update. StartPlugin returns -2 in that case.
    ''' </summary>
    Private UpdatePath_ As String = ""

    Private WithEvents moDataProvider_ As IDataProvider

    Private WithEvents FileListTool_ As ListTool

    Public Overrides Function InitPlugin(ByVal data As Object) As Integer
        ' Messages posted to this plugin are routed to OnMessageCall. Only "ImportExport" is acted
        ' on there.
        AddHandler Me.OnMessage, AddressOf OnMessageCall
    End Function

    Private started_ As Boolean = False
    ''' <summary>
    ''' True means the next save must pass the demo-mode save check in UpdateAllowedSaveCount. It is
    ''' set on start, on a new case, on opening a different file and on Save As, and cleared once a
    ''' save passes the check.
    ''' </summary>
    Private CheckFSCCntOnSave_ As Boolean

    Public Overrides Function StartPlugin(ByVal data As Object) As Integer
        Dim status As Integer = 0
        Try
            ' A second call does nothing while the plugin is running. StopPlugin clears the flag
            ' again.
            If started_ Then Exit Function
            started_ = True
            CheckFSCCntOnSave_ = True

            Try
                ' A flag persisted on an earlier run marks a pending update. It is cleared before
                ' installing so the install is not retried on every start. Failures in this block
                ' are swallowed so startup continues.
                If ProductRegUpdateValue = True Then
                    ProductRegUpdateValue = False
                    InstallUpdate()
                    ' UpdatePath_ is filled by easyDFKey__OnUpdatePathFound when the user accepts
                    ' the update. That handler has already launched the installer and stopped the
                    ' application.
                    If UpdatePath_.Trim.Length > 0 Then
                        Return -2
                    End If
                Else
                    SetProductHardUpdateIfExists()
                End If
            Catch ex As Exception

            End Try

            Shell.Instance.Host.Visible = True
            Registrar.Instance.Shell.Host.BackColor = SystemColors.Control

            Dim objPlugin As Plugin = Nothing

            ' Sibling plugins start in this order. CloseAll stops them in the same order.
            objPlugin = Registrar.Instance.GetPlugin("ElbeZa.CDF.MainMenu")
            If objPlugin IsNot Nothing Then
                objPlugin.StartPlugin(Nothing)
            End If

            objPlugin = Registrar.Instance.GetPlugin("ElbeZa.CDF.Information")
            If objPlugin IsNot Nothing Then
                objPlugin.StartPlugin(Nothing)
            End If

            objPlugin = Registrar.Instance.GetPlugin("ElbeZa.CDF.Explorer")
            If objPlugin IsNot Nothing Then
                objPlugin.StartPlugin(Nothing)
            End If

            objPlugin = Registrar.Instance.GetPlugin("ElbeZa.CDF.StatusBar")
            If objPlugin IsNot Nothing Then
                objPlugin.StartPlugin(Nothing)
            End If

            ' The main menu plugin is also the menu provider. Items are added only if it is
            ' registered.
            menu_ = Registrar.Instance.GetPlugin("ElbeZa.CDF.MainMenu")
            If menu_ IsNot Nothing Then
                menu_.AddSubMenu("File", mnuNewCase, "&New", "imgNew", False, Shortcut.CtrlN)
                menu_.AddSubMenu("File", mnuOpen, "&Open...", "imgOpen", False, Shortcut.CtrlO)
                menu_.AddSubMenu("File", mnuSave, "&Save", "imgSave", False, Shortcut.CtrlS, False, True)
                menu_.AddSubMenu("File", mnuSaveAs, "Save &As...", "imgDefault", False, Shortcut.None)

                ' Runs between Save As and Exit. It captures the recent-file list tool that
                ' LoadRecentFiles fills later, so it must run first.
                AddRecentFilesMenu()

                menu_.AddSubMenu("File", mnuExit, "E&xit", "imgDefault", False, Shortcut.None, False, True)

                menu_.AddSubMenu("Tools", FirmSettings, "&Default Settings", "imgDefaultSettings", False, Shortcut.None)
                menu_.AddSubMenu("Tools", Calculator, Calculator, "imgCalc", False, Shortcut.None, False, True)

                menu_.AddSubMenu("Help", mnuHowDoI, "&How Do I", "imgHelp", False, Shortcut.F1)
                menu_.AddSubMenu("Help", mnuPDFManual, "PDF &Manual", "imgPDFManual", False, Shortcut.CtrlM)
                menu_.AddSubMenu("Help", mnuActivate, "&Activate", "imgActivate", False, Shortcut.None, False, True)
                menu_.AddSubMenu("Help", mnuDownloadUpdate, "Download &Update", "imgDownload", False, Shortcut.None)
                menu_.AddSubMenu("Help", mnuAbout, "A&bout", "imgDefault", False, Shortcut.None, False, True)

                AddHandler menu_.OnMenuItemClicked, AddressOf OnMenuItemClicked
            End If

            sBar_ = Registrar.Instance.GetPlugin("ElbeZa.CDF.StatusBar")

            ' The data manager is set up before the data provider is fetched. Everything below
            ' (licence status, title, recent files, version check) reads through moDataProvider_.
            DataManager.Instance()
            moDataProvider_ = Registrar.Instance().GetPlugin("ElbeZa.CDF.Data.DataProvider")

            ' Passing True lets this startup check offer a pending renewal code.
            GetRegistrationInfo(True)
            SetApplicationText()
            LoadRecentFiles()

            Dim DBVersion As Integer = moDataProvider_.GetDbVersion
            ' Any version other than AppReqDBVersion throws. The outer Catch shows the message and
            ' returns -2. For example, 309 or 311 both stop the start.
            If DBVersion > AppReqDBVersion Then
                Throw New Exception("Database version is higher than Application required DB version." + vbCrLf + "Divorce Financials will shut down.")
            ElseIf DBVersion < AppReqDBVersion Then
                Throw New Exception("Database version is lower than Application required DB version." + vbCrLf + "Divorce Financials will shut down.")
            End If

            ' An empty preparer in the default settings means the firm settings were never filled
            ' in. The settings dialog opens with SaveOnly set to True.
            If moDataProvider_.CaseManager.DefaultSettingsBO.Preparer.Trim.Length = 0 Then
                ShowFirmSettings(True)
            End If

            objPlugin = Registrar.Instance.GetPlugin("ElbeZa.CDF.AlimonyVsCS")
            If objPlugin IsNot Nothing Then
                objPlugin.RefreshPlugin(Nothing)
            End If

        Catch ex As Exception
            ' Every failure during startup, including the version mismatch, is reported to the
            ' caller as -2.
            status = -2
            MessageBox.Show(ex.Message, "Error", MessageBoxButtons.OK, MessageBoxIcon.Error)
        Finally

        End Try

        Return status

    End Function

    ''' <summary>
    ''' Refreshes only the status bar reference.
    ''' </summary>
    Public Overrides Function associate() As Integer
        sBar_ = Registrar.Instance.GetPlugin("ElbeZa.CDF.StatusBar")
    End Function

    Public Overrides Function StopPlugin(ByVal data As Object) As Integer

        ' Returns -1 when the plugin was never started, without touching the host.
        If Not started_ Then
            Return -1
        End If

        Try
            ' An internal stop, as after accepting an update, skips the save prompt. Otherwise a
            ' Cancel answer aborts the stop and returns -1.
            If Not InternalCall_ Then
                Dim Cancel As Boolean = False
                AskForSaveChanges(Cancel)

                If Cancel Then
                    Return -1
                End If
            End If
        Catch ex As Exception
            ' An error while asking to save is shown, and shutdown still proceeds.
            MessageBox.Show(ex.Message, "Error", MessageBoxButtons.OK, MessageBoxIcon.Error)
        End Try


        CloseAll()
        started_ = False

        Return 0

    End Function

    ''' <summary>
    ''' Hides the host and detaches the menu handler before stopping the plugins, so no menu click
    ''' is handled mid-shutdown.
    ''' </summary>
    Private Sub CloseAll()
        Shell.Instance.Host.Visible = False

        If menu_ IsNot Nothing Then
            RemoveHandler menu_.OnMenuItemClicked, AddressOf OnMenuItemClicked
        End If

        Registrar.Instance.Shell.Host.BackColor = SystemColors.Control

        Dim objPlugin As Plugin = Nothing

        objPlugin = Registrar.Instance.GetPlugin("ElbeZa.CDF.MainMenu")
        If objPlugin IsNot Nothing Then
            objPlugin.StopPlugin(Nothing)
        End If

        objPlugin = Registrar.Instance.GetPlugin("ElbeZa.CDF.Information")
        If objPlugin IsNot Nothing Then
            objPlugin.StopPlugin(Nothing)
        End If

        objPlugin = Registrar.Instance.GetPlugin("ElbeZa.CDF.Explorer")
        If objPlugin IsNot Nothing Then
            objPlugin.StopPlugin(Nothing)
        End If

        objPlugin = Registrar.Instance.GetPlugin("ElbeZa.CDF.StatusBar")
        If objPlugin IsNot Nothing Then
            objPlugin.StopPlugin(Nothing)
        End If

        If menu_ IsNot Nothing Then
            CType(menu_, Plugin).StopPlugin(Nothing)
        End If

    End Sub

    Private Sub AddRecentFilesMenu()
        FileListTool_ = menu_.RecentFileList
    End Sub

    Private Sub LoadRecentFiles()
        ' Each saved path becomes both the key and the text of a list item. A Nothing array leaves
        ' the list empty.
        Dim DefSettingsBO As DefaultSettings = moDataProvider_.CaseManager.DefaultSettingsBO
        Dim arraFiles() As String = DefSettingsBO.GetRecentFileList

        If arraFiles IsNot Nothing Then
            Dim iCount As Integer
            For iCount = 0 To arraFiles.GetUpperBound(0)
                FileListTool_.ListToolItems.Add(arraFiles(iCount), arraFiles(iCount))
            Next
        End If
    End Sub

    Private Sub UpdateRecentFileList(ByVal CurrentFileName As String)
        ' The list is capped at four entries. Below four, a file not yet listed is only inserted at
        ' the top. Otherwise one entry is removed first: the existing entry for this file if there is
        ' one, otherwise the last (oldest) one. For example, [A,B,C,D] opening E gives [E,A,B,C],
        ' and opening C gives [C,A,B,D].
        If FileListTool_.ListToolItems.Count < CDFEnum.MaxRecentFileAllowed AndAlso FileListTool_.ListToolItems.IndexOf(CurrentFileName) = -1 Then
            FileListTool_.ListToolItems.Insert(0, CurrentFileName, CurrentFileName)
        Else
            Dim toolItemDelete As ListToolItem = Nothing
            If FileListTool_.ListToolItems.IndexOf(CurrentFileName) = -1 Then
                toolItemDelete = FileListTool_.ListToolItems((FileListTool_.ListToolItems.Count - 1))
            Else
                toolItemDelete = FileListTool_.ListToolItems(FileListTool_.ListToolItems.IndexOf(CurrentFileName))
            End If

            FileListTool_.ListToolItems.Remove(toolItemDelete)
            FileListTool_.ListToolItems.Insert(0, CurrentFileName, CurrentFileName)
        End If
        SaveRecentFileList()
    End Sub

    ''' <summary>
    ''' Rebuilds a path array from the item keys in menu order, newest first, and hands it to the
    ''' default settings to persist. With no items the array stays Nothing.
    ''' </summary>
    Private Sub SaveRecentFileList()
        Dim arrayFiles As String() = Nothing
        Dim iCount As Integer
        For iCount = 0 To FileListTool_.ListToolItems.Count - 1
            ReDim Preserve arrayFiles(iCount)
            arrayFiles(iCount) = FileListTool_.ListToolItems(iCount).Key
        Next
        Dim DefSettingsBO As DefaultSettings = moDataProvider_.CaseManager.DefaultSettingsBO
        DefSettingsBO.SaveRecentFileList(arrayFiles)
    End Sub

    ''' <summary>
    ''' For an ImportExport message, any unsaved case is saved first. The export flag chosen by the
    ''' message tag is then set and the case is saved again. Tags other than Income, AL and CL only
    ''' trigger the first save.
    ''' </summary>
    Public Sub OnMessageCall(ByVal sender As Object, ByVal messageId As String, ByVal messageArgs As Item)
        If messageId = "ImportExport" Then
            ExecuteLostFocus()

            If moDataProvider_.CaseManager.IsDirty Then
                ' With an untitled case the loaded name is empty, so OnFileSave shows the Save As
                ' dialog.
                OnFileSave(moDataProvider_.CaseManager.LoadedFileName.Trim)
            End If

            If messageArgs IsNot Nothing Then
                Select Case CType(messageArgs.Tag, CDFEnum.ImportExport)
                    Case CDFEnum.ImportExport.Income
                        moDataProvider_.CaseManager.IncomeExportToCIS = True
                        OnFileSave(moDataProvider_.CaseManager.LoadedFileName.Trim)
                    Case CDFEnum.ImportExport.AL
                        moDataProvider_.CaseManager.ALExportToCIS = True
                        OnFileSave(moDataProvider_.CaseManager.LoadedFileName.Trim)
                    Case CDFEnum.ImportExport.CL
                        moDataProvider_.CaseManager.ExpenseExportToCIS = True
                        OnFileSave(moDataProvider_.CaseManager.LoadedFileName.Trim)
                End Select
            End If
        End If
    End Sub

    Private Sub OnMenuItemClicked(ByVal sender As Object, ByVal key As String)

        Select Case key
            Case mnuNewCase
                OnNewCase()
            Case mnuOpen
                OnOpenCaseFile()
            Case mnuSave
                Try
                    Cursor.Current = Cursors.WaitCursor
                    ' Saving to the loaded name skips the file dialog unless the case is untitled.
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
                    ' Save As targets a possibly new file, so the demo save check applies again.
                    CheckFSCCntOnSave_ = True
                    OnFileSave()
                Catch ex As Exception
                    Cursor.Current = Cursors.Default
                    MessageBox.Show(ex.Message, "Error", MessageBoxButtons.OK, MessageBoxIcon.Error)
                Finally
                    Cursor.Current = Cursors.Default
                End Try
            Case mnuExit
                ' Stops the whole registrar. StopPlugin then asks to save, because InternalCall_
                ' is still False.
                Registrar.Instance.Stop()
            Case mnuActivate
                Try
                    Cursor.Current = Cursors.WaitCursor
                    OnActivate()
                Catch ex As Exception
                    Cursor.Current = Cursors.Default
                    MessageBox.Show(ex.Message, "Error", MessageBoxButtons.OK, MessageBoxIcon.Error)
                Finally
                    Cursor.Current = Cursors.Default
                End Try
            Case mnuDownloadUpdate
                OnDownloadUpdate()
            Case mnuHowDoI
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
            Case FirmSettings
                ShowFirmSettings(False)
            Case Calculator
                Try
                    System.Diagnostics.Process.Start("calc.exe")
                Catch ex As Exception
                    MessageBox.Show(ex.Message, "Error", MessageBoxButtons.OK, MessageBoxIcon.Error)
                End Try
            Case mnuAbout
                Try
                    Dim Dlg As New About()
                    With Dlg
                        ' The dialog gets this plugin as its parent before it is shown modally,
                        ' and it is disposed once closed.
                        .Parent_ = Me
                        .ShowDialog()
                        .Dispose()
                    End With
                Catch ex As Exception
                    MessageBox.Show(ex.Message, "Error", MessageBoxButtons.OK, MessageBoxIcon.Error)
                End Try
        End Select
    End Sub

    Private Sub OnPDFManual()
        Dim strFilePath As String

        ' The manual is looked up next to the executable and opened with the program associated
        ' with .pdf files.
        strFilePath = System.Windows.Forms.Application.StartupPath + "\Divorce Financials Users Manual.pdf"
        If File.Exists(strFilePath) Then
            Process.Start(strFilePath)
        Else
            MessageBox.Show(strFilePath + " file not found.")
        End If
    End Sub

    ''' <summary>
    ''' With a renewal code the code is imported silently. Otherwise the activation dialog is shown.
    ''' </summary>
    Private Sub OnActivate(Optional ByVal RenewalCode As String = "")
        Dim ActivationCode As EasyDF.CodeSetup = Nothing

        Dim Message As String = ""
        Dim ErrorMessage As String = ""

        Dim IsAppActivated As Boolean = False

        ActivationCode = New EasyDF.CodeSetup

        If RenewalCode.Trim.Length > 0 Then
            ActivationCode.ImportSetupCode(RenewalCode.Trim)
        Else
            ActivationCode.ShowDialog()
        End If

        ' Licence checks run again only when the activation step reports a change.
        If ActivationCode.NeedRefresh Then
            If easyDFKey_ Is Nothing Then
                easyDFKey_ = New EasyDF.clsMain
            End If

            IsAppActivated = easyDFKey_.IsPracticeValid(EasyDF.clsMain.EDFModules.DFLiteCIS, Message, ErrorMessage)

            If IsAppActivated Then
                MessageBox.Show("Congratulations! Divorce Financials has been successfully activated.")

                Dim CaseCenterActivated As Boolean = False

                If easyDFKey_ Is Nothing Then
                    easyDFKey_ = New EasyDF.clsMain
                End If

                ' After a successful activation the sync module is checked separately. Without it,
                ' CIS sync is switched off in the default settings.
                CaseCenterActivated = easyDFKey_.IsPracticeValid(EasyDF.clsMain.EDFModules.DFSync, Message, ErrorMessage)

                If Not CaseCenterActivated Then
                    TurnOffSyncCIS()
                End If

            End If

            ' Passes False so this refresh does not offer the renewal code again.
            ' GetRegistrationInfo(True) can call OnActivate, which would otherwise prompt again.
            GetRegistrationInfo(False)
        End If
        ActivationCode.Dispose()
    End Sub

    Private Sub GetRegistrationInfo(ByVal CheckRenewalCode As Boolean)
        Dim Message As String = ""
        Dim ErrorMessage As String = ""

        Dim IsAppActivated As Boolean = False
        Dim IsRenewalAvailable As Boolean = False

        If easyDFKey_ Is Nothing Then
            easyDFKey_ = New EasyDF.clsMain
        End If

        ' Whether the main module is valid is pushed to the data provider. Message, as it stands
        ' after the check, is shown in the status bar when there is one.
        IsAppActivated = easyDFKey_.IsPracticeValid(EasyDF.clsMain.EDFModules.DFLiteCIS, Message, ErrorMessage, IsRenewalAvailable)

        moDataProvider_.IsAppActive = IsAppActivated
        If sBar_ IsNot Nothing Then
            sBar_.SetStatusBarText(Message)
        End If

        ' Offers a renewal code only on the startup check and only when one is reported available.
        ' No is the default answer.
        If CheckRenewalCode And IsRenewalAvailable Then
            Dim IsRenewalBfrExpired As Boolean = False
            Dim RenewalCode As String
            Dim RenewalCodeMsg As String
            RenewalCode = easyDFKey_.GetRenewalCode(IsRenewalBfrExpired)

            If RenewalCode.Trim.Length > 0 Then
                RenewalCodeMsg = "A subscription renewal license of Divorce Financials is available. Do you want to renew Divorce Financials on this machine?"
                If MessageBox.Show(RenewalCodeMsg, "Code Renewal", MessageBoxButtons.YesNo, MessageBoxIcon.Warning, MessageBoxDefaultButton.Button2) = DialogResult.Yes Then
                    OnActivate(RenewalCode.Trim)
                ElseIf ErrorMessage.Trim.Length > 0 Then
                    MessageBox.Show(ErrorMessage)
                End If
            ElseIf Not IsRenewalBfrExpired Then
                If ErrorMessage.Trim.Length > 0 Then
                    MessageBox.Show(ErrorMessage)
                End If
            End If
        Else
            ' No renewal to offer, so any licence error is shown as it stands.
            If ErrorMessage.Trim.Length > 0 Then
                MessageBox.Show(ErrorMessage)
            End If
        End If
    End Sub

    Private Sub OnDownloadUpdate()
        Try
            Dim Message As String = "To download update, Divorce Financials needs to be closed." + vbCrLf + "Do you want to continue?"

            ' The user must agree to close the application and settle unsaved changes; either
            ' refusal ends the download before anything is fetched.
            If MessageBox.Show(Message, "Update Download", MessageBoxButtons.YesNo, MessageBoxIcon.Question, MessageBoxDefaultButton.Button1) = Windows.Forms.DialogResult.No Then
                Exit Sub
            End If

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

    Private Function InstallUpdate() As Boolean
        Try
            Dim UpdatePath As String = ""
            If easyDFKey_ Is Nothing Then
                easyDFKey_ = New EasyDF.clsMain
            End If
            ' Asks the key object for the update path. The handlers for its update events, at the
            ' end of the class, decide whether to launch an installer.
            UpdatePath = easyDFKey_.GetProductUpdatePath
        Catch ex As Exception
            Throw
        End Try
        Return False
    End Function

    ''' <summary>
    ''' SaveOnly is passed to the settings form. Startup passes True when no preparer is set, and
    ''' the menu passes False.
    ''' </summary>
    Private Sub ShowFirmSettings(ByVal SaveOnly As Boolean)
        Try
            Dim obj As New ElbeZa.CDF.GUI.Forms.DefaultSetting(SaveOnly)
            obj.ShowDialog()
            ' The explorer is refreshed only when the form reports that its caller needs it.
            If obj.CallerNeedRefresh Then
                RefreshCurrentPlugin()
            End If
            obj.Dispose()
        Catch ex As Exception
            MessageBox.Show(ex.Message, "Error", MessageBoxButtons.OK, MessageBoxIcon.Error)
        End Try
    End Sub

    Private Sub SetApplicationText()
        ' The title is the product name followed by the file in parentheses. For example, a loaded
        ' file C:\c.cis gives " (C:\c.cis)", and an empty name gives " (Untitled)".
        Dim AppText As String = moDataProvider_.CaseManager.LoadedFileName.Trim()

        If AppText.Length = 0 Then
            AppText = " (Untitled)"
        Else
            AppText = " (" & AppText & ")"
        End If
        Registrar.Instance().Shell.SetApplicationText("Divorce Financials" & AppText)
    End Sub

    Private Sub OnNewCase()
        Try
            Cursor.Current = Cursors.WaitCursor

            Dim Cancel As Boolean = False
            AskForSaveChanges(Cancel)

            If Cancel Then
                Exit Sub
            End If

            ' A new case starts with the demo save check pending again.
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

    Private Sub OnOpenCaseFile(Optional ByVal FileName As String = "")
        Try
            Cursor.Current = Cursors.WaitCursor

            Dim Cancel As Boolean = False
            AskForSaveChanges(Cancel)

            If Cancel Then
                Exit Sub
            End If

            ' An empty name means the Open menu was used, so a dialog asks for the file. A given
            ' name comes from the recent list and must still exist.
            If FileName.Trim.Length = 0 Then
                FileName = GetFileName()
            Else
                Dim FileInfote As System.IO.FileInfo = New System.IO.FileInfo(FileName)
                ' A missing recent file is reported, dropped from the menu and the persisted list,
                ' and FileName is cleared so nothing is loaded.
                If Not FileInfote.Exists Then
                    Dim MnuMessage As String = FileName
                    FileName = ""
                    MessageBox.Show(MnuMessage + " does not exists.")

                    Dim mnuItem As Infragistics.Win.UltraWinToolbars.ListToolItem = Nothing
                    If FileListTool_.ListToolItems.IndexOf(MnuMessage) > -1 Then
                        mnuItem = FileListTool_.ListToolItems.Item(FileListTool_.ListToolItems.IndexOf(MnuMessage))
                    End If
                    FileListTool_.ListToolItems.Remove(mnuItem)
                    SaveRecentFileList()
                End If
            End If

            If FileName.Trim.Length > 0 Then
                ' The demo save check is reset only when a different file is opened. Reopening the
                ' loaded file keeps the current state.
                If Not (FileName.Trim = moDataProvider_.CaseManager.LoadedFileName) Then
                    CheckFSCCntOnSave_ = True
                End If
                Try
                    moDataProvider_.CaseManager.LoadFile(FileName)
                    'Import CIS Data
                    Try
                        ' Import failures are only warnings. The file stays loaded and is still
                        ' added to the recent list.
                        moDataProvider_.CaseManager.ImportData()
                    Catch ex As Exception
                        MessageBox.Show(ex.Message, "CIS Data Import", MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
                    End Try
                    UpdateRecentFileList(FileName)
                Catch ex As Exception
                    ' A load failure goes to the outer handler. Finally still updates the title
                    ' and explorer to whatever CaseManager now holds.
                    Throw
                Finally
                    SetApplicationText()
                    RefreshCurrentPlugin()
                End Try
            End If
        Catch ex As Exception
            Cursor.Current = Cursors.Default
            MessageBox.Show(ex.Message, "Error", MessageBoxButtons.OK, MessageBoxIcon.Error)
        Finally
            Cursor.Current = Cursors.Default
        End Try
    End Sub

    ''' <summary>
    ''' Searches depth first and returns the first focused control, checking the control itself
    ''' before its children. It returns Nothing when nothing in the tree has focus.
    ''' </summary>
    Private Function GetFocusedControl(ByVal CurrentControl As Control) As Control
        Dim ChildControl As Control
        Dim ReturnControl As Control = Nothing

        If CurrentControl.Focused Then Return CurrentControl

        For Each ChildControl In CurrentControl.Controls
            ReturnControl = GetFocusedControl(ChildControl)
            If (Not ReturnControl Is Nothing) Then
                Return ReturnControl
            End If
        Next

        Return Nothing
    End Function

    ''' <summary>
    ''' Cancel is only ever set to True, never reset, so callers start it as False. The prompt
    ''' appears only for a dirty case, with Cancel as the default button.
    ''' </summary>
    Private Sub AskForSaveChanges(ByRef Cancel As Boolean)

        Dim Message As String = "Do you want to save changes?"

        ExecuteLostFocus()

        If moDataProvider_.CaseManager.IsDirty Then
            Select Case MessageBox.Show(Message, mnuSave, MessageBoxButtons.YesNoCancel, MessageBoxIcon.Question, MessageBoxDefaultButton.Button3)
                Case Windows.Forms.DialogResult.No
                    'do nothing
                Case Windows.Forms.DialogResult.Cancel
                    Cancel = True
                Case Windows.Forms.DialogResult.Yes
                    Try
                        OnFileSave(moDataProvider_.CaseManager.LoadedFileName.Trim)
                        ' A Yes that leaves the case dirty still cancels. For example, an untitled
                        ' case whose Save As dialog is dismissed gets an empty name back, so
                        ' nothing is saved.
                        If moDataProvider_.CaseManager.IsDirty Then Cancel = True
                    Catch ex As Exception
                        ' A failed save, such as hitting the demo-mode limit, cancels the pending
                        ' action and shows the error.
                        Cancel = True
                        MessageBox.Show(ex.Message, "Error", MessageBoxButtons.OK, MessageBoxIcon.Error)
                    End Try
            End Select
        End If
    End Sub

    Private Sub OnFileSave(Optional ByVal FileName As String = "")
        Dim IsFirstSave As Boolean = False
        Dim IsBackupReq As Boolean = False

        ' An empty name means Save As: the dialog is prefilled with the current name, and the save
        ' counts as a first save.
        If FileName.Length = 0 Then
            FileName = GetNewFileName(moDataProvider_.CaseManager.LoadedFileName.Trim)
            IsFirstSave = True
        End If

        If FileName.Trim.Length > 0 Then
            ' May throw in demo mode before the flag is cleared. The next attempt is then checked
            ' again.
            UpdateAllowedSaveCount()
            CheckFSCCntOnSave_ = False
            ExecuteLostFocus()

            ' A backup is offered only when overwriting the loaded file, never on Save As.
            If Not IsFirstSave Then
                IsBackupReq = moDataProvider_.CaseManager.DataKeeper.AskForBackup
            End If

            Dim Status As Integer
            Status = moDataProvider_.CaseManager.SaveFile(FileName, IsBackupReq)
            If Status = 0 Then
                SetApplicationText()
                ' Only a Save As adds to the recent list. Opened files were added when they were
                ' loaded.
                If IsFirstSave Then
                    UpdateRecentFileList(FileName)
                End If
            End If
        End If
    End Sub

    Private Sub TurnOffSyncCIS()
        Dim objDefaultSetting As DefaultSettings = moDataProvider_.CaseManager.DefaultSettingsBO
        objDefaultSetting.TurnOffSyncCIS()
    End Sub

    Private Sub UpdateAllowedSaveCount()
        Dim objDefaultSetting As DefaultSettings = moDataProvider_.CaseManager.DefaultSettingsBO

        If easyDFKey_ Is Nothing Then
            easyDFKey_ = New EasyDF.clsMain
        End If

        ' The limit applies only when the check is pending and the main module is not licensed.
        ' Otherwise saving is unrestricted.
        If CheckFSCCntOnSave_ And Not easyDFKey_.IsPracticeValid(EasyDF.clsMain.EDFModules.DFLiteCIS, "", "") Then
            If Not objDefaultSetting.IsAllowedToSaveFile Then
                Throw New Exception("Can not save more files in Demo mode.")
            End If
        End If
    End Sub

    ''' <summary>
    ''' Returns "" when the dialog is dismissed, which callers treat as doing nothing. The dialog is
    ''' disposed on both paths and starts in the default document folder.
    ''' </summary>
    Private Function GetFileName() As String
        Dim SFD As OpenFileDialog
        SFD = New OpenFileDialog

        Dim ReturnFileName As String = ""

        With SFD
            .DefaultExt = "cis"
            .RestoreDirectory = True
            .CheckPathExists = True
            .InitialDirectory = moDataProvider_.CaseManager.DefaultSettingsBO.DefaultDocumentFolder
            .Filter = "cis files (*.cis)|*.cis"
            If .ShowDialog <> DialogResult.OK Then
                .Dispose()
                Return ""
            End If
            ReturnFileName = .FileName
            .Dispose()
        End With

        Return ReturnFileName
    End Function

    ''' <summary>
    ''' Like GetFileName, but for saving: it is prefilled with ExistingFileName, confirms overwrites
    ''' and returns "" on cancel.
    ''' </summary>
    Private Function GetNewFileName(ByVal ExistingFileName As String) As String
        Dim SFD As SaveFileDialog
        SFD = New SaveFileDialog
        Dim ReturnFileName As String = ""

        With SFD
            .DefaultExt = "cis"
            .RestoreDirectory = True
            .OverwritePrompt = True
            .CheckPathExists = True
            .InitialDirectory = moDataProvider_.CaseManager.DefaultSettingsBO.DefaultDocumentFolder
            .Filter = "cis files (*.cis)|*.cis"
            .FileName = ExistingFileName
            If .ShowDialog <> DialogResult.OK Then
                .Dispose()
                Return ""
            End If
            ReturnFileName = .FileName
            .Dispose()
        End With

        Return ReturnFileName
    End Function

    ''' <summary>
    ''' Only the explorer plugin is refreshed after case changes.
    ''' </summary>
    Private Sub RefreshCurrentPlugin()
        Dim objPlugin As Plugin = Registrar.Instance.GetPlugin("ElbeZa.CDF.Explorer")
        If objPlugin IsNot Nothing Then
            objPlugin.RefreshPlugin(Nothing)
        End If
    End Sub

    Private Sub FileListTool__ToolClick(ByVal sender As Object, ByVal e As Infragistics.Win.UltraWinToolbars.ToolClickEventArgs) Handles FileListTool_.ToolClick
        ' Item keys are full paths, because recent items use the path as both key and text.
        OnOpenCaseFile(e.ListToolItem.Key)
    End Sub

    ''' <summary>
    ''' Accepting records the path that StartPlugin checks and launches it. It sets InternalCall_ so
    ''' shutdown skips the save prompt, then stops the application.
    ''' </summary>
    Private Sub easyDFKey__OnUpdatePathFound(ByVal Message As String, ByVal Path As String) Handles easyDFKey_.OnUpdatePathFound
        Dim DLLResult As DialogResult = DialogResult.No
        DLLResult = MessageBox.Show(Message, "ValdaLor Update", MessageBoxButtons.YesNo)
        If DLLResult = DialogResult.Yes Then
            UpdatePath_ = Path

            Process.Start(Path)
            InternalCall_ = True
            Registrar.Instance.Stop()
        End If
    End Sub

    ''' <summary>
    ''' A non-empty path persists the pending-update flag. The next StartPlugin clears it and runs
    ''' InstallUpdate.
    ''' </summary>
    Private Sub SetHardUpdateKey(ByVal Path As String) Handles easyDFKey_.OnHardUpdateKey
        If Path.Trim.Length > 0 Then
            ProductRegUpdateValue = True
        End If
    End Sub

    ''' <summary>
    ''' Shared flag stored as the string "True" or "False" in the preference registry key. A missing
    ''' value, an unparsable value or any read error yields False, and write errors are ignored. The
    ''' key is closed in Finally on both paths.
    ''' </summary>
    Private Shared Property ProductRegUpdateValue() As Boolean
        Get
            Dim RetValue As Boolean = False
            Dim ProductRegUpdateKey As RegistryKey = Nothing
            Try
                Dim ProductUpdate As Object = Nothing
                ProductRegUpdateKey = [Enum].Common.GetRegKey("Software\ValdaLor\DF\Preference", False)
                ProductUpdate = ProductRegUpdateKey.GetValue("ProductUpdate")
                If ProductUpdate IsNot Nothing Then
                    RetValue = CType(ProductUpdate.ToString(), Boolean)
                End If
            Catch ex As Exception

            Finally
                If ProductRegUpdateKey IsNot Nothing Then ProductRegUpdateKey.Close()
            End Try
            Return RetValue
        End Get
        Set(ByVal value As Boolean)
            Dim ProductUpdate As RegistryKey = Nothing
            Try
                ProductUpdate = [Enum].Common.GetRegKey("Software\ValdaLor\DF\Preference", True)
                ProductUpdate.SetValue("ProductUpdate", value.ToString, RegistryValueKind.String)
            Catch ex As Exception

            Finally
                If ProductUpdate IsNot Nothing Then ProductUpdate.Close()
            End Try
        End Set
    End Property


End Class
