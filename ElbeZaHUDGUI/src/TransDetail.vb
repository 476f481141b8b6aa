#Region " Imports "
' The transaction dialog of the ledger, on the HUD ledger (BO Transactions); modelled on ElbeZaHUD's.

Imports System.Data
Imports System.Math

#End Region

Public Class TransDetail

#Region " Enums "

    ''' <summary>
    ''' Split disables the Deposit option.
    ''' </summary>
    Public Enum EditType
        Normal = 1
        Split
    End Enum
    Private Enum MoveAction
        Previous = 1
        MoveNext = 2
    End Enum

#End Region

#Region " Declaration "

    Private ReadOnly Property DataProvider() As ElbeZa.HUD.Data.IDataProvider
        Get
            Return ElbeZa.Registrar.Instance().GetPlugin("ElbeZa.HUD.Data.DataProvider")
        End Get
    End Property

    ''' <summary>
    ''' The ID array is Nothing unless the dialog was opened from a CheckDetail.
    ''' </summary>
    Public Event OnSaveTransaction(ByVal TransactionToBeRemoved() As Guid)
    Public Event OnCancelTransaction()
    Private TransBO_ As ElbeZa.HUD.BO.Transactions
    Private WithEvents MainBinderSource As System.Windows.Forms.BindingSource
    Friend WithEvents mskAmt As Infragistics.Win.UltraWinMaskedEdit.UltraMaskedEdit
    Private WithEvents AmtBinding As System.Windows.Forms.Binding
    Private TransID_ As Guid
    Private mbLoaded As Boolean = False
    Private TransactionToBeRemoved() As Guid

#End Region

#Region " Constructor "

    Public Sub New()

        ' This call is required by the Designer.
        InitializeComponent()
        ' Add any initialization after the InitializeComponent() call.
        mskAmt = New Infragistics.Win.UltraWinMaskedEdit.UltraMaskedEdit
        ' The amount editor is created in code and placed right after the payee in the tab order,
        ' level with the payee box and aligned with the date picker.
        pnlMain.Controls.Add(mskAmt)
        With mskAmt
            .EditAs = Infragistics.Win.UltraWinMaskedEdit.EditAsType.Currency
            .DisplayMode = Infragistics.Win.UltraWinMaskedEdit.MaskMode.Raw
            .PromptChar = ControlChars.NullChar
            ' The mask allows up to nine whole digits and two decimals, for example 123456789.99.
            .InputMask = "{LOC}nnnnnnnnn.nn"
            .Location = New Point(dtpTransDate.Left, txtPayee.Top)
            .Name = "mskAmt"
            .Size = New Size(dtpTransDate.Width, dtpTransDate.Height)
            .TabIndex = txtPayee.TabIndex + 1
            .Anchor = AnchorStyles.Top Or AnchorStyles.Right
        End With
        ' txtToPrint sits exactly over txtRefNum. SetFormLayout shows one or the other, depending
        ' on the to-be-printed box.
        txtToPrint.Location = txtRefNum.Location
    End Sub

#End Region

#Region " Form "

    Private Sub TransDetail_FormClosing(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosingEventArgs) Handles MyBase.FormClosing
        Try
            AskForSaveCurrentChanges()
        Catch ex As Exception
            ' Any failure while saving or cancelling keeps the dialog open, so the user can
            ' correct the input.
            e.Cancel = True
            MessageBox.Show(ex.Message, "Invalid", MessageBoxButtons.OK)
        End Try
    End Sub

    Private Sub TransDetail_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load
        ' The flag is only set once the form has loaded, so the TextChanged events raised by the
        ' first binding in Init do not mark the row as changed.
        mbLoaded = True
    End Sub

#End Region

