' Provides a dialog that creates or edits one statement record through a LifeStyleAnalyzer
' business object. On load it either prefills a new statement from the row SetStatementData
' returns for the account, or shows the existing row matching StatementID. Change handlers set a
' dirty flag, which the closing handler uses to offer save, discard through
' CancelStatementChanges, or staying open. SaveChanges picks AddStatement or EditStatement
' depending on whether a StatementID was supplied, and clientReferesh reports to the caller that a
' save happened.
Imports ElbeZa.CDF.BO

Public Class frmStatement

#Region " Private Variables "

    Private LifeStyleAnalyzerBO_ As LifeStyleAnalyzer = Nothing
    ''' <summary>
    ''' Guid.Empty means a new statement is being entered; any other value selects an existing row
    ''' to edit.
    ''' </summary>
    Private StatementID_ As Guid = Guid.Empty
    Private AccountNameID_ As Guid = Guid.Empty
    ''' <summary>
    ''' Set by the change handlers and cleared after loading and after each save; it alone decides
    ''' whether closing prompts.
    ''' </summary>
    Private mbDataChanged_ As Boolean = False


#End Region

#Region " Properties "

    ''' <summary>
    ''' Becomes True after a save from the Save button or the closing prompt, so the caller can read
    ''' it once the dialog closes.
    ''' </summary>
    Public ReadOnly Property clientReferesh() As Boolean

        Get

            Return clientReferesh_

        End Get

    End Property

    Private clientReferesh_ As Boolean = False

#End Region


#Region " Constructor "

    Public Sub New(ByVal LifeStyleAnalyzerBO As LifeStyleAnalyzer, _
                    ByVal StatementID As Guid, _
                    ByVal AccountNameID As Guid)

        MyBase.New()

        InitializeComponent()

        Me.LifeStyleAnalyzerBO_ = LifeStyleAnalyzerBO
        Me.StatementID_ = StatementID
        Me.AccountNameID_ = AccountNameID
    End Sub

#End Region


