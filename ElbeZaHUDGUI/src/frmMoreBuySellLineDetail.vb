''' <summary>
''' Edits one buy/sell line in a dialog whose text boxes are bound directly to the line object and
''' its Address object, so typed values reach the object as they change. The change flag is cleared
''' after binding, and OK and closing then consult it: OK records that the caller should refresh,
''' while any other close asks whether to save first. The caller reads CallerNeedRefresh after the
''' dialog closes.
''' </summary>
Public Class frmMoreBuySellLineDetail
    Private LineBO_ As ElbeZa.HUD.BO.MoreBuySellLine
    ''' <summary>
    ''' Becomes True only in SaveChanges, when a pending change is accepted; it is never reset to
    ''' False.
    ''' </summary>
    Private mbNeedRefresh As Boolean

    Public Sub New(ByVal DetailLine As ElbeZa.HUD.BO.MoreBuySellLine)
        InitializeComponent()
        LineBO_ = DetailLine
    End Sub

    Public ReadOnly Property CallerNeedRefresh() As Boolean
        Get
            Return (mbNeedRefresh)
        End Get
    End Property

    ''' <summary>
    ''' If binding fails, the message is shown but the form still opens.
    ''' </summary>
    Private Sub frmMoreBuySellLineDetail_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Me.Load
        Try
            MapScreenControls()
        Catch ex As Exception
            MessageBox.Show(ex.Message, "Invalid", MessageBoxButtons.OK)
        End Try
    End Sub

    ''' <summary>
    ''' Each binding is cleared before it is added, so a second call does not add a duplicate Text
    ''' binding, which Windows Forms rejects.
    ''' </summary>
    Private Sub MapScreenControls()
        'bind Text to lineBO property
        With txtName1
            .DataBindings.Clear()
            .DataBindings.Add("Text", LineBO_, "Name1", False, DataSourceUpdateMode.OnPropertyChanged)
        End With

        With txtName2
            .DataBindings.Clear()
            .DataBindings.Add("Text", LineBO_, "Name2", False, DataSourceUpdateMode.OnPropertyChanged)
        End With

        With txtAdd1
            .DataBindings.Clear()
            ' The address boxes bind to the nested Address object, not to the line itself.
            .DataBindings.Add("Text", LineBO_.Address, "Address1", False, DataSourceUpdateMode.OnPropertyChanged)
        End With

        With txtAdd2
            .DataBindings.Clear()
            .DataBindings.Add("Text", LineBO_.Address, "Address2", False, DataSourceUpdateMode.OnPropertyChanged)
        End With

        With txtCity
            .DataBindings.Clear()
            .DataBindings.Add("Text", LineBO_.Address, "City", False, DataSourceUpdateMode.OnPropertyChanged)
        End With

        With txtState
            .DataBindings.Clear()
            .DataBindings.Add("Text", LineBO_.Address, "State", False, DataSourceUpdateMode.OnPropertyChanged)
        End With

        With txtZip
            .DataBindings.Clear()
            .DataBindings.Add("Text", LineBO_.Address, "Zip", False, DataSourceUpdateMode.OnPropertyChanged)
        End With

        With txtSign1
            .DataBindings.Clear()
            .DataBindings.Add("Text", LineBO_, "Signature1", False, DataSourceUpdateMode.OnPropertyChanged)
        End With

        With txtSign2
            .DataBindings.Clear()
            .DataBindings.Add("Text", LineBO_, "Signature2", False, DataSourceUpdateMode.OnPropertyChanged)
        End With

        ' Starts the form with no pending change, whatever happened to the flag during binding.
        LineBO_.IsDataChanged = False
    End Sub

    ''' <summary>
    ''' Runs on every close. After OK, SaveChanges has already cleared the flag, so no prompt
    ''' appears. For Cancel or the close box, the prompt defaults to No.
    ''' </summary>
    Private Sub AskForSaveCurrentChanges()
        If LineBO_.IsDataChanged Then
            If MessageBox.Show("Do you want to save changes before closing?", "Save Changes", _
                                MessageBoxButtons.YesNo, MessageBoxIcon.Question, MessageBoxDefaultButton.Button2) = Windows.Forms.DialogResult.Yes Then
                SaveChanges()
            End If
        End If
        ' Cleared whatever the answer, so the question is never asked twice.
        LineBO_.IsDataChanged = False
    End Sub

    ''' <summary>
    ''' Only raises the refresh flag; the edited values are already in the object through the
    ''' bindings.
    ''' </summary>
    Private Sub SaveChanges()
        If LineBO_.IsDataChanged Then
            mbNeedRefresh = True
            LineBO_.IsDataChanged = False
        End If
    End Sub

    Private Sub btnOK_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnOK.Click
        Try
            SaveChanges()
            ' Close raises FormClosing, which runs AskForSaveCurrentChanges.
            Me.Close()
        Catch ex As Exception
            MessageBox.Show(ex.Message, "Invalid", MessageBoxButtons.OK, MessageBoxIcon.Error)
        End Try
    End Sub

    Private Sub btnCancel_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnCancel.Click
        Me.Close()
    End Sub

    Private Sub frmMoreLineDetail_FormClosing(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosingEventArgs) Handles Me.FormClosing
        Try
            AskForSaveCurrentChanges()
        Catch ex As Exception
            ' An error while asking keeps the form open.
            e.Cancel = True
            MessageBox.Show(ex.Message, "Invalid", MessageBoxButtons.OK)
        End Try
    End Sub
End Class
