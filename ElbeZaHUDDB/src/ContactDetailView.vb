''' <summary>
''' The read-only contact details under the contact grid; ContactGrid binds each box to the
''' grid's current row.
''' </summary>
Public Class ContactDetailView
    Inherits System.Windows.Forms.UserControl

#Region " Fields "
    Friend txtName As New TextBox
    Friend txtCompany As New TextBox
    Friend txtEmail As New TextBox
    Friend mskPhone As New TextBox
    Friend mskFax As New TextBox
    Friend txtAddress1 As New TextBox
    Friend txtAddress2 As New TextBox
    Friend txtCity As New TextBox
    Friend txtState As New TextBox
    Friend txtZip As New TextBox
    Friend txtTaxID As New TextBox
    Friend txtNotes As New TextBox
#End Region

    Public Sub New()
        Dim layout As New TableLayoutPanel With {.Dock = DockStyle.Fill, .ColumnCount = 4, .AutoScroll = True}
        Dim boxes As Object() = {"Name:", txtName, "Address 1:", txtAddress1, "Company:", txtCompany, "Address 2:", txtAddress2, _
            "Email:", txtEmail, "City:", txtCity, "Phone:", mskPhone, "State:", txtState, "Fax:", mskFax, "Zip:", txtZip, _
            "Tax ID:", txtTaxID, "Notes:", txtNotes}
        For i As Integer = 0 To boxes.Length - 1 Step 2
            layout.Controls.Add(New Label With {.Text = CStr(boxes(i)), .AutoSize = True, .Anchor = AnchorStyles.Left})
            With CType(boxes(i + 1), TextBox)
                .ReadOnly = True
                .Width = 220
            End With
            layout.Controls.Add(CType(boxes(i + 1), TextBox))
        Next
        Me.Controls.Add(layout)
    End Sub
End Class
