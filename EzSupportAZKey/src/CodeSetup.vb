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

    ''' <summary>Asks the activation service for the setup code of a product ID: owner, serial, key.</summary>
    Friend Shared Function DownloadCode(ByVal ProductID As String) As String()
        Dim Answer As String = New Net.WebClient().DownloadString(My.Settings.EzSupportAZKey_wsPCA_ActivateCode & _
                                                                  "/DownloadCode?ProductID=" & Uri.EscapeDataString(ProductID) & "&ProductLine=SupportAZ")
        Dim Parts() As String = Answer.Split(ControlChars.Lf)
        If Parts.Length < 4 OrElse Parts(0).Trim.ToUpper <> "A" Then Throw New Exception("This Product ID has already been used or is invalid.")
        Return New String() {Parts(1).Trim, Parts(2).Trim, Parts(3).Trim}
    End Function

    ''' <summary>Activates with the code of a product ID (also a renewal code); saves it when the service gives one.</summary>
    Public Function ImportSetupCode(ByVal ProductID As String) As Boolean
        Dim Code() As String
        Try
            Code = DownloadCode(ProductID)
        Catch ex As Net.WebException
            Throw New Exception("Unsuccessful. Either web connection not present or product ID is inactive.")
        End Try
        Call New clsMain().SaveSetupCode(ProductID, Code(0), Code(1), Code(2))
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
