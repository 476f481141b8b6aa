''' <summary>
''' The print preview window of a merged CIS document (ucTextControl): print, save as PDF or RTF,
''' close. Ported from the SupportAZ print preview.
''' </summary>
Public Class frmTextControl
    Inherits System.Windows.Forms.Form

#Region " Fields "
    Private WithEvents textCtrl_ As ucTextControl
    Private Manager_ As BO.CaseManager
    Private WithEvents tsMain_ As New ToolStrip
    Friend WithEvents tsPrint_ As New ToolStripButton("Print")
    Friend WithEvents tsSaveRTF As New ToolStripButton("Save as RTF")
    Friend WithEvents tsSavePDF_ As New ToolStripButton("Save as PDF")
    Friend WithEvents tsClose As New ToolStripButton("Close")
#End Region

    ''' <summary>The text control is created by the caller and docked into this form.</summary>
    Public Sub New(ByVal textCtrl As ucTextControl, ByVal Manager As BO.CaseManager)
        Manager_ = Manager
        textCtrl_ = textCtrl
        Text = "Print Preview"
        Size = New Size(900, 700)
        StartPosition = FormStartPosition.CenterParent
        ' With KeyPreview on, Ctrl+P reaches the form's KeyDown handler even while the text
        ' control has focus.
        KeyPreview = True
        tsMain_.Items.AddRange(New ToolStripItem() {tsPrint_, tsSaveRTF, tsSavePDF_, tsClose})
        textCtrl_.Dock = DockStyle.Fill
        Controls.Add(textCtrl_)
        ' The toolstrip is added after the fill-docked text control, so it sits further back in
        ' the z-order and is docked first. It takes its top strip, and the text control fills only
        ' the space left below it.
        Controls.Add(tsMain_)
    End Sub

    Private Sub tsPrint__Click(ByVal sender As Object, ByVal e As EventArgs) Handles tsPrint_.Click
        Try
            ' Print opens a dialog covering every page of the merged document and prints only on
            ' OK. Any error is shown in a message box rather than escaping the click.
            textCtrl_.Print()
        Catch ex As Exception
            MessageBox.Show(ex.Message, "Error", MessageBoxButtons.OK, MessageBoxIcon.Error)
        End Try
    End Sub

    Private Sub tsClose_Click(ByVal sender As Object, ByVal e As EventArgs) Handles tsClose.Click
        Me.Close()
    End Sub

    ''' <summary>A blank file name (cancelled) skips the save.</summary>
    Private Sub tsSave_Click(ByVal sender As Object, ByVal e As EventArgs) Handles tsSavePDF_.Click, tsSaveRTF.Click
        Try
            ' Both save buttons share this handler, and the sender picks the file type and, below,
            ' the save method.
            Dim fileName As String = GetFileName(If(sender Is tsSavePDF_, ExternalFileType.PDF, ExternalFileType.RTF))
            If fileName.Trim.Length > 0 Then
                Cursor.Current = Cursors.WaitCursor
                If sender Is tsSavePDF_ Then textCtrl_.SaveAsPDF(fileName) Else textCtrl_.SaveAsRTF(fileName)
                MessageBox.Show(fileName & " created successfully.")
            End If
        Catch ex As Exception
            MessageBox.Show(ex.Message, "Error", MessageBoxButtons.OK, MessageBoxIcon.Error)
        Finally
            ' Finally resets the cursor after a save, a failed save or a blank file name.
            Cursor.Current = Cursors.Default
        End Try
    End Sub

    Private Sub frmTextControl_KeyDown(ByVal sender As Object, ByVal e As KeyEventArgs) Handles Me.KeyDown
        ' Ctrl+P reuses the print button handler, so errors are reported the same way.
        If e.Control AndAlso e.KeyCode = Keys.P Then tsPrint__Click(sender, e)
    End Sub

End Class