#Region " Events Handler "

    Private Sub frmBankStatement_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Load

        Dim tviewStatement As DataView = Me.LifeStyleAnalyzerBO_.Statement.DefaultView

        If StatementID_ = Guid.Empty Then
            Dim drSt As DataRow = Me.LifeStyleAnalyzerBO_.SetStatementData(AccountNameID_)

            If drSt Is Nothing Then
                Dim datToday As Date

                ' With no earlier row, the end date defaults to the last day of the current month:
                ' day 0 of the next month rolls back one day, and month 12 + 1 rolls into January
                ' of the next year.
                datToday = Today.ToShortDateString
                Me.dtStEndDt.Text = DateSerial(Year(datToday), Month(datToday) + 1, 0)

            Else
                Dim datLastStDate As Date
                datLastStDate = drSt("StatementDate")
                ' The new end date is one month after the returned row's date, and its ending
                ' balance carries forward as the new beginning balance.
                Me.dtStEndDt.Text = datLastStDate.AddMonths(1)

                Dim dblPrevStEndBalance As Double
                dblPrevStEndBalance = drSt("StatementEndingBalance")
                Me.uceStBegBalance.Value = dblPrevStEndBalance
            End If

        End If

        If StatementID_ <> Guid.Empty Then
            ' Rows.Find looks up by the table's primary key.
            Dim drStatement As DataRow = Me.LifeStyleAnalyzerBO_.Statement.Rows.Find(Me.StatementID_)
            Me.dtStEndDt.Value = CDate(drStatement("StatementDate"))
            Me.uceStBegBalance.Value = CType(drStatement("StatementBeginingBalance").ToString, Decimal)
            Me.uceStEndBalance.Value = CType(drStatement("StatementEndingBalance").ToString, Decimal)


        End If

        ' Filling the controls above fires the change handlers, so the flag is reset here to keep
        ' an untouched form from prompting.
        Me.mbDataChanged_ = False

    End Sub

    ''' <summary>
    ''' Cancel is ByRef, so choosing Cancel writes straight into the FormClosing event's e.Cancel
    ''' and keeps the form open.
    ''' </summary>
    Private Sub AskForSaveChanges(ByRef Cancel As Boolean)

        If Me.mbDataChanged_ Then

            Dim sMessage As String = "Do you want to save changes?"
            Dim dlgResult As DialogResult = DialogResult.Cancel
            ' The default button is Cancel, so pressing Enter neither saves nor discards.
            dlgResult = MessageBox.Show(sMessage, "Save Changes", MessageBoxButtons.YesNoCancel, MessageBoxIcon.Question, MessageBoxDefaultButton.Button3)

            Select Case dlgResult

                Case DialogResult.Yes

                    Me.SaveChanges()
                    clientReferesh_ = True

                Case DialogResult.No

                    Me.LifeStyleAnalyzerBO_.CancelStatementChanges()

                Case DialogResult.Cancel

                    Cancel = True
            End Select

        End If

    End Sub

    Private Sub SaveChanges()

        If Me.StatementID_ = Guid.Empty Then

            ' Both branches parse the end date from the control's text and convert the balances to
            ' Double.
            Me.LifeStyleAnalyzerBO_.AddStatement(Me.AccountNameID_, CType(Me.dtStEndDt.Text, Date), _
                                 Convert.ToDouble(Me.uceStBegBalance.Value), Convert.ToDouble(Me.uceStEndBalance.Value))
        Else
            Me.LifeStyleAnalyzerBO_.EditStatement(Me.StatementID_, CType(Me.dtStEndDt.Text, Date), _
                                 Convert.ToDouble(Me.uceStBegBalance.Value), Convert.ToDouble(Me.uceStEndBalance.Value))
        End If
        ' Clearing the flag here stops the Close that follows a save from prompting again.
        Me.mbDataChanged_ = False
    End Sub
    Private Sub btnSave_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnSave.Click
        Dim dlgResult As DialogResult = DialogResult.Yes

        ' A zero ending balance needs confirmation, with No as the default; any other value saves
        ' directly.
        If Me.uceStEndBalance.Value = 0 Then
            Dim sMessage As String = "Are you sure ending balance is 0?"
            dlgResult = MessageBox.Show(sMessage, "Save Changes", MessageBoxButtons.YesNo, MessageBoxIcon.Question, MessageBoxDefaultButton.Button2)
        End If

        Select Case dlgResult

            Case DialogResult.Yes
                Try
                    Me.SaveChanges()
                    clientReferesh_ = True
                    Me.Close()
                Catch ex As Exception
                    MessageBox.Show(ex.Message, "Invalid")
                End Try


            Case DialogResult.No
                Me.LifeStyleAnalyzerBO_.CancelStatementChanges()
        End Select
    End Sub

    Private Sub btnClose_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnClose.Click
        Try
            Me.Close()
        Catch ex As Exception
            MessageBox.Show(ex.Message, "Invalid")
        End Try
    End Sub

    Private Sub dtBankEndDate_TextChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles dtStEndDt.TextChanged
        Me.mbDataChanged_ = True
    End Sub

    Private Sub uceStEndBalance_GotFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles uceStEndBalance.GotFocus, uceStBegBalance.GotFocus
        Try
            If TypeOf sender Is NumericUpDown Then
                ' The sender is late-bound, so Select and SelectAll are resolved at run time; any
                ' error they raise is ignored.
                sender.Select(0, sender.Value.ToString.Length)
            Else
                sender.SelectAll()
            End If
        Catch ex As Exception

        End Try
    End Sub

    Private Sub uceBankEndBalance_ValueChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles uceStEndBalance.ValueChanged, uceStBegBalance.ValueChanged
        Me.mbDataChanged_ = True
    End Sub

    Private Sub frmBankStatement_FormClosing(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosingEventArgs) Handles Me.FormClosing
        Try
            ' If the prompt or the save throws, the close is cancelled so the edits stay on
            ' screen.
            Me.AskForSaveChanges(e.Cancel)
        Catch ex As Exception
            MessageBox.Show(ex.Message, "Invalid")
            e.Cancel = True
        End Try
    End Sub

#End Region

End Class
