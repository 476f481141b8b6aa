''' <summary>
''' Changes the filer's Release Track password: old, new and repeated new password go to
''' ReleaseTrack.UpdatePassword; CallerNeedRefresh tells the caller that the password changed.
''' </summary>
Friend Class frmPassword
    Inherits System.Windows.Forms.Form

#Region " Fields "
    Private ReleaseTrackBO_ As BO.ReleaseTrack
    ''' <summary>
    ''' This becomes True only after UpdatePassword returns without throwing, and it stays True
    ''' after that.
    ''' </summary>
    Private CallerNeedRefresh_ As Boolean = False
    Friend WithEvents txtOldPwd As New TextBox
    Friend WithEvents txtNewPwd As New TextBox
    Friend WithEvents txtReNewPwd As New TextBox
    Friend WithEvents btnOK As New Button
    Friend WithEvents btnCancel As New Button
#End Region

    Public Sub New(ByVal RTractBO As BO.ReleaseTrack)
        ReleaseTrackBO_ = RTractBO
        Me.Text = "Change Password"
        Me.FormBorderStyle = FormBorderStyle.FixedDialog
        Me.StartPosition = FormStartPosition.CenterParent
        Me.MaximizeBox = False : Me.MinimizeBox = False
        Me.ClientSize = New Size(330, 140)
        Dim y As Integer = 12
        ' Each pair holds a label text and its text box. Rows are laid out 30 pixels apart from y
        ' = 12, so they sit at 12, 42 and 72, and y ends at 102.
        For Each pair As Object() In New Object()() {New Object() {"Old password:", txtOldPwd}, New Object() {"New password:", txtNewPwd}, New Object() {"Repeat new password:", txtReNewPwd}}
            Me.Controls.Add(New Label With {.Text = CStr(pair(0)), .Location = New Point(12, y + 3), .AutoSize = True})
            With CType(pair(1), TextBox)
                ' Every box hides its characters and is capped at PWD_MAX_LEN.
                .Location = New Point(150, y) : .Width = 165 : .UseSystemPasswordChar = True : .MaxLength = Constants.PWD_MAX_LEN
            End With
            Me.Controls.Add(CType(pair(1), TextBox))
            y += 30
        Next
        btnOK.Text = "OK" : btnOK.Location = New Point(159, y + 6)
        ' Cancel's DialogResult closes the dialog without calling UpdatePassword.
        btnCancel.Text = "Cancel" : btnCancel.Location = New Point(240, y + 6) : btnCancel.DialogResult = DialogResult.Cancel
        Me.Controls.Add(btnOK) : Me.Controls.Add(btnCancel)
        Me.AcceptButton = btnOK : Me.CancelButton = btnCancel
    End Sub

    Public ReadOnly Property CallerNeedRefresh() As Boolean
        Get
            Return CallerNeedRefresh_
        End Get
    End Property

    Private Sub btnOK_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnOK.Click
        Try
            ' All three texts are passed as typed. If the call throws, the message is shown and
            ' the dialog stays open for another try.
            ReleaseTrackBO_.UpdatePassword(txtOldPwd.Text, txtNewPwd.Text, txtReNewPwd.Text)
            CallerNeedRefresh_ = True
            MessageBox.Show("Password changed.", "Change Password", MessageBoxButtons.OK, MessageBoxIcon.Information)
            ' The dialog closes with OK only on this success path.
            Me.DialogResult = DialogResult.OK
        Catch ex As Exception
            MessageBox.Show(ex.Message, "Invalid", MessageBoxButtons.OK, MessageBoxIcon.Error)
        End Try
    End Sub
End Class