#Region " Public Area "

    Private mNewTransID As Guid = System.Guid.Empty
    Public ReadOnly Property NewTransID() As Guid
        Get
            Return mNewTransID
        End Get
    End Property

    Private mbEditType As EditType = EditType.Normal

    Private mbNewTransaction As Boolean
    Private Property IsNewTransaction() As Boolean
        Get
            Return mbNewTransaction
        End Get
        Set(ByVal value As Boolean)
            mbNewTransaction = value
        End Set
    End Property

    Public Sub Init(ByVal TransBO As ElbeZa.HUD.BO.Transactions, ByVal TransID As Guid, ByVal Action As EditType)
        mbEditType = Action
        Init(TransBO, TransID, False)
    End Sub

    Public Sub Init(ByVal TransBO As ElbeZa.HUD.BO.Transactions, ByVal NewCheckInfo As CheckDetail)
        Init(TransBO, Guid.Empty, True, NewCheckInfo)
    End Sub

    Private Sub Init(ByVal TransBO As ElbeZa.HUD.BO.Transactions, ByVal TransID As Guid, ByVal Combine As Boolean, Optional ByVal NewCheckInfo As CheckDetail = Nothing)
        Try
            TransID_ = TransID
            TransBO_ = TransBO

            btnPayee.Visible = DataProvider.IsUserServerAvailable
            If DataProvider.IsUserServerAvailable Then LoadStateCombo()
            ' An empty TransID means a new row is added. Otherwise the row with that transId is
            ' made current.
            IsNewTransaction = TransID = System.Guid.Empty
            If MainBinderSource Is Nothing Then MainBinderSource = New System.Windows.Forms.BindingSource()
            MainBinderSource.DataSource = TransBO.DataTable
            If IsNewTransaction Then
                MainBinderSource.AddNew()
                MainBinderSource.Position = MainBinderSource.Count - 1 ' the new row (Mono's AddNew stays on the current one)
                If Combine Then
                    With CType(MainBinderSource.Current, System.Data.DataRowView).Row
                        .Item("payee") = NewCheckInfo.PayeeName
                        ' The date is written as a short date string, so the time of day is
                        ' dropped.
                        .Item("transDate") = NewCheckInfo.CheckDate.ToShortDateString()
                        .Item("amount") = NewCheckInfo.Amount
                        .Item("address1") = NewCheckInfo.PayeeAddress.Address1
                        .Item("address2") = NewCheckInfo.PayeeAddress.Address2
                        .Item("city") = NewCheckInfo.PayeeAddress.City
                        .Item("stateID") = NewCheckInfo.PayeeAddress.StateID
                        .Item("zip") = NewCheckInfo.PayeeAddress.Zip
                    End With
                End If
            Else
                MainBinderSource.Position = MainBinderSource.Find("transId", TransID)
            End If
            MapScreenControl()
            ' These three settings come after MapScreenControl because SetUnbindDataControl resets
            ' each of them; moving them earlier would lose the removal list, unlock the amount and
            ' clear the change flag.
            If Combine Then
                TransactionToBeRemoved = NewCheckInfo.TransID
                optDeposit.Enabled = False
                mskAmt.ReadOnly = True
                ' Marking the prefilled row as changed makes closing ask to save it, even if the
                ' user edits nothing.
                mbDataChanged = True
            End If
            ' Init blocks here until the dialog closes, so callers read NewTransID only after Init
            ' returns.
            Me.ShowDialog()
        Catch ex As Exception
            If Not MainBinderSource Is Nothing Then CancelChanges()
            Throw
        End Try
    End Sub

    Private Sub MapScreenControl()
        With Me.dtpTransDate
            .DataBindings.Clear()
            .DataBindings.Add(New System.Windows.Forms.Binding("Value", MainBinderSource, "transDate"))
        End With
        With txtRefNum
            .DataBindings.Clear()
            .DataBindings.Add(New System.Windows.Forms.Binding("Text", MainBinderSource, "refNum"))
        End With
        With mskAmt
            .DataBindings.Clear()
            AmtBinding = New System.Windows.Forms.Binding("Text", MainBinderSource, "amount")
            .DataBindings.Add(AmtBinding)
        End With
        With Me.txtPayee
            .DataBindings.Clear()
            .DataBindings.Add("Text", MainBinderSource, "payee")
        End With
        With Me.txtAdd1
            .DataBindings.Clear()
            .DataBindings.Add(New System.Windows.Forms.Binding("Text", MainBinderSource, "address1"))
        End With
        With Me.txtAdd2
            .DataBindings.Clear()
            .DataBindings.Add(New System.Windows.Forms.Binding("Text", MainBinderSource, "address2"))
        End With
        With Me.txtCity
            .DataBindings.Clear()
            .DataBindings.Add(New System.Windows.Forms.Binding("Text", MainBinderSource, "city"))
        End With
        With Me.cboState
            .DataBindings.Clear()
            .DataBindings.Add("SelectedValue", MainBinderSource, "stateID")
        End With
        With Me.txtZip
            .DataBindings.Clear()
            .DataBindings.Add(New System.Windows.Forms.Binding("Text", MainBinderSource, "zip"))
        End With
        With Me.txtMemo
            .DataBindings.Clear()
            .DataBindings.Add("Text", MainBinderSource, "memo")
        End With
        With Me.chkWire
            .DataBindings.Clear()
            .DataBindings.Add("Checked", MainBinderSource, "wireFlag")
        End With
        SetUnbindDataControl()
    End Sub

    Private Sub SetUnbindDataControl()
        ' Split edits cannot be deposits.
        optDeposit.Enabled = (mbEditType <> EditType.Split)
        mskAmt.ReadOnly = False
        With CType(MainBinderSource.Current, System.Data.DataRowView).Row
            Dim TransactionTypeValue As Constants.TransType = .Item("transType")
            Select Case TransactionTypeValue
                Case Constants.TransType.Deposit
                    optDeposit.Checked = True
                Case Constants.TransType.Payment
                    optPayment.Checked = True
            End Select
            ' A payment counts as to be printed only when it is not a wire and its refNum is null
            ' or blank. For example, a payment with wireFlag false and refNum "  " is checked.
            chkToBePrinted.Checked = (TransactionTypeValue = Constants.TransType.Payment) And Not .Item("wireFlag") And (.IsNull("refNum") Or .Item("refNum").ToString().Trim().Length = 0)
            Dim CurrentRow As Integer = MainBinderSource.Position
            Dim TotalRowCount As Integer = MainBinderSource.Count
            ' With 3 rows, position 0 disables Previous and position 2 disables Next. MoveToRecord
            ' relies on this, because it does not check the bounds itself.
            btnPrevious.Enabled = CurrentRow > 0
            btnNext.Enabled = CurrentRow < TotalRowCount - 1
        End With
        ' Every time a row is shown, the removal list and the change flag are cleared, so anything
        ' that must survive has to be set after this call.
        TransactionToBeRemoved = Nothing
        mbDataChanged = False
    End Sub

    Private Sub LoadStateCombo()
        With cboState
            .DataSource = DataProvider.GetAllStatesView().DataTable
            .DisplayMember = "stateID"
            .ValueMember = "stateID"
        End With
    End Sub

    Private Sub CancelChanges()
        If Not MainBinderSource.Current Is Nothing Then
            ' The date binding is removed while the edit is cancelled and added back only if a row
            ' is still current. Cancelling a row made by AddNew removes it, which can leave no
            ' current row.
            dtpTransDate.DataBindings.Clear()
            MainBinderSource.CurrencyManager.CancelCurrentEdit()
            ' This event is raised on every cancel, including the cancel AskForSaveCurrentChanges
            ' does when nothing changed.
            RaiseEvent OnCancelTransaction()
            If Not MainBinderSource.Current Is Nothing Then
                With Me.dtpTransDate
                    .DataBindings.Add(New System.Windows.Forms.Binding("Value", MainBinderSource, "transDate"))
                End With
                SetUnbindDataControl()
            End If
        End If
    End Sub

    ''' <summary>
    ''' The radio buttons and the to-be-printed box are not bound, so their state is copied into the
    ''' row here before EndCurrentEdit commits it.
    ''' </summary>
    Private Sub SaveChanges(ByVal NewAfterSave As Boolean)
        If mbDataChanged Then
            If optPayment.Checked Then
                CType(MainBinderSource.Current, System.Data.DataRowView).Row("transType") = Constants.TransType.Payment
            Else
                CType(MainBinderSource.Current, System.Data.DataRowView).Row("transType") = Constants.TransType.Deposit
            End If
            ' A blank raw amount leaves the bound value as it is. Non-numeric text fails the
            ' Double conversion and throws, and the button handlers show that as a message.
            If mskAmt.GetText(Infragistics.Win.UltraWinMaskedEdit.MaskMode.Raw).Trim.Length > 0 Then
                Dim Amt As Double = mskAmt.GetText(Infragistics.Win.UltraWinMaskedEdit.MaskMode.Raw)
                ' The amount is always stored as a positive value. The radio buttons alone decide
                ' whether it is a check or a deposit.
                CType(MainBinderSource.Current, System.Data.DataRowView).Row("amount") = Math.Abs(Amt)
            End If
            If chkToBePrinted.Checked Then
                ' A check to be printed is stored with no reference number.
                CType(MainBinderSource.Current, System.Data.DataRowView).Row("refNum") = DBNull.Value
            End If
            MainBinderSource.CurrencyManager.EndCurrentEdit()
            RaiseEvent OnSaveTransaction(TransactionToBeRemoved)
            ' The new ID is captured only when the dialog was opened for a new entry. After Save &
            ' New it holds the last saved row's ID.
            If TransID_ = System.Guid.Empty Then
                If Not MainBinderSource.Current Is Nothing Then mNewTransID = CType(MainBinderSource.Current, System.Data.DataRowView).Row("transId")
            End If
            mbDataChanged = False
        End If
        ' Save & New adds a blank row even when nothing was saved.
        If NewAfterSave Then
            MainBinderSource.AddNew()
            MainBinderSource.Position = MainBinderSource.Count - 1 ' the new row (Mono's AddNew stays on the current one)
            SetUnbindDataControl()
        End If
    End Sub

