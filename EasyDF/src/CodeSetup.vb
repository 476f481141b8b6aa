''' <summary>
''' Activation: the product ID is sent to the activation service, which answers with the owner,
''' serial and key; they are saved for clsMain to check.
''' </summary>
Public Class CodeSetup
    Inherits System.Windows.Forms.Form

    Private Const ProductID_Length As Integer = 5

#Region " Fields "
    Private mbNeedCallerRefresh As Boolean
    Private WithEvents txtProductID As New TextBox
    Private WithEvents btnDownload As New Button
    Private WithEvents btnExit As New Button
#End Region

    Public Sub New()
        Text = "Divorce Financials Activation"
        FormBorderStyle = FormBorderStyle.FixedDialog
        MaximizeBox = False : MinimizeBox = False
        StartPosition = FormStartPosition.CenterParent
        ClientSize = New Size(360, 110)
        Dim lbl As New Label With {.Text = "Product ID:", .Location = New Point(12, 18), .AutoSize = True}
        txtProductID.SetBounds(100, 15, 120, 20)
        txtProductID.MaxLength = 10
        btnDownload.Text = "Activate" : btnDownload.SetBounds(100, 60, 110, 27)
        btnExit.Text = "Close" : btnExit.SetBounds(230, 60, 110, 27)
        Controls.AddRange(New Control() {lbl, txtProductID, btnDownload, btnExit})
        AcceptButton = btnDownload : CancelButton = btnExit
    End Sub

    Public ReadOnly Property NeedRefresh() As Boolean
        Get
            Return mbNeedCallerRefresh
        End Get
    End Property

    ''' <summary>Activates with the code of a product ID (also a renewal code); saves it when the service gives one with status A.</summary>
    Public Function ImportSetupCode(ByVal ProductID As String) As Boolean
        Dim Code As CISKey.wsPCA.ProductCode
        ' Any service error, its refusal among them, is replaced by one generic message, as 081 does.
        Try
            Code = clsMain.ActivationService().DownloadCode(ProductID, CISKey.wsPCA.ValdaLorProductLine.EDF)
        Catch ex As Exception
            Throw New Exception("Unsuccessful. Either web connection not present or product ID is inactive.")
        End Try
        If Code Is Nothing Then Return False
        If Code.Status Is Nothing OrElse Code.Status.Trim.ToUpper <> "A" Then Throw New Exception("This Product ID has already been used or is invalid.")
        Call New clsMain().SaveSetupCode(ProductID, Code.OwnerName, Code.SerialNum, Code.ProductKey)
        mbNeedCallerRefresh = True
        Return True
    End Function

    Private Sub btnDownload_Click(ByVal sender As Object, ByVal e As EventArgs) Handles btnDownload.Click
        If txtProductID.Text.Trim.Length <> ProductID_Length Then
            MessageBox.Show("Invalid product ID entered.", Me.Text, MessageBoxButtons.OK, MessageBoxIcon.Information)
            Return
        End If
        Try
            Cursor.Current = Cursors.WaitCursor
            ImportSetupCode(txtProductID.Text.Trim)
            Me.Close()
        Catch ex As Exception
            Cursor.Current = Cursors.Default
            MessageBox.Show(ex.Message, "Error", MessageBoxButtons.OK, MessageBoxIcon.Error)
        Finally
            Cursor.Current = Cursors.Default
        End Try
    End Sub

    Private Sub btnExit_Click(ByVal sender As Object, ByVal e As EventArgs) Handles btnExit.Click
        Me.Close()
    End Sub
End Class
