''' <summary>
''' Activation: the product ID is sent to the activation service, which answers with the owner,
''' serial and key; or the code is typed in by hand. Either is saved for clsMain to check.
''' </summary>
Public Class CodeSetup
    Inherits System.Windows.Forms.Form

    Private Const ProductID_Length As Integer = 5

#Region " Fields "
    Private mbNeedCallerRefresh As Boolean
    Private WithEvents txtProductID As New TextBox
    Private WithEvents txtOwner As New TextBox
    Private WithEvents txtSerial As New TextBox
    Private WithEvents txtKey As New TextBox
    Private WithEvents btnDownload As New Button
    Private WithEvents btnSave As New Button
    Private WithEvents btnExit As New Button
#End Region

    Public Sub New()
        Text = "EzSupport-AZ Activation"
        FormBorderStyle = FormBorderStyle.FixedDialog
        MaximizeBox = False : MinimizeBox = False
        StartPosition = FormStartPosition.CenterParent
        ClientSize = New Size(400, 200)
        Dim y As Integer = 15
        For Each Pair As Object() In New Object()() {New Object() {"Product ID:", txtProductID}, New Object() {"Owner:", txtOwner}, _
                                                     New Object() {"Serial:", txtSerial}, New Object() {"Key:", txtKey}}
            Controls.Add(New Label With {.Text = CStr(Pair(0)), .Location = New Point(12, y + 3), .AutoSize = True})
            CType(Pair(1), TextBox).SetBounds(100, y, 280, 20)
            Controls.Add(CType(Pair(1), Control))
            y += 30
        Next
        btnDownload.Text = "Activate" : btnDownload.SetBounds(100, 160, 85, 27)
        btnSave.Text = "Save" : btnSave.SetBounds(195, 160, 85, 27)
        btnExit.Text = "Close" : btnExit.SetBounds(290, 160, 85, 27)
        Controls.AddRange(New Control() {btnDownload, btnSave, btnExit})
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
            Code = clsMain.ActivationService().DownloadCode(ProductID, CISKey.wsPCA.ValdaLorProductLine.EzSupAZ)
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

    ''' <summary>A code typed in by hand is saved as entered; clsMain checks it on the refresh.</summary>
    Private Sub btnSave_Click(ByVal sender As Object, ByVal e As EventArgs) Handles btnSave.Click
        If txtProductID.Text.Trim.Length <> ProductID_Length Then
            MessageBox.Show("Invalid product ID entered.", Me.Text, MessageBoxButtons.OK, MessageBoxIcon.Information)
            Return
        End If
        Call New clsMain().SaveSetupCode(txtProductID.Text.Trim, txtOwner.Text.Trim, txtSerial.Text.Trim, txtKey.Text.Trim)
        mbNeedCallerRefresh = True
        Me.Close()
    End Sub

    Private Sub btnExit_Click(ByVal sender As Object, ByVal e As EventArgs) Handles btnExit.Click
        Me.Close()
    End Sub
End Class
