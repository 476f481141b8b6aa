' Edits one MoreDescMthsRateAmtLine in place by binding the description, months, rate and amount
' controls to its properties, so edits reach the object as they are typed. Init must be called
' before the form loads so Load can apply the description length limit. After binding, the line's
' IsDataChanged flag is cleared. OK turns a set flag into CallerNeedRefresh, while closing any
' other way asks whether to save. Either way the edits stay in the bound object; only the refresh
' flag differs.
Imports ElbeZa.HUD.BO

Public Class frmMoreDescMthsRateAmtDetail
    Private LineBO_ As MoreDescMthsRateAmtLine
    ''' <summary>
    ''' Set only by SaveChanges when the line had changed. The caller reads it through
    ''' CallerNeedRefresh after the dialog closes.
    ''' </summary>
    Private mbNeedRefresh As Boolean
    Private ctrMore As TextExtentController.TextExtentController
    Private MaxLength_ As Integer

    Public Sub New(ByVal DetailLine As MoreDescMthsRateAmtLine)
        InitializeComponent()
        LineBO_ = DetailLine
    End Sub

    Public ReadOnly Property CallerNeedRefresh() As Boolean
        Get
            Return mbNeedRefresh
        End Get
    End Property

    ''' <summary>
    ''' Must run before Load, or MaxLength_ is still 0 when SetTextExtent applies it.
    ''' </summary>
    Public Sub Init(MaxLength As Integer)
        MaxLength_ = MaxLength
    End Sub
    Private Sub frmMoreDescAmtLineDetail_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Try
            SetTextExtent()
            MapScreenControls()
        Catch ex As Exception
            System.Windows.Forms.MessageBox.Show(ex.Message, "Invalid", MessageBoxButtons.OK)
        End Try
    End Sub

    Private Sub SetTextExtent()
        ctrMore = New TextExtentController.TextExtentController(txtDescription)
        ctrMore.SetMaxLength(MaxLength_)
    End Sub

    Private Sub MapScreenControls()
        With txtDescription
            .DataBindings.Clear()
            ' OnPropertyChanged pushes every keystroke into LineBO_ instead of waiting for
            ' validation.
            .DataBindings.Add("Text", LineBO_, "Description", False, DataSourceUpdateMode.OnPropertyChanged)
        End With

        With numMonths
            .DataBindings.Clear()
            .DataBindings.Add("Value", LineBO_, "Months", False, DataSourceUpdateMode.OnPropertyChanged)
        End With

        With uceRate
            .DataBindings.Clear()
            .DataBindings.Add("Value", LineBO_, "Rate", False, DataSourceUpdateMode.OnPropertyChanged)
        End With
        With uceAmt
            .DataBindings.Clear()
            .DataBindings.Add("Value", LineBO_, "Amount", False, DataSourceUpdateMode.OnPropertyChanged)
        End With

        ' Cleared after binding so that only the user's later edits count as changes.
        LineBO_.IsDataChanged = False
    End Sub

    Private Sub AskForSaveCurrentChanges()
        If LineBO_.IsDataChanged Then
            Dim lResponse As DialogResult = MessageBox.Show("Do you want to save changes before closing?", "Save Changes", MessageBoxButtons.YesNo, MessageBoxIcon.Question, _
                                                            MessageBoxDefaultButton.Button2)
            If lResponse = DialogResult.Yes Then
                SaveChanges()
            End If
        End If
        ' Cleared whatever the answer, so a second close does not prompt again. Answering No
        ' leaves the edits in LineBO_ but mbNeedRefresh unset.
        LineBO_.IsDataChanged = False
    End Sub

    Private Sub SaveChanges()
        If LineBO_.IsDataChanged = True Then
            mbNeedRefresh = True
            LineBO_.IsDataChanged = False
        End If
    End Sub

    Private Sub btnOK_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnOK.Click
        Try
            SaveChanges()
            ' Close raises FormClosing, but SaveChanges has already cleared the flag, so no prompt
            ' appears.
            Me.Close()
        Catch ex As Exception
            System.Windows.Forms.MessageBox.Show(ex.Message, "Invalid", MessageBoxButtons.OK, MessageBoxIcon.Error)
        End Try
    End Sub

    Private Sub btnCancel_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnCancel.Click
        Me.Close()
    End Sub

    Private Sub frmMoreLineDetail_FormClosing(ByVal sender As System.Object, ByVal e As System.Windows.Forms.FormClosingEventArgs) Handles Me.FormClosing
        Try
            AskForSaveCurrentChanges()
        Catch ex As Exception
            ' An exception while prompting keeps the form open.
            e.Cancel = True
            System.Windows.Forms.MessageBox.Show(ex.Message, "Invalid", MessageBoxButtons.OK)
        End Try
    End Sub

    ''' <summary>
    ''' Handles both numeric editors. The sender is late-bound, and the empty Catch ignores any
    ''' failure of SelectAll.
    ''' </summary>
    Private Sub uceAmt_GotFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles uceAmt.GotFocus, uceRate.GotFocus
        Try
            sender.SelectAll()
        Catch ex As Exception
            'dont write anything, just for the select all focus
        End Try
    End Sub
End Class
