Imports ElbeZa.SupportNY.BO
Imports ElbeZa.SupportNY.NumericCtl

''' <summary>
''' Builds an amount from per-period parts: each part is converted and added into the total; OK
''' applies the total to the amount, Cancel leaves the amount as it was.
''' </summary>
Public Class frmCalcAmount
    Inherits System.Windows.Forms.Form

#Region " Fields "
    ''' <summary>
    ''' WithEvents lets CalcAmtBO__TotalChanged handle TotalChanged. The form edits the caller's own
    ''' object, so the bindings below change it directly while the dialog is open.
    ''' </summary>
    Private WithEvents CalcAmtBO_ As SupportNYCalcAmount
    Private WithEvents uneNumOfHours As New Infragistics.Win.UltraWinEditors.UltraNumericEditor
    Private WithEvents uneTotal As New Infragistics.Win.UltraWinEditors.UltraNumericEditor
    Private txtNotes As New TextBox
    Private WithEvents btnOK As New Button
    Private WithEvents btnCancel As New Button
#End Region

    Public Sub New(ByVal CalcAmtBO As SupportNYCalcAmount)
        CalcAmtBO_ = CalcAmtBO
        Text = "Calc"
        FormBorderStyle = FormBorderStyle.FixedDialog
        MaximizeBox = False : MinimizeBox = False
        StartPosition = FormStartPosition.CenterParent
        ClientSize = New Size(330, 345)

        ' Parts and Names are parallel arrays: index i pairs a part with its label and its row.
        ' Both must keep the same order and length.
        Dim Parts() As SupportNYNumericAmount = {CalcAmtBO.Annually, CalcAmtBO.SemiAnnually, CalcAmtBO.Quarterly, CalcAmtBO.Monthly, _
                                                 CalcAmtBO.SemiMonthly, CalcAmtBO.BiWeekly, CalcAmtBO.Weekly, CalcAmtBO.Hourly}
        Dim Names() As String = {"Annually", "Semi-Annually", "Quarterly", "Monthly", "Semi-Monthly", "Bi-Weekly", "Weekly", "Hourly"}
        For i As Integer = 0 To Parts.Length - 1
            ' Each row sits 28 pixels below the last. Hourly is i = 7, so its label is at y 15 +
            ' 196 = 211 and its control at 208, the same heights as the hours editor and its label
            ' below.
            Controls.Add(New Label With {.Text = Names(i), .Location = New Point(12, 15 + i * 28), .AutoSize = True})
            ' Hyphens are dropped from the control name, so "Semi-Annually" gives
            ' "ucnSemiAnnually".
            Dim ucn As New ucNumericAmtCtl With {.Name = "ucn" & Names(i).Replace("-", ""), .Location = New Point(110, 12 + i * 28)}
            ucn.MapScreenControls(Parts(i))
            Controls.Add(ucn)
        Next
        uneNumOfHours.SetBounds(205, 208, 40, 21)
        uneNumOfHours.DataBindings.Add("Text", CalcAmtBO_, "NumOfHours")
        Controls.Add(uneNumOfHours)
        Controls.Add(New Label With {.Text = "hrs per week", .Location = New Point(250, 211), .AutoSize = True})
        Controls.Add(New Label With {.Text = "Total", .Location = New Point(12, 245), .AutoSize = True})
        uneTotal.SetBounds(110, 242, 87, 21)
        ' The total is never typed in. It comes only from the object, through MapTotalControl.
        uneTotal.ReadOnly = True
        uneTotal.FormatString = "#,##0"
        Controls.Add(uneTotal)
        ' Shows the current total at once, before any TotalChanged arrives.
        MapTotalControl()
        Controls.Add(New Label With {.Text = "Notes", .Location = New Point(12, 275), .AutoSize = True})
        txtNotes.SetBounds(110, 272, 205, 21)
        txtNotes.DataBindings.Add("Text", CalcAmtBO_, "Notes")
        Controls.Add(txtNotes)
        btnOK.Text = "&OK" : btnOK.SetBounds(130, 308, 85, 27)
        btnCancel.Text = "&Cancel" : btnCancel.SetBounds(230, 308, 85, 27)
        Controls.AddRange(New Control() {btnOK, btnCancel})
        ' Enter and Esc go through the same Click handlers, so Esc also closes without
        ' ApplyChanges.
        AcceptButton = btnOK : CancelButton = btnCancel
    End Sub

    Private Sub MapTotalControl()
        uneTotal.Value = CalcAmtBO_.Total
    End Sub

    Private Sub CalcAmtBO__TotalChanged(ByVal sender As Object, ByVal e As EventArgs) Handles CalcAmtBO_.TotalChanged
        MapTotalControl()
    End Sub

    Private Sub btnOK_Click(ByVal sender As Object, ByVal e As EventArgs) Handles btnOK.Click
        ' Only OK applies the total; Cancel closes without calling ApplyChanges.
        Me.ValidateChildren()
        ' ValidateChildren above pushes pending edits from the bound controls, such as hours and
        ' notes, into the object before ApplyChanges reads it.
        CalcAmtBO_.ApplyChanges()
        Me.Close()
    End Sub

    Private Sub btnCancel_Click(ByVal sender As Object, ByVal e As EventArgs) Handles btnCancel.Click
        Me.Close()
    End Sub

    Private Sub uneNumOfHours_GotFocus(ByVal sender As Object, ByVal e As EventArgs) Handles uneNumOfHours.GotFocus
        ' Selecting on focus makes typing replace the old hours instead of adding to them.
        uneNumOfHours.SelectAll()
    End Sub
End Class
