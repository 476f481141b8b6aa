' A dialog that collects the filer's tax ID, password and report scope for a status report on a
' release track. The constructor fills the controls from the release track object passed in. The
' caller shows the form and, after it closes, reads SubmitClicked and then the read-only
' properties. When the track has not been submitted, only the date-range option can be chosen. A
' remembered password is prefilled from the default settings.
Imports ElbeZa.HUD.Common

Public Class frmStatusRptOptions

    Public Enum FileOption As Integer
        Current = 0
        DateRange = 1
    End Enum

    ''' <summary>
    ''' Supplies the filer's ID type, the ID value and the submission state, so it must not be
    ''' Nothing when SetControlsProperties runs.
    ''' </summary>
    Private ReleaseTrackBO_ As BO.ReleaseTrack = Nothing

    ''' <summary>
    ''' Set only by a successful Show click, so the caller can tell a submit from a cancel or a
    ''' plain close.
    ''' </summary>
    Private mbSubmitClicked_ As Boolean = False

    Private FilerFedID_ As String = ""
    Private FilerPwd_ As String = ""
    ''' <summary>
    ''' Stays Current unless the range option is checked; FromDt_ and ToDt_ keep their defaults in
    ''' that case.
    ''' </summary>
    Private FileOpt_ As FileOption = FileOption.Current
    Private FromDt_ As DateTime = Nothing
    Private ToDt_ As DateTime = Nothing

    Public Sub New(ByVal RTrackBO As BO.ReleaseTrack)
        ' This call is required by the Windows Form Designer.
        InitializeComponent()
        ' Must be assigned before SetControlsProperties, which reads FilerBO and
        ' IsReleaseTrackSubmitted from it.
        ReleaseTrackBO_ = RTrackBO
        SetControlsProperties()
    End Sub

    Public ReadOnly Property FilerFedID() As String
        Get
            Return FilerFedID_
        End Get
    End Property

    Public ReadOnly Property FilerPasswrod() As String
        Get
            Return FilerPwd_
        End Get
    End Property

    Public ReadOnly Property SubmitClicked() As Boolean
        Get
            Return mbSubmitClicked_
        End Get
    End Property

    Public ReadOnly Property ReportFor() As FileOption
        Get
            Return FileOpt_
        End Get
    End Property

    Public ReadOnly Property FromDate() As DateTime
        Get
            Return FromDt_
        End Get
    End Property

    Public ReadOnly Property ToDate() As DateTime
        Get
            Return ToDt_
        End Get
    End Property

    Private Sub SetControlsProperties()
        Dim sTaxIDmask As String = "999999999"
        Dim lTaxType As Constants.TaxIdType = Constants.TaxIdType.None
        Dim sTaxID As String = ""
        With ReleaseTrackBO_.FilerBO
            lTaxType = .FedIDType
            sTaxID = .FedID
        End With
        ' An EIN gives "99-9999999" and an SSN gives "999-99-9999"; any other type keeps nine
        ' digits with no separators.
        Select Case lTaxType
            Case Constants.TaxIdType.Ein
                sTaxIDmask = "99-9999999"
            Case Constants.TaxIdType.Ssn
                sTaxIDmask = "999-99-9999"
        End Select
        mskTaxID.InputMask = sTaxIDmask
        mskTaxID.Text = sTaxID

        txtPwd.MaxLength = Constants.PWD_MAX_LEN

        dtpToDate.Value = DateTime.Today
        dtpFromDate.Value = DateTime.Today.AddMonths(-6)

        ' An unsubmitted track forces the date-range option and locks out the current-file choice.
        If Not ReleaseTrackBO_.IsReleaseTrackSubmitted Then
            optAllFiles.Checked = True
            optCurrentFile.Enabled = False
        End If

        LoadPasswordInfo()
    End Sub

    Private Sub LoadPasswordInfo()
        Dim Settings As New BO.DefaultRTSettings
        With Settings
            ' The password box is prefilled only when RememberMe is set; otherwise it stays empty.
            If .RememberMe Then
                txtPwd.Text = .GetFilerIdKey("<FILER_ID_KEY>")
            End If
        End With
    End Sub

    Private Sub btnShow_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnShow.Click
        Try
            System.Windows.Forms.Cursor.Current = Cursors.WaitCursor

            ' Raw mode returns the entry without the mask's literal characters, so the ID carries
            ' no separators.
            FilerFedID_ = mskTaxID.GetText(Infragistics.Win.UltraWinMaskedEdit.MaskMode.Raw)
            FilerPwd_ = txtPwd.Text
            If optCurrentFile.Checked Then
                FileOpt_ = FileOption.Current
            End If
            If optAllFiles.Checked Then
                FileOpt_ = FileOption.DateRange
                ' Round-tripping through the short date string drops the time part of the picker
                ' values.
                FromDt_ = dtpFromDate.Value.ToShortDateString
                ToDt_ = dtpToDate.Value.ToShortDateString
                ' A positive day count from To to From means From is later; the throw lands in the
                ' catch, which shows the message and leaves the form open.
                If DateDiff(DateInterval.Day, ToDt_, FromDt_) > 0 Then
                    Throw New Exception("From date must not be later than To date.")
                End If
            End If
            ' Reached only after validation passes, so a rejected range never reports a submit.
            mbSubmitClicked_ = True

            Cursor.Current = Cursors.Default
            Close()
        Catch ex As Exception
            Cursor.Current = Cursors.Default
            MessageBox.Show(ex.Message, "Error", MessageBoxButtons.OK, MessageBoxIcon.Error)
        End Try
    End Sub

    Private Sub btnCancel_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnCancel.Click
        Try
            Close()
        Catch ex As Exception
            MessageBox.Show(ex.Message, "Error", MessageBoxButtons.OK, MessageBoxIcon.Error)
        End Try
    End Sub

    Private Sub optCurrentFile_CheckedChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles optCurrentFile.CheckedChanged
        Try
            If optCurrentFile.Checked Then
                ' The pickers are re-enabled only by the all-files handler below.
                dtpFromDate.Enabled = False
                dtpToDate.Enabled = False
            End If
        Catch ex As Exception
            MessageBox.Show(ex.Message, "Error", MessageBoxButtons.OK, MessageBoxIcon.Error)
        End Try
    End Sub

    Private Sub optAllFiles_CheckedChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles optAllFiles.CheckedChanged
        Try
            If optAllFiles.Checked Then
                dtpFromDate.Enabled = True
                dtpToDate.Enabled = True
            End If
        Catch ex As Exception
            MessageBox.Show(ex.Message, "Error", MessageBoxButtons.OK, MessageBoxIcon.Error)
        End Try
    End Sub
End Class
