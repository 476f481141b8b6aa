''' <summary>
''' Asks the filer's tax ID, password and a date range, and gets the filer's 1099-S submissions
''' from the service (Filer1099sData) when Is1099sDataRetSuccessful.
''' </summary>
Public Class frmFiler1099sRpt
    Inherits System.Windows.Forms.Form

#Region " Fields "
    ''' <summary>
    ''' Kept only to make the service call in btnOK_Click; the tax ID box is prefilled from its
    ''' filer.
    ''' </summary>
    Private _1099sBO_ As BO._1099s
    ''' <summary>
    ''' Stays Nothing until btnOK_Click stores a result, so Is1099sDataRetSuccessful is false after
    ''' a cancel or a failed call.
    ''' </summary>
    Private Filer1099sData_ As DataTable = Nothing
    Friend WithEvents txtTaxID As New TextBox
    Friend WithEvents txtPwd As New TextBox
    Friend WithEvents dtFrom As New DateTimePicker
    Friend WithEvents dtTo As New DateTimePicker
    Friend WithEvents btnOK As New Button
    Friend WithEvents btnCancel As New Button
#End Region

    Public Sub New(ByVal _1099sBO As BO._1099s)
        _1099sBO_ = _1099sBO
        Me.Text = "1099-S Submission Report"
        Me.FormBorderStyle = FormBorderStyle.FixedDialog
        Me.StartPosition = FormStartPosition.CenterParent
        Me.MaximizeBox = False : Me.MinimizeBox = False
        Me.ClientSize = New Size(330, 170)
        dtFrom.Format = DateTimePickerFormat.Short : dtTo.Format = DateTimePickerFormat.Short
        ' From starts at January 1 of the current year; To keeps the picker's default value.
        dtFrom.Value = New Date(Today.Year, 1, 1)
        txtTaxID.Text = _1099sBO.FilerBO.FedID
        txtPwd.UseSystemPasswordChar = True : txtPwd.MaxLength = Constants.PWD_MAX_LEN
        Dim y As Integer = 12
        ' Each pair is a label text and its control. Rows are 30 px apart, so after the four rows
        ' y is 132 and the buttons sit at 138.
        For Each pair As Object() In New Object()() {New Object() {"Tax ID:", txtTaxID}, New Object() {"Password:", txtPwd}, New Object() {"From:", dtFrom}, New Object() {"To:", dtTo}}
            Me.Controls.Add(New Label With {.Text = CStr(pair(0)), .Location = New Point(12, y + 3), .AutoSize = True})
            With CType(pair(1), Control)
                .Location = New Point(120, y) : .Width = 195
            End With
            Me.Controls.Add(CType(pair(1), Control))
            y += 30
        Next
        btnOK.Text = "OK" : btnOK.Location = New Point(159, y + 6)
        ' Cancel closes the dialog through its DialogResult. OK has none, so the dialog stays open
        ' until btnOK_Click sets the result.
        btnCancel.Text = "Cancel" : btnCancel.Location = New Point(240, y + 6) : btnCancel.DialogResult = DialogResult.Cancel
        Me.Controls.Add(btnOK) : Me.Controls.Add(btnCancel)
        Me.AcceptButton = btnOK : Me.CancelButton = btnCancel
    End Sub

    Public ReadOnly Property Is1099sDataRetSuccessful() As Boolean
        Get
            Return Filer1099sData_ IsNot Nothing
        End Get
    End Property

    Public ReadOnly Property Filer1099sData() As DataTable
        Get
            Return Filer1099sData_
        End Get
    End Property

    ''' <summary>
    ''' Joins the two short dates with " and ", in the current culture's date format.
    ''' </summary>
    Public ReadOnly Property DateRange1099s() As String
        Get
            Return dtFrom.Value.ToShortDateString & " and " & dtTo.Value.ToShortDateString
        End Get
    End Property

    Private Sub btnOK_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnOK.Click
        Try
            ' .Date drops the time part, so both ends are passed at midnight. If the call throws,
            ' the error is shown, the dialog stays open and the previous table is kept.
            Filer1099sData_ = _1099sBO_.GetFiler1099sSubmissionData(txtTaxID.Text, txtPwd.Text, dtFrom.Value.Date, dtTo.Value.Date)
            Me.DialogResult = DialogResult.OK
        Catch ex As Exception
            MessageBox.Show(ex.Message, "Error", MessageBoxButtons.OK, MessageBoxIcon.Error)
        End Try
    End Sub
End Class
