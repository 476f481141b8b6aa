''' <summary>
''' Asks for the number of rows and columns of a new table (Tx14TableToolStrip's Insert Table).
''' </summary>
Public Class frmTblInsert
    Inherits System.Windows.Forms.Form

#Region " Fields "
    ''' <summary>
    ''' Rows are limited to 1–100 and columns to 1–20, both starting at 2; the fields are Friend, so
    ''' the caller reads Value after ShowDialog returns OK.
    ''' </summary>
    Friend WithEvents nudNumRow As New NumericUpDown With {.Minimum = 1, .Maximum = 100, .Value = 2, .Left = 110, .Top = 12, .Width = 60}
    Friend WithEvents nudNumCol As New NumericUpDown With {.Minimum = 1, .Maximum = 20, .Value = 2, .Left = 110, .Top = 42, .Width = 60}
    ''' <summary>
    ''' The buttons' DialogResult closes the form with that result, so no click handlers are needed.
    ''' </summary>
    Private ReadOnly btnOK_ As New Button With {.Text = "OK", .DialogResult = DialogResult.OK, .Left = 12, .Top = 78}
    Private ReadOnly btnCancel_ As New Button With {.Text = "Cancel", .DialogResult = DialogResult.Cancel, .Left = 95, .Top = 78}
#End Region

    Public Sub New()
        Me.Text = "Insert Table"
        Me.FormBorderStyle = FormBorderStyle.FixedDialog
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.StartPosition = FormStartPosition.CenterParent
        Me.ClientSize = New Size(190, 115)
        Me.Controls.AddRange(New Control() {New Label With {.Text = "Rows:", .Left = 12, .Top = 14}, nudNumRow, _
            New Label With {.Text = "Columns:", .Left = 12, .Top = 44}, nudNumCol, btnOK_, btnCancel_})
        ' Enter presses OK and Esc presses Cancel.
        Me.AcceptButton = btnOK_
        Me.CancelButton = btnCancel_
    End Sub
End Class