#End Region

#Region " Form Control Area "

    Private Sub AmtBinding_Format(ByVal sender As Object, ByVal e As System.Windows.Forms.ConvertEventArgs) Handles AmtBinding.Format
        With CType(MainBinderSource.Current, System.Data.DataRowView)
            If .Item("amount") IsNot DBNull.Value Then
                ' The amount is shown without its sign, with two decimals. For example, -12.5
                ' shows as 12.50.
                e.Value = Format(Math.Abs(.Item("amount")), "0.00")
            End If
        End With
    End Sub

    Private Sub AmtBinding_Parse(ByVal sender As Object, ByVal e As System.Windows.Forms.ConvertEventArgs) Handles AmtBinding.Parse
        With CType(MainBinderSource.Current, System.Data.DataRowView)
            If Not String.IsNullOrEmpty(e.Value) Then
                ' The parsed text is rounded to two decimals and also written straight into the
                ' row. For example, -7.456 becomes 7.46. Empty text leaves the row's amount as it is.
                e.Value = Format(Math.Abs(CDbl(e.Value)), "0.00")
                .Item("amount") = Format(Math.Abs(CDbl(e.Value)), "0.00")
            Else
                e.Value = .Item("amount")
            End If
        End With
    End Sub

    Private Sub AskForSaveCurrentChanges()
        If mbDataChanged Then
            ' The default button is No, so pressing Enter discards the changes.
            If MessageBox.Show("Do you want to save changes before closing?", "Save Changes", MessageBoxButtons.YesNo, MessageBoxIcon.Question, MessageBoxDefaultButton.Button2) = Windows.Forms.DialogResult.Yes Then
                SaveChanges(False)
            Else
                CancelChanges()
            End If
            ' This call also runs from FormClosing after an explicit Close. By then the flag is
            ' false, so the second pass only cancels.
            mbDataChanged = False
        Else
            CancelChanges()
        End If

    End Sub

    Private Sub btnPayee_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnPayee.Click
        Try
            If Not DataProvider.IsUserServerAvailable Then
                btnPayee.Visible = False
                Throw New Exception("Easy HUD Database Not Found.")
            End If
            Dim Contacts As New frmContacts
            Contacts.ShowDialog()
            If Contacts.SelectedRow IsNot Nothing Then
                With Contacts.SelectedRow
                    txtPayee.Text = If(.Item("ContactName").ToString.Trim.Length > 0, .Item("ContactName").ToString, .Item("CompanyName").ToString)
                    txtAdd1.Text = .Item("Address1").ToString
                    txtAdd2.Text = .Item("Address2").ToString
                    txtCity.Text = .Item("City").ToString
                    cboState.Text = .Item("StateID").ToString
                    txtZip.Text = .Item("Zip").ToString
                End With
            End If
            Contacts.Dispose()
        Catch ex As Exception
            MessageBox.Show(ex.Message, "Invalid", MessageBoxButtons.OK)
        Finally
            txtPayee.Focus()
        End Try
    End Sub

    Private Sub TransType_CheckedChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles optPayment.CheckedChanged, optDeposit.CheckedChanged
        If mbLoaded Then mbDataChanged = True
        ' Both radio buttons raise this event on every switch, and only the one being checked acts
        ' on it. Choosing Deposit clears the to-be-printed box.
        With CType(sender, System.Windows.Forms.RadioButton)
            If .Checked Then
                Select Case .Name
                    Case "optPayment"
                        LastSelectedTransType = Constants.TransType.Payment
                    Case "optDeposit"
                        chkToBePrinted.Checked = False
                        LastSelectedTransType = Constants.TransType.Deposit
                End Select
            End If
        End With
    End Sub

    Private mLastSelectedTransType As Constants.TransType
    Private Property LastSelectedTransType() As Constants.TransType
        Get
            Return mLastSelectedTransType
        End Get
        Set(ByVal value As Constants.TransType)
            mLastSelectedTransType = value
            SetFormLayout()
        End Set
    End Property

    Private Sub SetFormLayout()
        Dim IsTransTypePayment As Boolean = (LastSelectedTransType = Constants.TransType.Payment)

        If IsTransTypePayment Then
            lblPayee.Text = "Pay to"
        Else
            lblPayee.Text = "Payor"
        End If
        ' A wire always uses "Ref #". Otherwise a payment uses "Check #" and a deposit uses "Ref
        ' #".
        If chkWire.Checked Then
            lblRefNum.Text = "Ref #"
        ElseIf IsTransTypePayment Then
            lblRefNum.Text = "Check #"
        Else
            lblRefNum.Text = "Ref #"
        End If

        chkToBePrinted.Visible = IsTransTypePayment AndAlso Not chkWire.Checked
        txtToPrint.Visible = chkToBePrinted.Checked
        txtRefNum.Visible = Not chkToBePrinted.Checked
    End Sub

    Private Sub chkWire_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles chkWire.CheckedChanged
        If mbLoaded Then mbDataChanged = True
        SetFormLayout()
        ' Layout runs first; unchecking the print box then fires its own handler, which lays out
        ' again.
        If chkWire.Checked Then chkToBePrinted.Checked = False
    End Sub

    Private Sub chkToBePrinted_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles chkToBePrinted.CheckedChanged
        If mbLoaded Then mbDataChanged = True
        SetFormLayout()
    End Sub

