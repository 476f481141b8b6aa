' Edits default settings in a tabbed dialog where every tab hosts an editor built over one shared
' DefaultSettings object. Save, the Close button and the window's own close path all end in
' DefaultSettings.Save or a save prompt. Two flags coordinate them: mbOkToClose tells FormClosing
' that a button already handled saving, and SaveOnly_ makes a user close save without asking.
' CallerNeedRefresh lets the opener know a save was attempted.
Imports ElbeZa.HUD.BO
Public Class frmDefaultSettings

    Private WithEvents ctrlConfig_ As Configuration
    Private WithEvents ctrlAgent_ As SettlementAgent
    Private WithEvents ctrlEmail_ As ucEmail
    Private WithEvents ctrlREDocs_ As ucDocsSetting
    Private WithEvents ctrlFirm_ As ucFirmSetting
    Private WithEvents DefBO_ As DefaultSettings
    ''' <summary>
    ''' Set before Save runs, so it reads True once any save was attempted, even one that threw.
    ''' </summary>
    Private mbCallerNeedRefresh As Boolean = False
    ''' <summary>
    ''' Set only by the Save and Close buttons just before Me.Close, so FormClosing does not prompt
    ''' a second time.
    ''' </summary>
    Private mbOkToClose As Boolean = False
    Private SaveOnly_ As Boolean = False
    Private DefaultTab_ As Constants.DefSettingsTabs = Constants.DefSettingsTabs.tbSettlement

    ''' <summary>
    ''' With SaveOnly the Close button is disabled, and closing the window saves without a prompt.
    ''' </summary>
    Public Sub New(ByVal SaveOnly As Boolean, ByVal DefaultTab As Constants.DefSettingsTabs)
        InitializeComponent()
        SaveOnly_ = SaveOnly
        btnClose.Enabled = Not SaveOnly
        DefaultTab_ = DefaultTab
    End Sub
    Public ReadOnly Property CallerNeedRefresh() As Boolean
        Get
            Return mbCallerNeedRefresh
        End Get
    End Property

    Private Sub frmDefaultSettings_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Try
            InitControls()

            ' The tab page is found by the enum member's name, so each DefSettingsTabs member must
            ' match a tab page Name, e.g. tbSettlement.
            tabMain_.SelectedTab = tabMain_.TabPages(DefaultTab_.ToString)

        Catch ex As Exception
            MessageBox.Show(ex.Message, "Error", MessageBoxButtons.OK, MessageBoxIcon.Error)
        End Try
    End Sub

    Private Sub InitControls()
        ' Every editor wraps the same instance, so edits made in any tab land in one IsDirty flag
        ' and one Save call; the email editor receives only its EmailSettings part.
        DefBO_ = New DefaultSettings
        ctrlConfig_ = New Configuration(DefBO_)
        ctrlAgent_ = New SettlementAgent(DefBO_)
        ctrlEmail_ = New ucEmail(DefBO_.EmailSettings)
        ctrlREDocs_ = New ucDocsSetting(DefBO_)
        ctrlFirm_ = New ucFirmSetting(DefBO_)

        With ctrlConfig_
            .Dock = DockStyle.Fill
        End With
        tbConfig.Controls.Add(ctrlConfig_)

        With ctrlAgent_
            .Dock = DockStyle.Fill
        End With
        tbSettlement.Controls.Add(ctrlAgent_)

        With ctrlFirm_
            .Dock = DockStyle.Fill
        End With
        tbFirm.Controls.Add(ctrlFirm_)

        With ctrlEmail_
            .Dock = DockStyle.Fill
        End With
        tbEmail.Controls.Add(ctrlEmail_)

        With ctrlREDocs_
            .Dock = DockStyle.Fill
        End With
        tbREDocsSetting.Controls.Add(ctrlREDocs_)

    End Sub

    Private Sub SaveChanges()
        mbCallerNeedRefresh = True
        DefBO_.Save()
    End Sub
    ''' <summary>
    ''' Cancel is ByRef and only the Cancel answer sets it; No leaves changes unsaved, and a clean
    ''' object skips the prompt entirely. Button3 makes Cancel the default answer.
    ''' </summary>
    Private Sub AskForSaveChanges(ByRef Cancel As Boolean)
        Dim msg As String = "Do you want to save changes?"
        If DefBO_.IsDirty Then
            Select Case MessageBox.Show(msg, "Save", MessageBoxButtons.YesNoCancel, MessageBoxIcon.Question, MessageBoxDefaultButton.Button3)
                Case Windows.Forms.DialogResult.No
                Case Windows.Forms.DialogResult.Cancel
                    Cancel = True
                Case Windows.Forms.DialogResult.Yes
                    SaveChanges()
                Case Else
            End Select
        End If
    End Sub

    ''' <summary>
    ''' If Save throws, mbOkToClose stays False and the form remains open showing the message.
    ''' </summary>
    Private Sub btnSave_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnSave.Click
        Try
            SaveChanges()
            mbOkToClose = True
            Me.Close()
        Catch ex As Exception
            MessageBox.Show(ex.Message, "Invalid", MessageBoxButtons.OK, MessageBoxIcon.Error)
        End Try
    End Sub

    Private Sub btnClose_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnClose.Click
        Try
            Dim bCancel As Boolean
            AskForSaveChanges(bCancel)
            If bCancel Then Return

            mbOkToClose = True
            Me.Close()
        Catch ex As Exception
            MessageBox.Show(ex.Message, "Invalid", MessageBoxButtons.OK, MessageBoxIcon.Error)
        End Try
    End Sub

    Private Sub frmDefaultSettings_FormClosing(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosingEventArgs) Handles Me.FormClosing
        ' Only user-initiated closes are intercepted; other close reasons pass through without
        ' saving or prompting.
        If Not mbOkToClose AndAlso e.CloseReason = CloseReason.UserClosing Then
            Try
                If SaveOnly_ Then
                    SaveChanges()
                Else
                    Dim bCancel As Boolean = False
                    AskForSaveChanges(bCancel)
                    If bCancel Then e.Cancel = True
                End If
            Catch ex As Exception
                ' A failed save keeps the form open so the edits are not lost.
                e.Cancel = True
                MessageBox.Show(ex.Message, "Invalid", MessageBoxButtons.OK, MessageBoxIcon.Error)
            End Try
        End If
    End Sub


End Class
