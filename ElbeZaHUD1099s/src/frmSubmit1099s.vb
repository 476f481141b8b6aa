' Dialog that submits one seller's 1099-S for the filer. The constructor keeps the business object
' and seller ID, shows the filer's tax ID under a mask chosen by its type, and fills in any
' remembered password. Submit requires the signed checkbox and calls Submit1099 with the typed
' password. It then records success for callers to read through Is1099sSuccessful, saves the
' password settings and closes. Changing the password opens a separate dialog and clears the
' remembered password when that dialog asks for a refresh.
Imports System.Windows.Forms.VisualStyles
Imports ElbeZa.HUD.BO

Public Class frmSubmit1099s

#Region "private members"

    Private _1099sBO_ As BO._1099s

    Private SelectedSellerID_ As String = ""

    ''' <summary>
    ''' Set only after Submit1099 returns without throwing, so it stays False on cancel or on a
    ''' failed submit.
    ''' </summary>
    Private mb1099sSubmitedSuccessfully As Boolean = False

#End Region

    Public Sub New(ByVal _1099sBO As BO._1099s, ByVal SelectedSellerID As String)

        ' This call is required by the Windows Form Designer.
        InitializeComponent()

        ' Add any initialization after the InitializeComponent() call.
        _1099sBO_ = _1099sBO
        SelectedSellerID_ = SelectedSellerID

        ' Set controls properties here.
        SetControlsProperties()

    End Sub

    Public ReadOnly Property Is1099sSuccessful() As Boolean
        Get
            Return mb1099sSubmitedSuccessfully
        End Get
    End Property

    Private Sub SetControlsProperties()

        Dim maskTIN As String = "999999999" ' Default to Tax ID.
        ' Nothing assigned to an enum gives its zero value, which is replaced by FedIDType below.
        Dim TaxType As Constants.TaxIdType = Nothing

        With _1099sBO_.FilerBO

            ' Set Tax ID Mask.
            TaxType = .FedIDType
            ' Any other tax ID type keeps the plain nine-digit mask; for example, SSN shows as
            ' 999-99-9999 and EIN as 99-9999999.
            Select Case TaxType
                Case Constants.TaxIdType.EIN
                    maskTIN = "99-9999999"
                Case Constants.TaxIdType.SSN
                    maskTIN = "999-99-9999"
            End Select
            mskTaxID.InputMask = maskTIN
            mskTaxID.Text = .FedID

            txtPwd.MaxLength = Constants.PWD_MAX_LEN
        End With

        ' Load pwd, ....
        LoadPasswordInfo()

    End Sub

    Private Sub LoadPasswordInfo()

        Dim _default1099Settings As ElbeZa.HUD.BO.Default1099Settings = New ElbeZa.HUD.BO.Default1099Settings()

        With _default1099Settings
            ' The password box is filled only when remember-me was saved as on; otherwise it stays
            ' empty.
            If .RememberMe Then
                chkRememberMe.Checked = True
                txtPwd.Text = .GetFilerIdKey("REPLACE_WITH_24_CHAR_KEY")
            End If
        End With
    End Sub

    Private Sub SubmitData()

        ' The exception is caught in btnSubmit_Click and shown as a message, so nothing is
        ' submitted and the form stays open.
        If chkSigned.Checked = False Then
            Throw New System.Exception("1099-S substitute form signed by Seller checkbox must be selected to submit data.")
        End If

        _1099sBO_.Submit1099(txtPwd.Text, SelectedSellerID_)

        mb1099sSubmitedSuccessfully = True

    End Sub

    Private Sub btnSubmit_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnSubmit.Click

        Try
            Dim successMsg As String = "1099-S submitted successfully." & ControlChars.CrLf & _
                     "Print 1099-S Substitute Form for your records and also provide a copy to Seller."
            Cursor.Current = Cursors.WaitCursor

            ' Submit data.
            SubmitData()

            Cursor.Current = Cursors.Default

            MessageBox.Show(successMsg)

            ' A failure while saving the password settings gets its own message after the success
            ' message, and the form still closes because the submission already went through.
            Try
                Dim _default1099Settings As ElbeZa.HUD.BO.Default1099Settings = New ElbeZa.HUD.BO.Default1099Settings()
                _default1099Settings.SaveFilerIdKey("REPLACE_WITH_24_CHAR_KEY", txtPwd.Text, chkRememberMe.Checked)
            Catch ex As Exception
                MessageBox.Show(ex.Message, "Invalid", MessageBoxButtons.OK, MessageBoxIcon.Error)
            End Try

            Me.Close()

        Catch ex As Exception
            ' This reset is needed because an exception from SubmitData skips the reset above.
            Cursor.Current = Cursors.Default
            MessageBox.Show(ex.Message, "Invalid", MessageBoxButtons.OK, MessageBoxIcon.Error)
        End Try

    End Sub

    Private Sub btnCancel_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnCancel.Click
        Me.Close()
    End Sub

    Private Sub btnChangePwd_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnChangePwd.Click
        Try
            Using frm As New frmPassword(_1099sBO_)
                With frm
                    .ShowDialog()

                    ' With both the checkbox and the text cleared, the next successful submit
                    ' saves remember-me as off.
                    If .CallerNeedRefresh = True Then
                        ' Clear old saved pwd info. (including pwd).
                        chkRememberMe.Checked = False
                        txtPwd.Text = ""
                    End If
                End With
            End Using
        Catch ex As Exception
            MessageBox.Show(ex.Message, "Invalid", MessageBoxButtons.OK, MessageBoxIcon.Error)
        End Try

    End Sub
End Class
