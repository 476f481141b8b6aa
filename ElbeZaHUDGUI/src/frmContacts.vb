''' <summary>
''' Modal picker that docks a ucContacts control inside grpContacts and exposes the chosen row
''' through SelectedRow after it closes: OK copies the control's current contact row, while Cancel
''' clears it, so callers treat Nothing as no selection.
''' </summary>
Public Class frmContacts

    Private WithEvents ctrlContacts_ As ucContacts

    Private Sub frmContacts_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load
        ctrlContacts_ = New ucContacts
        ctrlContacts_.Dock = DockStyle.Fill
        grpContacts.Controls.Add(ctrlContacts_)


    End Sub

    Private SelectedRow_ As DataRow = Nothing
    Public ReadOnly Property SelectedRow() As DataRow
        Get
            Return SelectedRow_
        End Get
    End Property

    Private Sub btnCancel_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnCancel.Click
        SelectedRow_ = Nothing
        Me.Close()
    End Sub

    Private Sub btnOK_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnOK.Click
        SelectedRow_ = ctrlContacts_.GetCurrentContactRow
        Me.Close()
    End Sub

End Class