#End Region

#Region " Button Click Area "

    Private Sub btnSaveClose_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnSaveClose.Click
        Try
            SaveChanges(False)
            Me.Close()
        Catch ex As Exception
            MessageBox.Show(ex.Message, "Invalid", MessageBoxButtons.OK)
        End Try
    End Sub

    Private Sub btnSaveNew_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnSaveNew.Click
        Try
            SaveChanges(True)
        Catch ex As Exception
            MessageBox.Show(ex.Message, "Invalid", MessageBoxButtons.OK)
        End Try
    End Sub

    Private Sub btnCancel_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnCancel.Click
        Try
            Dim CurrentRowState As System.Data.DataRowState
            Dim CloseAfterCancel As Boolean = False

            With CType(MainBinderSource.Current, System.Data.DataRowView).Row
                CurrentRowState = .RowState
            End With
            ' A row that has never been saved (Detached or Added) is dropped by the cancel, so the
            ' dialog closes. For a saved row the restored values stay on screen.
            Select Case CurrentRowState
                Case System.Data.DataRowState.Detached, System.Data.DataRowState.Added
                    CloseAfterCancel = True
            End Select
            CancelChanges()
            If CloseAfterCancel Then Me.Close()
            ' If cancelling left no current row, there is nothing left to show.
            If MainBinderSource.Current Is Nothing Then Me.Close()
        Catch ex As Exception
            MessageBox.Show(ex.Message, "Invalid", MessageBoxButtons.OK)
        End Try
    End Sub

    Private Sub btnClose_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnClose.Click
        Try
            AskForSaveCurrentChanges()
            Me.Close()
        Catch ex As Exception
            MessageBox.Show(ex.Message, "Invalid", MessageBoxButtons.OK)
        End Try
    End Sub

