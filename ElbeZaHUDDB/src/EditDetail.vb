''' <summary>
''' Edits one record in a dialog: for a contact it shows ContactDetail with Save and Cancel.
''' Afterwards CallerNeedRefresh (saved), TreeNeedRefresh (categories changed) and NewRecID
''' (the new contact's ID) tell the caller what to reload.
''' </summary>
Public Class EditDetail
    Inherits System.Windows.Forms.Form

    Public Enum EditType
        Contact
    End Enum

#Region " Fields "
    Private CallerNeedRefresh_ As Boolean = False
    Private TreeNeedRefresh_ As Boolean = False
    Private NewRecID_ As Guid = Guid.Empty
    Private WithEvents ContactDetail_ As ContactDetail
    Friend WithEvents btnSave As New Button
    Friend WithEvents btnCancel As New Button
#End Region

    Public ReadOnly Property CallerNeedRefresh() As Boolean
        Get
            Return CallerNeedRefresh_
        End Get
    End Property

    Public ReadOnly Property TreeNeedRefresh() As Boolean
        Get
            Return TreeNeedRefresh_
        End Get
    End Property

    Public ReadOnly Property NewRecID() As Guid
        Get
            Return NewRecID_
        End Get
    End Property

    ''' <summary>
    ''' Shows the record modally; returns when the dialog closes.
    ''' </summary>
    Public Sub Init(ByVal Type As EditType, ByVal ContactBO As BO.Contact, ByVal ContactID As Guid)
        ContactDetail_ = New ContactDetail
        ContactDetail_.Init(ContactBO, ContactID)
        Me.Text = If(ContactID = Guid.Empty, "Add Contact", "Edit Contact")
        Me.FormBorderStyle = FormBorderStyle.FixedDialog
        Me.StartPosition = FormStartPosition.CenterParent
        Me.MaximizeBox = False : Me.MinimizeBox = False
        Me.ClientSize = New Size(ContactDetail_.Width, ContactDetail_.Height + 40)
        btnSave.Text = "Save" : btnSave.Location = New Point(Me.ClientSize.Width - 170, ContactDetail_.Height + 8)
        btnCancel.Text = "Cancel" : btnCancel.Location = New Point(Me.ClientSize.Width - 85, ContactDetail_.Height + 8)
        Me.Controls.AddRange(New Control() {ContactDetail_, btnSave, btnCancel})
        Me.ShowDialog()
        TreeNeedRefresh_ = ContactDetail_.ContactCategoryNeedRefresh
    End Sub

    Private Sub btnSave_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnSave.Click
        Try
            ContactDetail_.Save(NewRecID_, False)
            CallerNeedRefresh_ = True
            Me.DialogResult = DialogResult.OK
        Catch ex As Exception
            MessageBox.Show(ex.Message, "Invalid", MessageBoxButtons.OK, MessageBoxIcon.Stop)
        End Try
    End Sub

    Private Sub btnCancel_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnCancel.Click
        ContactDetail_.Cancel()
        Me.DialogResult = DialogResult.Cancel
    End Sub

    Private Sub EditDetail_FormClosing(ByVal sender As Object, ByVal e As FormClosingEventArgs) Handles Me.FormClosing
        If Me.DialogResult <> DialogResult.OK AndAlso Me.DialogResult <> DialogResult.Cancel Then ContactDetail_.Cancel()
    End Sub
End Class
