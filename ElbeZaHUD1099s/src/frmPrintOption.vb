Imports ElbeZa.HUD.BO

''' <summary>
''' The seller's assurances for the exemption form: all of them true gives the exemption form
''' (SellerExemption), any one false means a 1099-S must be filed (n1099AndCert); Cancel gives None.
''' Option6NASelected: assurance 6 does not apply to the seller.
''' </summary>
Friend Class frmPrintOption
    Inherits System.Windows.Forms.Form

#Region " Fields "
    ''' <summary>
    ''' Stays None unless OK is clicked, so a dialog closed by Cancel or the close box reports None
    ''' to the caller.
    ''' </summary>
    Private SelectedPrintOption_ As PrintBase.PrintType = PrintBase.PrintType.None
    ''' <summary>
    ''' Holds the six assurance boxes in creation order, so index 5 is assurance 6, the box that
    ''' chk6NA disables.
    ''' </summary>
    Private ReadOnly chkAssurances_ As New List(Of CheckBox)
    Friend WithEvents chk6NA As New CheckBox
    Friend WithEvents btnOK As New Button
    Friend WithEvents btnCancel As New Button
#End Region

    Public Sub New()
        Me.Text = "Seller Assurances"
        Me.FormBorderStyle = FormBorderStyle.FixedDialog
        Me.StartPosition = FormStartPosition.CenterParent
        Me.MaximizeBox = False : Me.MinimizeBox = False
        Me.ClientSize = New Size(360, 270)
        Me.Controls.Add(New Label With {.Text = "Check each assurance the seller gives:", .Location = New Point(12, 10), .AutoSize = True})
        For i As Integer = 1 To 6
            ' Each box sits 26 pixels below the one before it: box 1 at y=38 and box 6 at y=168.
            ' chk6NA uses the same formula with i=7 (y=194), indented under box 6.
            Dim chk As New CheckBox With {.Text = "Seller assurance " & i & " is true", .Location = New Point(20, 12 + i * 26), .AutoSize = True}
            chkAssurances_.Add(chk)
            Me.Controls.Add(chk)
        Next
        chk6NA.Text = "Assurance 6 does not apply (N/A)" : chk6NA.Location = New Point(40, 12 + 7 * 26) : chk6NA.AutoSize = True
        btnOK.Text = "OK" : btnOK.Location = New Point(190, 235)
        ' Cancel closes the dialog through its DialogResult and never touches
        ' SelectedPrintOption_, so the result stays None.
        btnCancel.Text = "Cancel" : btnCancel.Location = New Point(272, 235) : btnCancel.DialogResult = DialogResult.Cancel
        Me.Controls.AddRange(New Control() {chk6NA, btnOK, btnCancel})
        Me.AcceptButton = btnOK : Me.CancelButton = btnCancel
    End Sub

    Public ReadOnly Property SelectedPrintOption() As PrintBase.PrintType
        Get
            Return SelectedPrintOption_
        End Get
    End Property

    Public ReadOnly Property Option6NASelected() As Boolean
        Get
            Return chk6NA.Checked
        End Get
    End Property

    Private Sub chk6NA_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles chk6NA.CheckedChanged
        ' btnOK_Click skips a disabled box, so marking assurance 6 as N/A makes it count as given
        ' whether or not it is checked.
        chkAssurances_(5).Enabled = Not chk6NA.Checked
    End Sub

    Private Sub btnOK_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnOK.Click
        ' Starts from the exemption and downgrades if any enabled box is unchecked. For example,
        ' boxes 1-5 checked with 6 as N/A gives SellerExemption, while leaving any one enabled box
        ' unchecked gives n1099AndCert.
        SelectedPrintOption_ = PrintBase.PrintType.SellerExemption
        For Each chk As CheckBox In chkAssurances_
            If chk.Enabled AndAlso Not chk.Checked Then SelectedPrintOption_ = PrintBase.PrintType.n1099AndCert
        Next
        ' Setting DialogResult closes the modal dialog, and the caller then reads
        ' SelectedPrintOption.
        Me.DialogResult = DialogResult.OK
    End Sub
End Class
