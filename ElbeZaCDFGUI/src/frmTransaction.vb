' Provides a dialog for adding or editing one transaction that belongs to a given statement in a
' LifeStyleAnalyzer business object. The constructor fixes the business object and statement, Init
' optionally picks an existing transaction, and the Load handler fills the controls from the
' statement or the transaction row. Every editing control's change event raises a shared dirty
' flag. The save buttons, the cancel button and form closing all read that flag and route through
' SaveChanges or AskForSaveChanges.
Imports ElbeZa.CDF.BO
Imports ElbeZa.CDF.Data
Imports ElbeZa.CDF.Enum
Imports ElbeZa.Plugin
Imports ElbeZa.Registrar

Public Class frmTransaction
    'private members
    Private LifeStyleAnalyzerBO_ As LifeStyleAnalyzer = Nothing
    ''' <summary>
    ''' Fetched from the Registrar by plugin name and used only to supply the category list.
    ''' </summary>
    Private moDataProvider_ As IDataProvider
    Private CaseManager_ As CaseManager
    Private PayeeAutoCollection As AutoCompleteStringCollection = New AutoCompleteStringCollection
    ''' <summary>
    ''' Guid.Empty means a new transaction is being entered; any other value selects the row to
    ''' edit.
    ''' </summary>
    Private TransID_ As Guid = Guid.Empty
    Private StatementID_ As Guid = Guid.Empty
    ''' <summary>
    ''' Set by every control change handler and cleared after loading, saving, discarding or
    ''' clearing, so it decides whether closing prompts to save.
    ''' </summary>
    Private mbDataChanged_ As Boolean = False
    Private TranTypeSelection_ As Integer

    'constructors
    Public Sub New(ByVal LifeStyleAnalyzerBO As LifeStyleAnalyzer, ByVal StatementID As Guid)
        InitializeComponent()
        If moDataProvider_ Is Nothing Then
            moDataProvider_ = Registrar.Instance.GetPlugin("ElbeZa.CDF.Data.DataProvider")
            LifeStyleAnalyzerBO_ = LifeStyleAnalyzerBO
            StatementID_ = StatementID
        End If
    End Sub

    'public methods
    Public Sub Init(ByVal TransID As Guid)
        ' Must be called before the form loads for it to open in edit mode; otherwise Load treats
        ' the entry as new.
        TransID_ = TransID
    End Sub

    'private methods
    Private Sub RefreshPayeeList()
        Dim dt As DataTable = LifeStyleAnalyzerBO_.Transaction
        Dim dr As DataRow
        Dim iIndex As Integer

        ' Adds one autocomplete entry per transaction row, so a payee used on several rows is
        ' added once for each row.
        For iIndex = 0 To dt.Rows.Count - 1
            dr = dt.Rows.Item(iIndex)
            txtPayee.AutoCompleteCustomSource.Add(dr("Payee").ToString)
        Next

    End Sub

    Private Sub frmTransaction_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        LoadCategoryCombo()

        optExpence.Checked = True 'set default as expense

        RefreshPayeeList()

        ' A new entry takes its default date from the statement row found by primary key
        ' StatementID_.
        If TransID_ = Guid.Empty Then 'new transaction
            cboCategory.SelectedValue = DBNull.Value

            Dim dtStatement As DataTable = LifeStyleAnalyzerBO_.Statement
            Dim drStatement As DataRow
            drStatement = dtStatement.Rows.Find(StatementID_)
            dtTransDt.Value = CDate(drStatement("StatementDate"))
        Else
            Dim drTransaction As DataRow = LifeStyleAnalyzerBO_.Transaction.Rows.Find(TransID_)
            dtTransDt.Value = CDate(drTransaction("TransDate"))
            ' The amount is converted through its string form into the Decimal the amount control
            ' holds.
            uceAmount.Value = CDec(drTransaction("Amount").ToString)
            txtPayee.Text = drTransaction("Payee").ToString
            cboCategory.SelectedValue = drTransaction("Category")
            cbExempt.Checked = CBool(drTransaction("ExemptFlag"))
            txtMemo.Text = drTransaction("Memo").ToString

            Select Case CType(drTransaction("TransType"), CDFEnum.TransType)
                Case CDFEnum.TransType.Income
                    optIncome.Checked = True
                Case CDFEnum.TransType.Expense
                    optExpence.Checked = True
            End Select

        End If

        ' Filling the controls above fires their change handlers, so the flag is reset last to
        ' mark the freshly loaded form as unchanged.
        mbDataChanged_ = False

    End Sub

    ''' <summary>
    ''' Cancel is ByRef so FormClosing can pass e.Cancel straight through. Yes saves, No discards
    ''' the business object's pending changes and clears the flag, and Cancel or the default third
    ''' button keeps the form open.
    ''' </summary>
    Private Sub AskForSaveChanges(ByRef Cancel As Boolean)
        If mbDataChanged_ Then

            Dim DialogResult As DialogResult = System.Windows.Forms.DialogResult.Cancel
            DialogResult = MessageBox.Show("Do you want to save changes?", "Save Changes", MessageBoxButtons.YesNoCancel, MessageBoxIcon.Question, MessageBoxDefaultButton.Button3)

            Select Case DialogResult
                Case System.Windows.Forms.DialogResult.Yes
                    SaveChanges(Cancel)
                Case System.Windows.Forms.DialogResult.No
                    LifeStyleAnalyzerBO_.CancelStatementChanges()
                    mbDataChanged_ = False
                Case System.Windows.Forms.DialogResult.Cancel
                    Cancel = True
            End Select
        End If
    End Sub

    Private Sub LoadCategoryCombo()
        With cboCategory
            .DataSource = CType(moDataProvider_.GetLSACatogary, ElbeZa.CDF.BO.BODataView).DataTable
            .DisplayMember = "Description"
            ' The category ID is what SelectedValue returns, and SaveChanges passes it on as a
            ' string.
            .ValueMember = "LSA_CategoryID"
        End With
    End Sub

    Private Function GetTranTypeSelaction() As Integer

        If optIncome.Checked Then
            Return CDFEnum.TransType.Income
        Else
            Return CDFEnum.TransType.Expense
        End If

    End Function

    ''' <summary>
    ''' Chooses AddTransaction or EditTransaction by whether TransID_ is empty. If the business
    ''' object throws, it sets Cancel and rethrows so the caller shows the message and the form
    ''' stays open.
    ''' </summary>
    Private Sub SaveChanges(ByRef Cancel As Boolean)
        Try
            TranTypeSelection_ = GetTranTypeSelaction()

            If TransID_ = Guid.Empty Then

                LifeStyleAnalyzerBO_.AddTransaction(StatementID_, CDate(dtTransDt.Text), txtPayee.Text, _
                                Convert.ToDouble(uceAmount.Value), CStr(cboCategory.SelectedValue), TranTypeSelection_, cbExempt.Checked, txtMemo.Text)

            Else
                LifeStyleAnalyzerBO_.EditTransaction(TransID_, CDate(dtTransDt.Text), txtPayee.Text, _
                                Convert.ToDouble(uceAmount.Value), CStr(cboCategory.SelectedValue), TranTypeSelection_, cbExempt.Checked, txtMemo.Text)
            End If

            mbDataChanged_ = False
        Catch ex As Exception
            Cancel = True
            Throw
        End Try
    End Sub

    Private Sub ClearContorol()

        TransID_ = Guid.Empty
        txtPayee.Text = ""
        uceAmount.Value = 0D
        cbExempt.Checked = False
        txtMemo.Text = ""
        mbDataChanged_ = False

    End Sub

    Private Sub btnSaveNew_Clck(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnSaveNew.Click
        Try
            SaveChanges(False)

            ' The payee just saved is added to autocomplete before the fields are cleared, so it
            ' is offered for the next entry.
            txtPayee.AutoCompleteCustomSource.Add(txtPayee.Text)

            ' TransID_ becomes empty, so the next save adds a new row. Date, category and type are
            ' kept for the next entry.
            ClearContorol()
        Catch ex As Exception
            MessageBox.Show(ex.Message, "Invalid")
        End Try
    End Sub

    Private Sub btnSaveClose_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnSaveClose.Click
        Try
            Dim iCancel As Boolean = False
            ' A failed save throws into the Catch below, so the form closes only after a
            ' successful save.
            SaveChanges(iCancel)
            If iCancel = False Then
                Me.Close()
            End If
        Catch ex As Exception
            MessageBox.Show(ex.Message, "Invalid")
        End Try
    End Sub

    Private Sub btnCancel_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnCancel.Click
        Try
            Dim iCancel As Boolean = False

            ' When the user answers Yes or No, the flag is cleared. The Close call then raises
            ' FormClosing, which finds nothing to ask about.
            AskForSaveChanges(iCancel)

            If iCancel = False Then
                Me.Close()
            End If
        Catch ex As Exception
            MessageBox.Show(ex.Message, "Invalid")
        End Try
    End Sub

    Private Sub frmTransaction_FormClosing(ByVal sender As Object, ByVal e As FormClosingEventArgs) Handles MyBase.FormClosing
        Try
            AskForSaveChanges(e.Cancel)
        Catch ex As Exception
            MessageBox.Show(ex.Message, "Invalid")
            ' If saving from the closing prompt fails, the form stays open after the error is
            ' shown.
            e.Cancel = True
        End Try
    End Sub

    ''' <summary>
    ''' Every change handler from here down marks the form dirty.
    ''' </summary>
    Private Sub dtTransDt_TextChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles dtTransDt.TextChanged
        mbDataChanged_ = True
    End Sub

    Private Sub uceAmount_GotFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles uceAmount.GotFocus
        Try
            ' For a NumericUpDown, selects as many characters as the value's text has; a value of
            ' 12.5 gives "12.5", so the first four characters are selected. Other controls select
            ' all their text, and any exception is ignored.
            If TypeOf (sender) Is NumericUpDown Then
                sender.Select(0, sender.Value.ToString.Length)
            Else
                sender.SelectAll()
            End If
        Catch ex As Exception
        End Try
    End Sub

    Private Sub uceAmount_ValueChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles uceAmount.ValueChanged
        mbDataChanged_ = True
    End Sub

    Private Sub txtPayee_TextChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtPayee.TextChanged
        mbDataChanged_ = True
    End Sub

    Private Sub cboCategory_SelectedValueChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles cboCategory.SelectedValueChanged
        mbDataChanged_ = True
    End Sub

    Private Sub txtMemo_TextChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtMemo.TextChanged
        mbDataChanged_ = True
    End Sub

    Private Sub optIncome_CheckedChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles optIncome.CheckedChanged
        mbDataChanged_ = True
    End Sub

    Private Sub optExpence_CheckedChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles optExpence.CheckedChanged
        mbDataChanged_ = True
    End Sub

    ''' <summary>
    ''' The exempt checkbox counts as an edit like the other fields.
    ''' </summary>
    Private Sub cbExempt_CheckedChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles cbExempt.CheckedChanged
        mbDataChanged_ = True
    End Sub
End Class
