' A user control that edits four document settings (a template folder plus logo, signature and
' footer file paths) on a DefaultSettings object handed in by the caller. Each text box is two-way
' bound to one property of that object, so typing or a browse button's result is written straight
' into it. The data provider is looked up when the control loads, and the file browse dialog reads
' its starting folder from it. Entering a text box shows help for it in a shared description box,
' and leaving clears it.
Imports Infragistics.Win.UltraWinEditors
Imports ElbeZa.SupportNY.Data
Imports ElbeZa.SupportNY.BO
Imports ElbeZa.SupportNY.Common

Public Class ucDocsSetting

#Region " Fields Declaration "
    ''' <summary>
    ''' Set on Load and read by GetFileToOpen, so the file browse buttons rely on Load having run
    ''' first.
    ''' </summary>
    Private moDataProvider_ As IDataProvider
    ''' <summary>
    ''' Owned by the caller; the bindings read and write its properties directly, so edits land in
    ''' the caller's object.
    ''' </summary>
    Private WithEvents DefSettingBO_ As DefaultSettings
#End Region

    Public Sub New(ByVal DefaultSettingBO As DefaultSettings)

        'This call is required by the Windows Form Designer.
        InitializeComponent()

        'Add any initialization after the InitializeComponent() call.
        DefSettingBO_ = DefaultSettingBO

    End Sub

    Private Sub ucDocsSetting_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load

        ' Only looked up when still unset, so a repeated Load keeps the existing provider.
        If moDataProvider_ Is Nothing Then
            moDataProvider_ = Registrar.Instance().GetPlugin("ElbeZa.SupportNY.Data.DataProvider")
        End If

        ' Map screen controls
        MapScreenControls()


    End Sub

    Private Sub MapScreenControls()


        With txtUserDocsLoc
            ' Clearing first avoids adding a second binding to the same Text property, which
            ' WinForms rejects with an exception when this runs again.
            .DataBindings.Clear()
            ' OnPropertyChanged pushes every Text change at once, so text set by a browse button
            ' reaches the settings object without waiting for validation.
            .DataBindings.Add("Text", DefSettingBO_, "UserDocsTemplateLocation", False, DataSourceUpdateMode.OnPropertyChanged)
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

    Private Sub btnUserDocsLoc_Click(ByVal sender As Object, ByVal e As EventArgs) Handles btnUserDocsLoc.Click

        Using dlgFolder As New System.Windows.Forms.FolderBrowserDialog
        With dlgFolder
            .ShowNewFolderButton = True
            ' Seeding from the current text opens the dialog at the folder already chosen; on
            ' Cancel the text box is left unchanged.
            .SelectedPath = txtUserDocsLoc.Text
            If (.ShowDialog() = DialogResult.OK) Then
                txtUserDocsLoc.Text = .SelectedPath
                Exit Sub
            End If
        End With
        End Using

    End Sub

    Private Sub btnLogoLoc_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnLogoLoc.Click
        Try
            ' GetFileToOpen returns an empty string on Cancel, so the length check keeps the old
            ' path, and any error from the dialog or provider is shown instead of escaping the
            ' handler.
            Dim sfilename As String = GetFileToOpen()
            If sfilename.Trim.Length > 0 Then
                txtLogoLoc.Text = sfilename.Trim
            End If
        Catch ex As Exception
            MessageBox.Show(ex.Message, "Error", MessageBoxButtons.OK, MessageBoxIcon.Error)
        End Try
    End Sub
    Private Sub btnSignFileLoc_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnSignFileLoc.Click
        Try
            Dim sfilename As String = GetFileToOpen()
            If sfilename.Trim.Length > 0 Then
                txtSignFileLoc.Text = sfilename.Trim
            End If
        Catch ex As Exception
            MessageBox.Show(ex.Message, "Error", MessageBoxButtons.OK, MessageBoxIcon.Error)
        End Try
    End Sub
    Private Sub btnFooterFileLoc_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnFooterFileLoc.Click
        Try
            Dim sfilename As String = GetFileToOpen()
            If sfilename.Trim.Length > 0 Then
                txtFooterFileLoc.Text = sfilename.Trim
            End If
        Catch ex As Exception
            MessageBox.Show(ex.Message, "Error", MessageBoxButtons.OK, MessageBoxIcon.Error)
        End Try
    End Sub

    Private Function GetFileToOpen() As String

        Dim sFileName As String = ""
        Using dlgFile As New System.Windows.Forms.OpenFileDialog
        With dlgFile
            ' Two filter entries, with the image types listed first so they are the default
            ' choice.
            .Filter = "Images (*.BMP;*.JPG;*.GIF)|*.BMP;*.JPG;*.GIF|All files (*.*)|*.*"
            .Multiselect = False
            ' Restores the process's current directory after the dialog closes, so browsing does
            ' not change it for the rest of the program.
            .RestoreDirectory = True
            ' Starts in the provider's default document folder, not in the path already in the
            ' text box.
            .InitialDirectory = moDataProvider_.CaseManager.DefaultSettingsBO.DefaultDocumentFolder
            If (.ShowDialog() = DialogResult.OK) Then
                sFileName = .FileName
            End If
        End With
        End Using
        ' Empty when the user cancelled, which the callers treat as no change.
        Return sFileName

    End Function


    Private Sub txtUserDocsLoc_Enter(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtUserDocsLoc.Enter
        ' All four Enter handlers write to the same description box and each Leave clears it, so
        ' only the focused field's help is shown.
        txtDescription.Text = "Select a directory where you have or would like to have " & _
                              "FamilyDocs templates to be stored." & vbCrLf & _
                              "For network users, point to shared directory for data share."
    End Sub
    Private Sub txtUserDocsLoc_Leave(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtUserDocsLoc.Leave
        txtDescription.Text = ""
    End Sub

    Private Sub txtLogoLoc_Enter(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles txtLogoLoc.Enter
        txtDescription.Text = "If you have letter head image file, specify path."
    End Sub
    Private Sub txtLogoLoc_Leave(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles txtLogoLoc.Leave
        txtDescription.Text = ""
    End Sub

    Private Sub txtSignFileLoc_Enter(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles txtSignFileLoc.Enter
        txtDescription.Text = "If you have signature image file, specify path."
    End Sub
    Private Sub txtSignFileLoc_Leave(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles txtSignFileLoc.Leave
        txtDescription.Text = ""
    End Sub

    Private Sub txtFooterFileLoc_Enter(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles txtFooterFileLoc.Enter
        txtDescription.Text = "If you have footer image file, specify path."
    End Sub
    Private Sub txtFooterFileLoc_Leave(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles txtFooterFileLoc.Leave
        txtDescription.Text = ""
    End Sub

End Class
