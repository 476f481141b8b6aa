Imports ElbeZa.HUD.BO

Namespace Forms

    ''' <summary>
    ''' The payoff calculator of lines 504/505: the payoff control on a working copy of the mortgage
    ''' company; OK writes the copy back, which posts the final amount to line 504 or 505.
    ''' </summary>
    Public Class frmMorPayoffCalc
        Inherits System.Windows.Forms.Form

#Region " Fields "
        ''' <summary>
        ''' The caller's object; the shown code touches it only by passing it to SaveToMainCache on
        ''' OK, so Cancel or closing the dialog leaves it unchanged.
        ''' </summary>
        Private MortCompanyBO_ As MortgageCompany
        Private WorkingCopy_ As MortgageCompany
        Private WithEvents btnOK_ As New Button
        Private WithEvents btnCancel_ As New Button
#End Region

        Public Sub New(ByVal PurchaseBO As Purchase, ByVal MortCompanyBO As MortgageCompany)
            MortCompanyBO_ = MortCompanyBO
            ' The copy is built on the same purchase and then filled from the source, so edits
            ' made in the calculator land only on WorkingCopy_.
            WorkingCopy_ = New MortgageCompany(PurchaseBO)
            WorkingCopy_.CopyDataFromSourceObject(MortCompanyBO)

            Dim Calculator As New ucMortPayoffCalc(WorkingCopy_, PurchaseBO)
            Calculator.Dock = DockStyle.Fill
            Dim Buttons As New FlowLayoutPanel
            Buttons.Dock = DockStyle.Bottom
            Buttons.FlowDirection = FlowDirection.RightToLeft
            Buttons.Height = 36
            btnCancel_.Text = "Cancel"
            btnOK_.Text = "OK"
            ' With RightToLeft flow the first control added sits at the right edge, so Cancel is
            ' rightmost and OK lies to its left.
            Buttons.Controls.Add(btnCancel_)
            Buttons.Controls.Add(btnOK_)
            Controls.Add(Calculator)
            Controls.Add(Buttons)
            Text = "Mortgage Payoff Calculator"
            AcceptButton = btnOK_
            CancelButton = btnCancel_
            FormBorderStyle = FormBorderStyle.FixedDialog
            StartPosition = FormStartPosition.CenterParent
            MinimizeBox = False
            MaximizeBox = False
            ' Width is at least 480; for example, a 400x300 calculator gives a 480x336 client
            ' area, 36 being the button strip.
            ClientSize = New Size(Math.Max(Calculator.Width, 480), Calculator.Height + Buttons.Height)
        End Sub

        Private Sub btnOK__Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnOK_.Click
            ' If saving throws, DialogResult stays unset, so the dialog stays open with the
            ' message and the user can correct or cancel.
            Try
                WorkingCopy_.SaveToMainCache(MortCompanyBO_)
                DialogResult = DialogResult.OK
            Catch ex As Exception
                MessageBox.Show(ex.Message, "Invalid", MessageBoxButtons.OK, MessageBoxIcon.Error)
            End Try
        End Sub

        Private Sub btnCancel__Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnCancel_.Click
            DialogResult = DialogResult.Cancel
        End Sub

    End Class

End Namespace