#End Region

#Region " Form Control Area "

    Private Sub mskAmt_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles mskAmt.TextChanged
        If mbLoaded Then mbDataChanged = True
    End Sub

    Private Sub txtRefNum_TextChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtRefNum.TextChanged
        If mbLoaded Then mbDataChanged = True
    End Sub

    Private Sub dtpTransDate_TextChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles dtpTransDate.TextChanged
        If mbLoaded Then mbDataChanged = True
    End Sub

    Private Sub txtPayee_TextChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtPayee.TextChanged
        If mbLoaded Then mbDataChanged = True
    End Sub

    Private Sub txtAdd1_TextChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtAdd1.TextChanged
        If mbLoaded Then mbDataChanged = True
    End Sub

    Private Sub txtAdd2_TextChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtAdd2.TextChanged
        If mbLoaded Then mbDataChanged = True
    End Sub

    Private Sub txtCity_TextChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtCity.TextChanged
        If mbLoaded Then mbDataChanged = True
    End Sub

    Private Sub cboState_TextChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles cboState.TextChanged
        If mbLoaded Then mbDataChanged = True
    End Sub

    Private Sub txtZip_TextChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtZip.TextChanged
        If mbLoaded Then mbDataChanged = True
    End Sub

    Private Sub txtMemo_TextChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtMemo.TextChanged
        If mbLoaded Then mbDataChanged = True
    End Sub

    Private Sub btnPrevious_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnPrevious.Click
        Try
            ' Any pending change is saved or discarded before moving, so the move never carries an
            ' open edit.
            AskForSaveCurrentChanges()
            MoveToRecord(MoveAction.Previous)
        Catch ex As Exception
            MessageBox.Show(ex.Message, "Invalid", MessageBoxButtons.OK)
        End Try
    End Sub

    Private Sub btnNext_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnNext.Click
        Try
            AskForSaveCurrentChanges()
            MoveToRecord(MoveAction.MoveNext)
        Catch ex As Exception
            MessageBox.Show(ex.Message, "Invalid", MessageBoxButtons.OK)
        End Try
    End Sub

    Private Sub MoveToRecord(ByVal Action As MoveAction)
        With MainBinderSource
            Select Case Action
                Case MoveAction.MoveNext
                    .Position += 1
                Case MoveAction.Previous
                    .Position -= 1
            End Select
        End With
        SetUnbindDataControl()
    End Sub

    ''' <summary>
    ''' Set by every field's change handler once the form has loaded. Cleared whenever a row is
    ''' shown, saved or cancelled.
    ''' </summary>
    Dim mbDataChanged As Boolean
#End Region

#Region " BO Binding "

    Private Sub MainBinderSource_DataError(ByVal sender As Object, ByVal ex As System.Windows.Forms.BindingManagerDataErrorEventArgs) Handles MainBinderSource.DataError
        Try
            ' The pending edit is dropped and the flag cleared first, so the close below does not
            ' ask to save the bad row.
            CancelChanges()
            mbDataChanged = False
            Throw New Exception(ex.Exception.Message)
        Catch ex2 As Exception
            Throw
        Finally
            Me.Close()
        End Try
    End Sub

#End Region

End Class
