' Edits a single MoreDescAmtLine through a dialog that binds the description text box, amount
' editor and net check box to its Description, Amount and Net properties, so each edit is written
' to the object as the property changes. The caller builds the form with the line, calls Init to
' set the description length limit before the form loads, and reads CallerNeedRefresh after it
' closes. Both OK and every other way of closing go through SaveChanges, which raises the refresh
' flag only when the line reports a change.
Imports ElbeZa.HUD.BO
Imports System.ComponentModel
Public Class frmMoreDescAmtLineDetail

    Private LineBO_ As MoreDescAmtLine
    ''' <summary>
    ''' Set only by SaveChanges when the line reported a change; the caller reads it through
    ''' CallerNeedRefresh.
    ''' </summary>
    Private mbNeedRefresh As Boolean
    Private ctrMore As TextExtentController.TextExtentController
    ''' <summary>
    ''' Stored by Init and applied during Load, so Init has to be called before the form is shown.
    ''' </summary>
    Private MaxLength_ As Integer

    Public Sub New(ByVal DetailLine As MoreDescAmtLine, ByVal ShowNet As Boolean)

        ' This call is required by the Windows Form Designer.
        InitializeComponent()

        ' Add any initialization after the InitializeComponent() call.
        Me.LineBO_ = DetailLine
        ' Only the visibility changes; the Net binding is still added when the box is hidden.
        Me.chkNet.Visible = ShowNet


    End Sub
    Public ReadOnly Property CallerNeedRefresh() As Boolean
        Get
            Return mbNeedRefresh
        End Get
    End Property


    Public Sub Init(ByVal MaxLength As Integer)

        Me.MaxLength_ = MaxLength

    End Sub

    Private Sub frmMoreDescAmtLineDetail_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Try
            SetTextExtent()
            MapScreenControls()
        Catch ex As Exception
            MessageBox.Show(ex.Message, "Invalid", MessageBoxButtons.OK)
        End Try
    End Sub
    Private Sub SetTextExtent()
        ctrMore = New TextExtentController.TextExtentController(txtDesc)
        ctrMore.SetMaxLength(MaxLength_)
    End Sub
    Private Sub MapScreenControls()
        With Me.txtDesc

            .DataBindings.Clear()


            .DataBindings.Add(New Binding("Text", Me.LineBO_,
                                          "Description",
                                          False,
                                          DataSourceUpdateMode.OnPropertyChanged))

        End With
        With uceAmt

            .DataBindings.Clear()


            .DataBindings.Add(New Binding("Value", Me.LineBO_,
                                          "Amount",
                                          False,
                                          DataSourceUpdateMode.OnPropertyChanged))

        End With
        With chkNet

            .DataBindings.Clear()


            .DataBindings.Add(New Binding("Checked", Me.LineBO_,
                                          "Net",
                                          False,
                                          DataSourceUpdateMode.OnPropertyChanged))

        End With
        ' Reset after the bindings are added, so the save prompt and refresh flag reflect only
        ' edits made once the form has loaded.
        LineBO_.IsDataChanged = False

    End Sub
    Private Sub AskForSaveCurrentChanges()
        If LineBO_.IsDataChanged Then
            Dim result As DialogResult

            result = MessageBox.Show("Do you want to save changes before closing?",
                                     "Save Changes",
                                     MessageBoxButtons.YesNo,
                                     MessageBoxIcon.Question,
                                     MessageBoxDefaultButton.Button2)
            If result = DialogResult.Yes Then
                Me.SaveChanges()
            End If
        End If
        ' Cleared whatever the answer, so answering No leaves the refresh flag untouched.
        LineBO_.IsDataChanged = False
    End Sub
    Private Sub SaveChanges()
        If LineBO_.IsDataChanged Then
            ' Nothing is stored here, because the bindings have already put the edits into
            ' LineBO_; only the caller's refresh flag is raised.
            mbNeedRefresh = True
            LineBO_.IsDataChanged = False
        End If
    End Sub
    Private Sub btnOK_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnOK.Click
        Try
            ' SaveChanges clears IsDataChanged, so the FormClosing handler raised by Close has
            ' nothing to ask about.
            SaveChanges()
            Me.Close()
        Catch ex As Exception
            MessageBox.Show(ex.Message,
                                "Invalid", MessageBoxButtons.OK, MessageBoxIcon.Error)
        End Try
    End Sub

    Private Sub btnCancel_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnCancel.Click

        Me.Close()


    End Sub

    Private Sub frmMoreLineDetail_FormClosing(ByVal sender As System.Object, ByVal e As System.Windows.Forms.FormClosingEventArgs) Handles Me.FormClosing
        Try
            Me.AskForSaveCurrentChanges()

        Catch ex As Exception
            ' An exception from the prompt or the save keeps the form open.
            e.Cancel = True
            MessageBox.Show(ex.Message,
                                "Invalid", MessageBoxButtons.OK)
        End Try
    End Sub

    Private Sub uceAmt_GotFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles uceAmt.GotFocus
        Try
            ' sender is typed Object, so SelectAll is resolved at run time, and any failure is
            ' ignored.
            sender.SelectAll()
        Catch ex As Exception
            'do nothing 
        End Try
    End Sub
End Class
