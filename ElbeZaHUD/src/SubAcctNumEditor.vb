' Edits a client's sub-account number in a modal dialog through one bound text box. Init points a
' binding source at the client's data table, binds the box and shows the form. Typing sets a dirty
' flag. Save commits the edit and updates the client object. Cancel or closing the form offers to
' save if anything changed, and otherwise discards the edit.
Imports Elbeza.Data.HUD
Public Class SubAcctNumEditor

    Private ClientBO_ As ElbeZa.Ledger.BO.Client
    Private WithEvents MainBinderSource As BindingSource
    Private mbCallerNeedRefresh As Boolean
    Private mbDataChanged As Boolean

    Public Sub Init(ByVal ClientBO As ElbeZa.Ledger.BO.Client)

        ClientBO_ = ClientBO

        ' The binding source is created only once, so a repeated Init reuses it and just repoints
        ' its data source.
        If MainBinderSource Is Nothing Then
            MainBinderSource = New BindingSource
        End If

        MainBinderSource.DataSource = ClientBO.DataTable
        MapScreenControl()

        Me.ShowDialog()

    End Sub

#Region "User Interface Functions"

    Private Sub MapScreenControl()

        With txtSubAcctNo
            ' Clearing first keeps repeated Init calls from stacking a second binding on Text.
            .DataBindings.Clear()
            .DataBindings.Add(New Binding("Text", MainBinderSource, "subAcctNo"))
        End With

        'reset dirty flag
        mbDataChanged = False
    End Sub
#End Region

#Region "Data Functions"

    Private Sub AskForSaveCurrentChanges()

        If mbDataChanged = True Then

            ' Button2 makes No the default, so pressing Enter discards the edit.
            If MessageBox.Show("Do you want to save changes before closing?", _
            "Save Changes", _
            MessageBoxButtons.YesNo, _
            MessageBoxIcon.Question, _
            MessageBoxDefaultButton.Button2) = Windows.Forms.DialogResult.Yes Then
                SaveChanges()
            Else
                CancelChanges()
            End If

            ' Clearing the flag means the FormClosing raised by the later Close does not ask
            ' again.
            mbDataChanged = False

        Else
            CancelChanges()
        End If
    End Sub

    Private Sub CancelChanges()
        If Not MainBinderSource.Current Is Nothing Then
            MainBinderSource.CurrencyManager.CancelCurrentEdit()
        End If
    End Sub

    Private Sub SaveChanges()
        If mbDataChanged = True Then
            ' Pushes the typed value into the current row, so Update sees it.
            MainBinderSource.CurrencyManager.EndCurrentEdit()
            ClientBO_.Update()
            ' If Update throws, this is skipped and the flag stays set.
            mbDataChanged = False
        End If
    End Sub
#End Region

#Region "Event Functions"

    Private Sub btnSave_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnSave.Click
        Try
            SaveChanges()
            ' Close raises FormClosing, which finds the flag cleared and only cancels the
            ' already-ended edit.
            Me.Close()

        Catch ex As Exception
            MessageBox.Show(ex.Message, "Invalid", MessageBoxButtons.OK, MessageBoxIcon.Error)
        End Try
    End Sub

    Private Sub btnCancel_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnCancel.Click
        Try
            AskForSaveCurrentChanges()
            Me.Close()

        Catch ex As Exception
            MessageBox.Show(ex.Message, "Invalid", MessageBoxButtons.OK, MessageBoxIcon.Error)
        End Try
    End Sub

    Private Sub txtSubAcctNo_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles txtSubAcctNo.TextChanged
        mbDataChanged = True
    End Sub

    Private Sub SubAcctNumEditor_FormClosing(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosingEventArgs) Handles Me.FormClosing
        Try
            AskForSaveCurrentChanges()
        Catch ex As Exception
            ' Keeps the dialog open when a save chosen from the prompt fails.
            e.Cancel = True
            MessageBox.Show(ex.Message, "Invalid", MessageBoxButtons.OK, MessageBoxIcon.Error)
        End Try
    End Sub

#End Region
End Class
