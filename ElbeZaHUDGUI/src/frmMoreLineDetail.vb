' Edits one MoreLine in a dialog whose controls are bound two-way to the line's properties, with
' the seller amount, payee and net controls shown or hidden by the constructor's flags. Init must
' run before the form loads, because Load builds the text-extent controller from MaxLength_. Edits
' are written into the passed object as they happen, and saving only records that the caller
' should refresh, which it reads afterward through CallerNeedRefresh. Every close path runs
' FormClosing, which prompts when unsaved changes remain.
Imports System.Windows.Forms
Imports ElbeZa.HUD.BO
Imports TextExtentController

Public Class frmMoreLineDetail

    Public Sub New(ByVal DetailLine As MoreLine, ByVal ShowSeller As Boolean, ByVal ShowPayer As Boolean, ByVal ShowNet As Boolean)
        MyBase.New()

        'This call is required by the Windows Form Designer.
        InitializeComponent()

        LineBO_ = DetailLine

        lblSeller.Visible = ShowSeller
        uceAmt_S.Visible = ShowSeller
        lblPayee.Visible = ShowPayer
        txtPayee.Visible = ShowPayer
        chkNet.Visible = ShowNet

    End Sub

    Public ReadOnly Property CallerNeedRefresh() As Boolean
        Get
            ' Set only by SaveChanges when the line had changes and never cleared here, so one
            ' save during the form's life keeps it True.
            Return mbNeedRefresh
        End Get
    End Property

    Public Sub Init(ByVal MaxLength As Integer)
        MaxLength_ = MaxLength
    End Sub

    Private LineBO_ As MoreLine
    Private mbNeedRefresh As Boolean
    Private ctrMore As TextExtentController.TextExtentController
    ''' <summary>
    ''' Stays 0 if Init is not called before the form loads.
    ''' </summary>
    Private MaxLength_ As Integer

    Private Sub frmMoreLineDetail_Load(ByVal sender As Object, ByVal e As EventArgs) Handles MyBase.Load
        Try
            SetTextExtent()
            MapScreenControls()
        Catch ex As Exception
            MessageBox.Show(ex.Message, "Invalid", MessageBoxButtons.OK)
        End Try
    End Sub

    Private Sub SetTextExtent()
        ctrMore = New TextExtentController.TextExtentController(Me.txtDesc, Me.txtPayee)
        ctrMore.SetMaxLength(MaxLength_)
    End Sub

    Private Sub MapScreenControls()

        With txtDesc
            .DataBindings.Clear()
            .DataBindings.Add("Text", LineBO_, "Description", False, DataSourceUpdateMode.OnPropertyChanged)
        End With

        With txtPayee
            .DataBindings.Clear()
            .DataBindings.Add("Text", LineBO_, "Payor", False, DataSourceUpdateMode.OnPropertyChanged)
        End With

        With uceAmt_B
            .DataBindings.Clear()
            .DataBindings.Add("Value", LineBO_, "BorrowerAmt", False, DataSourceUpdateMode.OnPropertyChanged)
        End With

        With uceAmt_S
            .DataBindings.Clear()
            .DataBindings.Add("Value", LineBO_, "SellerAmt", False, DataSourceUpdateMode.OnPropertyChanged)
        End With

        With chkNet
            .DataBindings.Clear()
            .DataBindings.Add("Checked", LineBO_, "Net", False, DataSourceUpdateMode.OnPropertyChanged)
        End With

        ' Cleared after binding so that only edits made once the form is shown count as changes.
        LineBO_.IsDataChanged = False
    End Sub

    Private Sub AskForSaveCurrentChanges()
        If LineBO_.IsDataChanged Then
            If MessageBox.Show("Do you want to save changes before closing?", "Save Changes", _
                                MessageBoxButtons.YesNo, MessageBoxIcon.Question, MessageBoxDefaultButton.Button2) = DialogResult.Yes Then
                SaveChanges()
            End If
        End If

        ' Cleared whether the answer was Yes or No, so a No leaves the edited values in the object
        ' but does not set the refresh flag.
        LineBO_.IsDataChanged = False
    End Sub

    Private Sub SaveChanges()
        If LineBO_.IsDataChanged Then
            mbNeedRefresh = True
            LineBO_.IsDataChanged = False
        End If
    End Sub

    Private Sub btnOK_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnOK.Click
        Try
            ' SaveChanges clears IsDataChanged before Close, so the FormClosing prompt that
            ' follows finds nothing to ask about.
            SaveChanges()
            Me.Close()
        Catch ex As Exception
            MessageBox.Show(ex.Message, "Invalid", MessageBoxButtons.OK, MessageBoxIcon.Error)
        End Try
    End Sub

    Private Sub btnCancel_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnCancel.Click
        Me.Close()
    End Sub

    Private Sub frmMoreLineDetail_FormClosing(ByVal sender As System.Object, ByVal e As System.Windows.Forms.FormClosingEventArgs) Handles Me.FormClosing
        Try
            AskForSaveCurrentChanges()
        Catch ex As Exception
            ' An exception while asking keeps the form open.
            e.Cancel = True
            MessageBox.Show(ex.Message, "Invalid", MessageBoxButtons.OK)
        End Try
    End Sub

    Private Sub uceAmt_GotFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles uceAmt_B.GotFocus, uceAmt_S.GotFocus
        Try
            ' Late-bound call on sender, and any failure is ignored.
            sender.SelectAll()
        Catch ex As Exception
        End Try
    End Sub

    Private Sub txtPayee_GotFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtPayee.GotFocus
        Try
            With sender
                ' The caret moves to the end only when the payee holds exactly one of these
                ' prefixes, so typing continues after it instead of replacing the selected text.
                If .Text = "to " Or .Text = "from " Then
                    .SelectionStart = .Text.Length
                End If
            End With
        Catch ex As Exception

        End Try
    End Sub

End Class
