' Edits the default settings through one BO.DefaultSettings object, which is shared by three user
' controls docked on tabs. The constructor picks save-only mode, which removes the configuration
' and family-docs tabs and turns off both the Close button and closing by the title bar. On load,
' the controls are built and the requested tab is selected. Save and Close set mbOkToClose_ before
' calling Close, so FormClosing does not ask a second time. Any other user close either asks
' whether to save or, in save-only mode, is refused.
Imports ElbeZa.SupportNY.Common

Public Class frmDefaultSettings
    Private WithEvents ctrlConfig_ As ucConfiguration
    Private WithEvents ctrlEmail_ As ucEmail
    Private WithEvents ctrlFamilyDocs_ As ucDocsSetting
    Private WithEvents DefBO_ As BO.DefaultSettings
    Private mbCallerNeedRefresh As Boolean = False
    Private mbOkToClose_ As Boolean = False
    Private mbOkToXout_ As Boolean = False
    Private DefaultTab_ As DefSettingsTabs = DefSettingsTabs.tbEmail
    ''' <summary>
    ''' In save-only mode the only way out is Save, because FormClosing cancels any other user
    ''' close.
    ''' </summary>
    Public Sub New(ByVal SaveOnly As Boolean, ByVal DefaultTab As DefSettingsTabs)
        InitializeComponent()
        btnClose.Enabled = Not SaveOnly
        mbOkToXout_ = Not SaveOnly
        DefaultTab_ = DefaultTab
        If SaveOnly Then
            tabMain_.TabPages.RemoveByKey(DefSettingsTabs.tbConfig.ToString)
            tabMain_.TabPages.RemoveByKey(DefSettingsTabs.tbFamilyDocsSetting.ToString)
        End If
    End Sub

    Public ReadOnly Property CallerNeedRefresh() As Boolean
        Get
            Return mbCallerNeedRefresh
        End Get
    End Property

    Private Sub frmDefaultSettings_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Try

            Call InitControls()

            ' Tab pages are looked up by the enum member's name, so each TabPage must be named
            ' like its DefSettingsTabs member.
            tabMain_.SelectedTab = tabMain_.TabPages(DefaultTab_.ToString)

        Catch ex As Exception
            MessageBox.Show(ex.Message, "Error", MessageBoxButtons.OK, MessageBoxIcon.Error)
        End Try
    End Sub

    Private Sub InitControls()
        ' All controls edit the same DefBO_, and ucEmail gets only its EmailSettings part, so one
        ' IsDirty check and one Save cover edits made on every tab.
        DefBO_ = New BO.DefaultSettings
        ctrlConfig_ = New ucConfiguration(DefBO_)
        ctrlEmail_ = New ucEmail(DefBO_.EmailSettings)
        ctrlFamilyDocs_ = New ucDocsSetting(DefBO_)

        With ctrlConfig_
            .Dock = DockStyle.Fill
        End With
        tbConfig.Controls.Add(ctrlConfig_)

        With ctrlEmail_
            .Dock = DockStyle.Fill
        End With
        tbEmail.Controls.Add(ctrlEmail_)

        With ctrlFamilyDocs_
            .Dock = DockStyle.Fill
        End With
        tbFamilyDocsSetting.Controls.Add(ctrlFamilyDocs_)
    End Sub

    Private Sub SaveChanges()
        ' The refresh flag is set before Save runs, so the caller is told to refresh even if Save
        ' throws.
        mbCallerNeedRefresh = True
        DefBO_.Save()
    End Sub

    ''' <summary>
    ''' Cancel becomes True only when the user picks Cancel. It is left as it was for No, or when
    ''' nothing is dirty. The default button is Cancel, so pressing Enter keeps the form open.
    ''' </summary>
    Private Sub AskForSaveChanges(ByRef Cancel As Boolean)
        Dim SQuestion As String = "Do you want to save changes?"

        If DefBO_.IsDirty Then
            Select Case MessageBox.Show(SQuestion, "Save", MessageBoxButtons.YesNoCancel, MessageBoxIcon.Question, MessageBoxDefaultButton.Button3)
                Case Windows.Forms.DialogResult.No
                    Exit Sub
                Case Windows.Forms.DialogResult.Cancel
                    Cancel = True
                    Exit Sub
                Case Windows.Forms.DialogResult.Yes
                    Call SaveChanges()
            End Select
        End If
    End Sub

    Private Sub btnSave_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnSave.Click
        Try
            Call SaveChanges()
            ' Reached only if Save did not throw; setting the flag first lets FormClosing allow
            ' this close without prompting.
            mbOkToClose_ = True
            Me.Close()
        Catch ex As Exception
            MessageBox.Show(ex.Message, "Invalid", MessageBoxButtons.OK, MessageBoxIcon.Error)
        End Try
    End Sub

    Private Sub btnClose_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnClose.Click
        Dim bCancel As Boolean
        Try
            ' Validating the child controls first pushes any pending edits into DefBO_ before
            ' IsDirty is read.
            Me.ValidateChildren()
            Call AskForSaveChanges(bCancel)

            If bCancel Then Exit Sub

            mbOkToClose_ = True
            Me.Close()
        Catch ex As Exception
            MessageBox.Show(ex.Message, "Invalid", MessageBoxButtons.OK, MessageBoxIcon.Error)
        End Try
    End Sub

    Private Sub frmDefaultSettings_FormClosing(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosingEventArgs) Handles Me.FormClosing
        Dim bCancel As Boolean = False
        Try
            ' A title-bar close in normal mode prompts. In save-only mode, a user close not
            ' started by a button is cancelled. Closes for other reasons, such as application
            ' shutdown, go through.
            If mbOkToXout_ AndAlso Not mbOkToClose_ Then
                Call AskForSaveChanges(bCancel)

                If bCancel Then
                    e.Cancel = bCancel
                    Exit Sub
                End If
            Else
                If mbOkToClose_ = False AndAlso e.CloseReason = CloseReason.UserClosing Then
                    e.Cancel = True
                End If
            End If
        Catch ex As Exception
            ' After an error, only user-initiated closes are stopped; system closes still proceed.
            If e.CloseReason = CloseReason.UserClosing Then
                e.Cancel = True
            End If
            MessageBox.Show(ex.Message, "Invalid", MessageBoxButtons.OK, MessageBoxIcon.Error)
        End Try
    End Sub

End Class
