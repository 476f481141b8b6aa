Imports ElbeZa.CDF.BO
Namespace Forms
Public Class DefaultSetting
    Private moDataProvider_ As ElbeZa.CDF.Data.IDataProvider
    Private SettingBO_ As BO.DefaultSettings
    Private WithEvents SettingBinder_ As BindingSource

    Public Sub New(ByVal SaveOnly As Boolean)
        InitializeComponent()
        ' Save-only mode disables the Close button and the X until the user saves.
        btnClose.Enabled = Not SaveOnly
        mbOkToXout_ = Not SaveOnly
    End Sub

    'CLOSE BUTTON STAYS GRAYED OUT ON PURPOGE
    Private mbCallerNeedRefresh As Boolean = False
    Public ReadOnly Property CallerNeedRefresh() As Boolean
        Get
            Return mbCallerNeedRefresh
        End Get
    End Property

    Private Sub DefaultSetting_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Try
            ' The provider and combo lists load once. Bindings are remapped on every load.
            If moDataProvider_ Is Nothing Then
                moDataProvider_ = ElbeZa.Registrar.Instance.GetPlugin("ElbeZa.CDF.Data.DataProvider")
                LoadTaxStateCombo()
                LoadSyncCombo()
            End If
            ' The combos need DataSource and ValueMember before SelectedValue is bound, or the
            ' bound value cannot select an item.
            MapScreenControls()
        Catch ex As Exception
            MessageBox.Show(ex.Message, "Invalid", MessageBoxButtons.OK, MessageBoxIcon.Error)
        End Try

    End Sub

    Private Sub MapScreenControls()

        SettingBO_ = moDataProvider_.CaseManager.DefaultSettingsBO
        If SettingBinder_ Is Nothing Then SettingBinder_ = New BindingSource
        SettingBinder_.DataSource = SettingBO_

        With txtPreparer
            ' Clearing first avoids a second binding on the same property, which Windows Forms
            ' rejects.
            .DataBindings.Clear()
            .DataBindings.Add(New Binding("Text", SettingBinder_, "Preparer"))
        End With

        With txtPrepAddress
            .DataBindings.Clear()
            .DataBindings.Add(New Binding("Text", SettingBinder_, "PrepAddress"))
        End With

        With txtPrepCity
            .DataBindings.Clear()
            .DataBindings.Add(New Binding("Text", SettingBinder_, "PrepCity"))
        End With

        With txtPrepZip
            .DataBindings.Clear()
            .DataBindings.Add(New Binding("Text", SettingBinder_, "PrepZip"))
        End With

        With txtFileLocation
            .DataBindings.Clear()
            .DataBindings.Add(New Binding("Text", SettingBinder_, "DefaultDocumentFolder"))
        End With

        With cboPrepState
            .DataBindings.Clear()
            ' OnPropertyChanged writes a selection to the object at once, so IsDirty sees it
            ' without validation.
            .DataBindings.Add("SelectedValue", SettingBinder_, "PrepState", False, DataSourceUpdateMode.OnPropertyChanged)
        End With

        With cboFillingState
            .DataBindings.Clear()
            .DataBindings.Add("SelectedValue", SettingBinder_, "DefaultFillingState", False, DataSourceUpdateMode.OnPropertyChanged)
        End With

        With cboSync
            .DataBindings.Clear()
            .DataBindings.Add("SelectedValue", SettingBinder_, "DefaultSyncCIS", False, DataSourceUpdateMode.OnPropertyChanged)
        End With

    End Sub

    Private Sub LoadTaxStateCombo()

        With cboPrepState
            .DataSource = CType(moDataProvider_.GetStates, BO.BODataView).DataTable
            .DisplayMember = "ShortDescription"
            .ValueMember = "StateID"
        End With

        With cboFillingState
            .DataSource = CType(moDataProvider_.GetStates, BO.BODataView).DataTable
            .DisplayMember = "ShortDescription"
            .ValueMember = "StateID"
        End With

    End Sub

    Private Sub LoadSyncCombo()

        With cboSync
            .DataSource = moDataProvider_.GetYesNoList
            .DisplayMember = "Description"
            .ValueMember = "ID"
        End With

    End Sub

    Private mbOkToClose_ As Boolean = False
    Private mbOkToXout_ As Boolean = False

    Private Sub SaveChanges()
        ' This is set before saving, so it stays True even if SaveSettings throws.
        mbCallerNeedRefresh = True
        ' Text boxes push their values to the object only on validation. This commits the focused
        ' box's pending edit before saving.
        SettingBinder_.CurrencyManager.EndCurrentEdit()
        SettingBO_.SaveSettings()
    End Sub

    Private Sub AskForSaveChanges(ByRef Cancel As Boolean)

        Dim sMessage As String = "Do you want to save changes?"

        If SettingBO_.IsDirty Then
            ' Button3 is Cancel, so pressing Enter keeps the dialog open. No closes without
            ' saving.
            Select Case Windows.Forms.MessageBox.Show(sMessage, "Save", MessageBoxButtons.YesNoCancel, MessageBoxIcon.Question, MessageBoxDefaultButton.Button3)
                Case Windows.Forms.DialogResult.No
                Case Windows.Forms.DialogResult.Cancel
                    Cancel = True
                Case Windows.Forms.DialogResult.Yes
                    SaveChanges()
            End Select
        End If

    End Sub

    Private Sub btnSave_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnSave.Click

        Try
            SaveChanges()
            ' This is set only after a successful save. If SaveSettings throws, a save-only dialog
            ' still cannot be closed.
            mbOkToClose_ = True
            Me.Close()

        Catch ex As Exception
            MessageBox.Show(ex.Message, "Invalid", MessageBoxButtons.OK, MessageBoxIcon.Error)
        End Try

    End Sub

    Private Sub btnClose_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnClose.Click
        Dim bCancel As Boolean
        Try
            AskForSaveChanges(bCancel)
            If bCancel Then Exit Sub
            mbOkToClose_ = True
            Me.Close()
        Catch ex As Exception
            MessageBox.Show(ex.Message, "Invalid", MessageBoxButtons.OK, MessageBoxIcon.Error)
        End Try
    End Sub

    ''' <summary>
    ''' In save-only mode a user close (title-bar X, Alt+F4) is cancelled until Save has set
    ''' mbOkToClose_. Closes from shutdown or the application exiting always pass through.
    ''' </summary>
    Private Sub frmDefaultSettings_FormClosing(ByVal sender As System.Object, ByVal e As System.Windows.Forms.FormClosingEventArgs) Handles MyBase.FormClosing
        Dim bCancel As Boolean = False
        Try
            If mbOkToXout_ AndAlso Not mbOkToClose_ Then
                AskForSaveChanges(bCancel)
                If bCancel Then
                    e.Cancel = bCancel
                    Exit Sub
                End If
            ElseIf Not mbOkToClose_ AndAlso e.CloseReason = CloseReason.UserClosing Then
                e.Cancel = True
            End If
        Catch ex As Exception
            ' On an error, a user close is cancelled so the dialog stays open. Closes started by
            ' the system are not blocked.
            If e.CloseReason = CloseReason.UserClosing Then e.Cancel = True
            MessageBox.Show(ex.Message, "Invalid", MessageBoxButtons.OK, MessageBoxIcon.Error)
        End Try

    End Sub

    Private Sub btnFileLoc_Click(ByVal sender As Object, ByVal e As EventArgs) Handles btnFileLoc.Click
        Dim ofolder As New FolderBrowserDialog
        Dim odrRes As DialogResult
        With ofolder
            .Description = "Select default file location folder"
            .ShowNewFolderButton = True
            .SelectedPath = txtFileLocation.Text
            odrRes = .ShowDialog
            If odrRes = Windows.Forms.DialogResult.OK Then
                txtFileLocation.Text = .SelectedPath
                ' This is set directly because the text binding would only update on validation.
                SettingBO_.DefaultDocumentFolder = .SelectedPath
            End If
            .Dispose()
        End With

    End Sub
End Class
End Namespace
