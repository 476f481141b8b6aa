''' <summary>
''' The ledger's sub-account number dialog (the layout is ElbeZaHUD's), on the HUD ledger (BO Ledger).
''' Init shows it and returns when it closes; CallerNeedRefresh tells whether a new number was
''' saved.
''' </summary>
Public Class SubAcctNumEditor

#Region " Fields "
    Private LedgerBO_ As ElbeZa.HUD.BO.Ledger
    Private mbCallerNeedRefresh As Boolean
    Private mbDataChanged As Boolean
#End Region

    Public Sub Init(ByVal LedgerBO As ElbeZa.HUD.BO.Ledger)
        LedgerBO_ = LedgerBO
        txtSubAcctNo.Text = LedgerBO_.SubAccountNum
        ' Setting the text above raises TextChanged, which sets the flag; clearing it here lets an
        ' unedited dialog close without asking to save.
        mbDataChanged = False
        ' ShowDialog blocks until the form closes, so CallerNeedRefresh is meaningful only after
        ' Init returns.
        Me.ShowDialog()
    End Sub

    Public ReadOnly Property CallerNeedRefresh() As Boolean
        Get
            Return mbCallerNeedRefresh
        End Get
    End Property

    Private Sub SaveChanges()
        If mbDataChanged Then
            ' If the business object rejects the text, the flag stays set, and btnSave_Click shows
            ' the message and leaves the dialog open.
            LedgerBO_.SubAccountNum = txtSubAcctNo.Text
            mbCallerNeedRefresh = True
            mbDataChanged = False
        End If
    End Sub

    Private Sub btnSave_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnSave.Click
        Try
            SaveChanges()
            Me.Close()
        Catch ex As Exception
            MessageBox.Show(ex.Message, "Invalid", MessageBoxButtons.OK, MessageBoxIcon.Error)
        End Try
    End Sub

    Private Sub btnCancel_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnCancel.Click
        ' Clearing the flag first keeps FormClosing from prompting, so Cancel discards the edit.
        mbDataChanged = False
        Me.Close()
    End Sub

    Private Sub txtSubAcctNo_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles txtSubAcctNo.TextChanged
        mbDataChanged = True
    End Sub

    Private Sub SubAcctNumEditor_FormClosing(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosingEventArgs) Handles Me.FormClosing
        ' The flag is still set here only when the form closes other than by Save or Cancel; the
        ' default answer is No.
        If mbDataChanged AndAlso MessageBox.Show("Do you want to save changes before closing?", "Save Changes", MessageBoxButtons.YesNo, MessageBoxIcon.Question, MessageBoxDefaultButton.Button2) = DialogResult.Yes Then
            SaveChanges()
        End If
    End Sub

End Class
