''' <summary>
''' Edits the first and last name of one borrower/seller line object supplied by the caller, with
''' two text boxes bound directly to it. Edits are tracked through the object's IsDataChanged flag.
''' OK records that the caller needs a refresh and closes. Any close with the flag still set asks
''' whether to save, and CallerNeedRefresh reports afterward whether a save happened.
''' </summary>
Public Class frmRTMoreBorroSellLineDetail
    Private LineBO_ As BO.TRMoreBorrSellLine
    Private mbNeedRefresh As Boolean

    Public Sub New(ByVal DetailLine As BO.TRMoreBorrSellLine)

        ' This call is required by the Windows Form Designer.
        InitializeComponent()

        ' Add any initialization after the InitializeComponent() call.
        LineBO_ = DetailLine
    End Sub

    Public ReadOnly Property CallerNeedRefresh() As Boolean
        Get
            Return mbNeedRefresh
        End Get
    End Property

    Private Sub frmRTMoreBorroSellLineDetail_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Try
            MapScreenControls()

        Catch ex As System.Exception
            MessageBox.Show(ex.Message, "Invalid", MessageBoxButtons.OK)
        End Try
    End Sub

    Private Sub MapScreenControls()
        With txtFName
            .DataBindings.Clear()
            .DataBindings.Add("Text", LineBO_, "FName", False, DataSourceUpdateMode.OnPropertyChanged)
        End With
        With txtLName
            .DataBindings.Clear()
            .DataBindings.Add("Text", LineBO_, "LName", False, DataSourceUpdateMode.OnPropertyChanged)
        End With
        ' The flag is cleared after binding so that only later edits mark the line as changed.
        Me.LineBO_.IsDataChanged = False

    End Sub

    Private Sub AskForSaveCurrentChanges()
        If LineBO_.IsDataChanged Then
            If MessageBox.Show("Do you want to save changes before closing?", "Save Changes", _
                  MessageBoxButtons.YesNo, MessageBoxIcon.Question, MessageBoxDefaultButton.Button2) = Windows.Forms.DialogResult.Yes Then
                SaveChanges()
            End If
        End If
        ' The flag is cleared whatever the answer; after No, the edited names stay on LineBO_
        ' through the bindings, but no refresh is requested.
        Me.LineBO_.IsDataChanged = False
    End Sub

    Private Sub SaveChanges()
        ' Saving only records that the caller must refresh, because the bindings have already
        ' written the names to LineBO_.
        If LineBO_.IsDataChanged Then
            mbNeedRefresh = True
            LineBO_.IsDataChanged = False
        End If
    End Sub


    Private Sub btnOK_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnOK.Click
        Try
            ' SaveChanges clears IsDataChanged, so the closing handler does not prompt a second
            ' time.
            SaveChanges()
            Me.Close()
        Catch ex As Exception
            MessageBox.Show(ex.Message, "Invalid", MessageBoxButtons.OK, MessageBoxIcon.Error)
        End Try
    End Sub

    Private Sub btnCancel_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnCancel.Click
        Me.Close()
    End Sub

    Private Sub frmRTMoreLineDetail_FormClosing(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosingEventArgs) Handles MyBase.FormClosing
        Try
            AskForSaveCurrentChanges()

        Catch ex As Exception
            ' If the prompt or save throws, the form is kept open.
            e.Cancel = True
            MessageBox.Show(ex.Message, "Invalid", MessageBoxButtons.OK)
        End Try
    End Sub
End Class
