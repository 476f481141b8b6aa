' Edits document defaults (a templates folder, a default state, and logo, signature and footer
' image paths) on a DefaultSettings object handed in by the caller. On Load the control gets the
' data provider plugin, fills the state combo from it, and then binds five controls to the
' settings object so edits reach it at once. Browse buttons fill the bound text boxes from folder
' or file dialogs. Focus changes show help text in txtDescription. The combo is filled before
' binding because clearing its selection after binding could push an empty value into the
' settings.
Imports ElbeZa.HUD.BO
Imports ElbeZa.HUD.Data

Public Class ucDocsSetting
    ''' <summary>
    ''' Set in Load; LoadREDocsStateCombo and GetFileToOpen use it, so they need Load to have run
    ''' first.
    ''' </summary>
    Private moDataProvider_ As IDataProvider
    ''' <summary>
    ''' Edits are written straight into this caller-owned object through the bindings.
    ''' </summary>
    Private WithEvents DefSettingBO_ As DefaultSettings

    Public Sub New(ByVal DefaultSettingBO As DefaultSettings)
        MyBase.New()

        ' This call is required by the Windows Form Designer.
        InitializeComponent()

        ' Add any initialization after the InitializeComponent() call.
        DefSettingBO_ = DefaultSettingBO
    End Sub

    Private Sub ucDocsSetting_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load
        If moDataProvider_ Is Nothing Then
            ' The plugin is found by a type-name string and cast, so a plugin of another type
            ' throws InvalidCastException here.
            moDataProvider_ = CType(Registrar.Instance().GetPlugin("ElbeZa.HUD.Data.DataProvider"), IDataProvider)
        End If

        LoadREDocsStateCombo()

        MapScreenControls()
    End Sub

    Private Sub MapScreenControls()
        With txtUserDocsLoc
            ' Clearing first lets this run again safely, since adding a second binding for the
            ' same property throws ArgumentException.
            .DataBindings.Clear()
            ' OnPropertyChanged pushes every change, typed or set in code, into the settings
            ' object right away, so this control needs no save step.
            .DataBindings.Add("Text", DefSettingBO_, "UserDocsTemplateLocation", False, DataSourceUpdateMode.OnPropertyChanged)
        End With

        With cboDocsDefState
            .DataBindings.Clear()
            ' SelectedValue is the StateID of the chosen item, as ValueMember sets in
            ' LoadREDocsStateCombo.
            .DataBindings.Add("SelectedValue", DefSettingBO_, "REDocsDefaultState", False, DataSourceUpdateMode.OnPropertyChanged)
        End With

        With txtLogoLoc
            .DataBindings.Clear()
            .DataBindings.Add("Text", DefSettingBO_, "LogoFileName", False, DataSourceUpdateMode.OnPropertyChanged)
        End With

        With txtSignFileLoc
            .DataBindings.Clear()
            .DataBindings.Add("Text", DefSettingBO_, "SignFileName", False, DataSourceUpdateMode.OnPropertyChanged)
        End With

        With txtFooterFileLoc
            .DataBindings.Clear()
            .DataBindings.Add("Text", DefSettingBO_, "FooterFileName", False, DataSourceUpdateMode.OnPropertyChanged)
        End With
    End Sub

    Private Sub LoadREDocsStateCombo()
        With cboDocsDefState
            .DataSource = moDataProvider_.GetREDocsStateList
            .DisplayMember = "Description"
            .ValueMember = "StateID"
            ' Starts with nothing selected; the binding set up afterwards then selects the item
            ' whose StateID matches the saved value.
            .SelectedIndex = -1
        End With
    End Sub

    Private Sub btnUserDocsLoc_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnUserDocsLoc.Click
        Using odlgFolder As New FolderBrowserDialog
        Dim selectedFolder As DialogResult

        With odlgFolder
            .ShowNewFolderButton = True
            ' The dialog opens at the current path, and on Cancel the text and the bound setting
            ' stay as they are.
            .SelectedPath = txtUserDocsLoc.Text()

            selectedFolder = .ShowDialog()
            If selectedFolder = DialogResult.OK Then
                txtUserDocsLoc.Text = .SelectedPath
            End If
        End With
        End Using
    End Sub

    Private Sub btnLogoLoc_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnLogoLoc.Click
        Try
            Dim lsFileName As String = GetFileToOpen()
            ' An empty result means the dialog was cancelled, so the existing path is kept.
            If lsFileName.Trim.Length > 0 Then
                txtLogoLoc.Text = lsFileName.Trim
            End If
        Catch excp As Exception
            ' Errors from the dialog or from reading the provider's default folder are shown to
            ' the user instead of propagating.
            MessageBox.Show(excp.Message, "Error", MessageBoxButtons.OK, MessageBoxIcon.Error)
        End Try
    End Sub

    Private Sub btnSignFileLoc_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnSignFileLoc.Click
        Try
            Dim lsFileName As String = GetFileToOpen()
            If lsFileName.Trim.Length > 0 Then
                txtSignFileLoc.Text = lsFileName.Trim
            End If
        Catch excp As Exception
            MessageBox.Show(excp.Message, "Error", MessageBoxButtons.OK, MessageBoxIcon.Error)
        End Try
    End Sub

    Private Sub btnFooterFileLoc_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnFooterFileLoc.Click
        Try
            Dim lsFileName As String = GetFileToOpen()
            If lsFileName.Trim.Length > 0 Then
                txtFooterFileLoc.Text = lsFileName.Trim
            End If
        Catch excp As Exception
            MessageBox.Show(excp.Message, "Error", MessageBoxButtons.OK, MessageBoxIcon.Error)
        End Try
    End Sub

    Private Function GetFileToOpen() As String
        Dim lsRetFile As String = ""
        Using odlgFile As New OpenFileDialog

        With odlgFile
            ' Images are listed first, but the All files entry lets any file be chosen.
            .Filter = "Images (*.BMP;*.JPG;*.GIF)|*.BMP;*.JPG;*.GIF|All files (*.*)|*.*"
            .Multiselect = False
            ' RestoreDirectory puts back the process's current directory after the dialog closes.
            .RestoreDirectory = True
            ' The start folder comes from the provider's case manager settings, not from
            ' DefSettingBO_.
            .InitialDirectory = moDataProvider_.CaseManager.DefaultSettingsBO.DefaultHudFilesFolder

            If (.ShowDialog() = DialogResult.OK) Then
                lsRetFile = .FileName
            End If
        End With
        End Using

        ' Returns an empty string when the user cancels.
        Return lsRetFile
    End Function

#Region "Textboxes enter and leave event"
    ''' <summary>
    ''' Each handler here shows help for the focused field on Enter and clears it on Leave.
    ''' </summary>
    Private Sub cboDocsDefState_Enter(ByVal sender As Object, ByVal e As System.EventArgs) Handles cboDocsDefState.Enter
        Me.txtDescription.Text = "Select a Default State for RE Templates."
    End Sub

    Private Sub cboDocsDefState_Leave(ByVal sender As Object, ByVal e As System.EventArgs) Handles cboDocsDefState.Leave
        Me.txtDescription.Text = ""
    End Sub

    Private Sub txtUserDocsLoc_Enter(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtUserDocsLoc.Enter
        Me.txtDescription.Text = "Select a directory where you have or would like to have RE Docs templates to be stored." & _
                                    vbNewLine & "For network users, point to shared directory for data share."
    End Sub

    Private Sub txtUserDocsLoc_Leave(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtUserDocsLoc.Leave
        Me.txtDescription.Text = ""
    End Sub

    Private Sub txtLogoLoc_Enter(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtLogoLoc.Enter
        Me.txtDescription.Text = "If you have letter head image file, specify path."
    End Sub

    Private Sub txtLogoLoc_Leave(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtLogoLoc.Leave
        Me.txtDescription.Text = ""
    End Sub

    Private Sub txtSignFileLoc_Enter(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtSignFileLoc.Enter
        Me.txtDescription.Text = "If you have signature image file, specify path."
    End Sub

    Private Sub txtSignFileLoc_Leave(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtSignFileLoc.Leave
        Me.txtDescription.Text = ""
    End Sub

    Private Sub txtFooterFileLoc_Enter(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtFooterFileLoc.Enter
        Me.txtDescription.Text = "If you have footer image file, specify path."
    End Sub

    Private Sub txtFooterFileLoc_Leave(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtFooterFileLoc.Leave
        Me.txtDescription.Text = ""
    End Sub
#End Region

End Class
