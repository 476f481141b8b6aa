''' <summary>
''' User control showing the filer's federal tax ID and a password box for the release track given
''' to the constructor. The tax ID mask follows the filer's ID type, and a saved password is filled
''' in only when the default settings have RememberMe on. The change-password dialog can clear that
''' saved password.
''' </summary>
Public Class ucFilerPwd
    Private ReleaseTrackBO_ As BO.ReleaseTrack = Nothing

    Public Sub New(ByVal RTractBO As BO.ReleaseTrack)
        Me.InitializeComponent()
        Me.ReleaseTrackBO_ = RTractBO
        Me.SetControlsProperties()
    End Sub

    Private Sub SetControlsProperties()

        ' Nine plain digits stays the mask when the ID type is neither EIN nor SSN.
        Dim strTaxIDMask As String = "999999999", taxIdType As Constants.TaxIdType = Nothing
        With Me.ReleaseTrackBO_.FilerBO
            taxIdType = .FedIDType
            Select Case taxIdType
                Case Constants.TaxIdType.EIN
                    strTaxIDMask = "99-9999999"
                Case Constants.TaxIdType.SSN
                    strTaxIDMask = "999-99-9999"
            End Select
            Me.mskTaxID.InputMask = strTaxIDMask
            Me.mskTaxID.Text = .FedID
            Me.txtPwd.MaxLength = Constants.PWD_MAX_LEN
        End With

        Me.LoadPasswordInfo()

    End Sub

    Private Sub LoadPasswordInfo()

        With New ElbeZa.HUD.BO.DefaultRTSettings()
            If .RememberMe Then
                Me.chkRememberMe.Checked = True
                Me.txtPwd.Text = .GetFilerIdKey("<FILER_ID_KEY>")
            End If
        End With
    End Sub

    Private Sub btnChangePwd_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnChangePwd.Click
        Try
            Using FormParent As New frmPassword(Me.ReleaseTrackBO_)
                With FormParent
                    .ShowDialog()
                    ' After the dialog asks for a refresh, the remember option is unchecked and
                    ' the box emptied, so the earlier saved password is not shown.
                    If .CallerNeedRefresh Then
                        Me.chkRememberMe.Checked = False
                        Me.txtPwd.Text = ""
                    End If
                End With
            End Using
        Catch ex As Exception
            ' An error from the dialog is shown in a message box and does not reach the caller.
            MessageBox.Show(ex.Message, "Invalid", MessageBoxButtons.OK, MessageBoxIcon.Error)
        End Try
    End Sub
End Class
