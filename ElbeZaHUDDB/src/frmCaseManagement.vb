Public Class frmCaseManagement

    Private CtrlHudDB_ As HudDB

    Private Sub frmCaseManagement_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        ' Built at load, so it exists when FormClosing asks it to save.
        CtrlHudDB_ = New HudDB
        CtrlHudDB_.Dock = DockStyle.Fill
        Me.pnlMain_.Controls.Add(CtrlHudDB_)
    End Sub

    Private Sub btnClose_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnClose.Click
        Me.Close()
    End Sub

    Private Sub frmCaseMgmt_FormClosing(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosingEventArgs) Handles Me.FormClosing
        '1. Save the Edit Values on the Case Id User Control before closing the form
        Try
            ' A failed save cancels the close and shows the error, keeping unsaved edits open.
            CtrlHudDB_.SaveData()
        Catch ex As Exception
            '2. Cancel the Event if an exception is thrown
            e.Cancel = True
            MessageBox.Show(ex.Message, "Invalid", MessageBoxButtons.OK)
        End Try

    End Sub
End Class
