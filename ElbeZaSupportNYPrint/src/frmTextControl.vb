Imports ElbeZa.SupportNY.BO

''' <summary>The print preview: the merged documents with Print, Save as PDF and Close.</summary>
Public Class frmTextControl
    Inherits System.Windows.Forms.Form

#Region " Fields "
    Private TextCtrl_ As ucTextControl
    Private Manager_ As CaseManager
    Private WithEvents ToolStrip_ As New ToolStrip
#End Region

    Public Sub New(ByVal TextCtrl As ucTextControl, ByVal Manager As CaseManager)
        TextCtrl_ = TextCtrl
        Manager_ = Manager
        Text = "Print Preview"
        Size = New Size(900, 750)
        StartPosition = FormStartPosition.CenterParent
        TextCtrl_.Dock = DockStyle.Fill
        Controls.Add(TextCtrl_)
        ' Items are named, and the click handler switches on these names rather than on the text
        ' shown.
        ToolStrip_.Items.Add("Print").Name = "Print"
        ToolStrip_.Items.Add("Save as PDF").Name = "PDF"
        ToolStrip_.Items.Add("Close").Name = "Close"
        Controls.Add(ToolStrip_)
    End Sub

    ''' <summary>
    ''' One handler serves all three items, and an error from printing or saving is shown in a
    ''' message box while the preview stays open.
    ''' </summary>
    Private Sub ToolStrip__ItemClicked(ByVal sender As Object, ByVal e As ToolStripItemClickedEventArgs) Handles ToolStrip_.ItemClicked
        Try
            Select Case e.ClickedItem.Name
                Case "Print"
                    TextCtrl_.Print()
                Case "PDF"
                    ' DefaultExt adds ".pdf" to a name typed without an extension, and cancelling
                    ' the dialog writes nothing.
                    Using Dialog As New SaveFileDialog With {.Filter = "PDF files (*.pdf)|*.pdf", .DefaultExt = "pdf"}
                        If Dialog.ShowDialog() = DialogResult.OK Then TextCtrl_.SaveAsPDF(Dialog.FileName)
                    End Using
                Case "Close"
                    Me.Close()
            End Select
        Catch ex As Exception
            MessageBox.Show(ex.Message, "Error", MessageBoxButtons.OK, MessageBoxIcon.Error)
        End Try
    End Sub
End Class
