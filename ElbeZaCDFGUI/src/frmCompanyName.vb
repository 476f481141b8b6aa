''' <summary>
''' Edits or creates one account name, keeping the text box in step with a row of the analyzer's
''' AccountName table and reporting through clientReferesh whether anything was saved. Load fills
''' the box for an existing ID and then clears the change flag that this fill itself raised; every
''' later keystroke sets the flag again. OK saves through SaveChanges, which clears the flag, so
''' closing then asks nothing. Any other close with pending edits asks Yes/No/Cancel: Yes saves,
''' while No and Cancel call CancelComNameChanges on the analyzer. Guid.Empty as the ID adds a new
''' name under the given account type; any other ID edits that row.
''' </summary>
Public Class frmCompanyName

    Dim LifeStyleAnalyzerBO_ As ElbeZa.CDF.BO.LifeStyleAnalyzer = Nothing
    Dim AcNameID_ As Guid = Guid.Empty
    Dim ActTypeID_ As String = ""

    Public ReadOnly Property clientReferesh() As Boolean
        Get
            ' True after a save has finished from OK or from the Yes answer of the close prompt; a
            ' Cancel answer sets it back to False.
            Return clientReferesh_
        End Get
    End Property

    Public Sub New(ByVal LifeStyleAnalyzerBO As ElbeZa.CDF.BO.LifeStyleAnalyzer, _
                        ByVal AcNameID As Guid, ByVal ActTypeID As String)
        InitializeComponent()
        Me.LifeStyleAnalyzerBO_ = LifeStyleAnalyzerBO
        Me.AcNameID_ = AcNameID
        Me.ActTypeID_ = ActTypeID
    End Sub


    Private Sub frmCompanyName_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        If AcNameID_ <> Guid.Empty Then
            Dim drAcName_ As DataRow
            drAcName_ = LifeStyleAnalyzerBO_.AccountName.Rows.Find(AcNameID_)
            txtName_.Text = drAcName_.Item("Description").ToString
        End If
        ' Setting txtName_.Text above fires TextChanged, so the flag is cleared here to keep a
        ' freshly loaded form from prompting on close.
        mbDataChanged_ = False
    End Sub

    Private Sub AskForSaveChanges(ByRef Cancel As Boolean)

        If Me.mbDataChanged_ Then

            Dim Res As DialogResult = DialogResult.Cancel
            ' Button3 (Cancel) is the default, so pressing Enter discards the edits rather than
            ' saving them.
            Res = MessageBox.Show("Do you want to save changes?", "Save Changes", _
                    MessageBoxButtons.YesNoCancel, MessageBoxIcon.Question, MessageBoxDefaultButton.Button3)

            Select Case Res
                Case Windows.Forms.DialogResult.Yes
                    SaveChanges()
                    clientReferesh_ = True
                Case Windows.Forms.DialogResult.No
                    LifeStyleAnalyzerBO_.CancelComNameChanges()
                Case Windows.Forms.DialogResult.Cancel
                    LifeStyleAnalyzerBO_.CancelComNameChanges()
                    clientReferesh_ = False
            End Select

        End If

        ' Cleared after every answer so that no second prompt follows during the same close.
        mbDataChanged_ = False

    End Sub

    Private Sub SaveChanges()
        If AcNameID_ = Guid.Empty Then
            LifeStyleAnalyzerBO_.AddAccountName(ActTypeID_, txtName_.Text)
        Else
            LifeStyleAnalyzerBO_.EditAccountName(AcNameID_, txtName_.Text)
        End If
        mbDataChanged_ = False
    End Sub

    Private Sub btnOk_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnOk.Click
        Try
            SaveChanges()
            ' Reached only if SaveChanges did not throw; on failure the message shows and the form
            ' stays open.
            clientReferesh_ = True
            Me.Close()
        Catch ex As Exception
            MessageBox.Show(ex.Message, "Invalid")
        End Try
    End Sub

    Private Sub btnCancel_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnCancel.Click
        Try
            Me.Close()
        Catch ex As Exception
            MessageBox.Show(ex.Message, "Invalid")
        End Try
    End Sub

    Private mbDataChanged_ As Boolean = False
    Private clientReferesh_ As Boolean = False

    Private Sub txtName__TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles txtName_.TextChanged
        mbDataChanged_ = True
    End Sub

    Private Sub frmCompanyName_FormClosing(ByVal sender As System.Object, ByVal e As System.Windows.Forms.FormClosingEventArgs) Handles MyBase.FormClosing
        Try
            AskForSaveChanges(e.Cancel)
        Catch ex As Exception
            MessageBox.Show(ex.Message, "Invalid")
            ' Keeps the form open when saving from the prompt fails, so the user can correct the
            ' name.
            e.Cancel = True
        End Try
    End Sub

End Class
