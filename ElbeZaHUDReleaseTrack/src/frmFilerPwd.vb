''' <summary>
''' Asks the filer's Release Track password before an order is submitted or opened for editing;
''' hosts ucFilerPwd. SubmitClicked, FilerPasswrod and RememberMe hold the answer.
''' </summary>
Public Class frmFilerPwd
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' PwdFor changes only the captions: Submit gives the title "Submit Order" and a "Submit"
    ''' button, while Edit gives "Edit Order" and "OK".
    ''' </summary>
    Public Enum PwdFor
        Edit
        Submit
    End Enum

#Region " Fields "
    ''' <summary>
    ''' Only the Submit button's click sets this to True. Cancel, Escape or the close box leave it
    ''' False, which is what callers check after ShowDialog returns.
    ''' </summary>
    Private SubmitClicked_ As Boolean = False
    Private WithEvents ucPwd_ As ucFilerPwd
    Friend WithEvents btnSubmit As New Button
    Friend WithEvents btnCancel As New Button
#End Region

    Public Sub New(ByVal RTractBO As BO.ReleaseTrack, ByVal Purpose As PwdFor)
        ucPwd_ = New ucFilerPwd(RTractBO)
        Me.Text = If(Purpose = PwdFor.Submit, "Submit Order", "Edit Order")
        Me.FormBorderStyle = FormBorderStyle.FixedDialog
        Me.StartPosition = FormStartPosition.CenterParent
        Me.MaximizeBox = False : Me.MinimizeBox = False
        ucPwd_.Location = New Point(0, 0)
        ' The width is at least 200 and the height leaves 40 pixels for the button row. For
        ' example, a 150x100 child gives a 200x140 client area.
        Me.ClientSize = New Size(Math.Max(ucPwd_.Width, 200), ucPwd_.Height + 40)
        btnSubmit.Text = If(Purpose = PwdFor.Submit, "Submit", "OK")
        ' Both buttons are placed 8 pixels below the child: Submit starts 170 pixels and Cancel 85
        ' pixels from the right edge.
        btnSubmit.Location = New Point(Me.ClientSize.Width - 170, ucPwd_.Height + 8)
        btnCancel.Text = "Cancel" : btnCancel.DialogResult = DialogResult.Cancel
        btnCancel.Location = New Point(Me.ClientSize.Width - 85, ucPwd_.Height + 8)
        Me.Controls.AddRange(New Control() {ucPwd_, btnSubmit, btnCancel})
        Me.AcceptButton = btnSubmit : Me.CancelButton = btnCancel
    End Sub

    Public ReadOnly Property SubmitClicked() As Boolean
        Get
            Return SubmitClicked_
        End Get
    End Property

    Public ReadOnly Property FilerPasswrod() As String
        Get
            Return ucPwd_.txtPwd.Text
        End Get
    End Property

    Public ReadOnly Property RememberMe() As Boolean
        Get
            Return ucPwd_.chkRememberMe.Checked
        End Get
    End Property

    Private Sub btnSubmit_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnSubmit.Click
        SubmitClicked_ = True
        ' Setting DialogResult closes the modal dialog, so ShowDialog returns OK.
        Me.DialogResult = DialogResult.OK
    End Sub
End Class
