<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmTransaction
    Inherits System.Windows.Forms.Form

    'Form overrides dispose to clean up the component list.
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        Try
            If disposing AndAlso components IsNot Nothing Then
                components.Dispose()
            End If
        Finally
            MyBase.Dispose(disposing)
        End Try
    End Sub

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Dim Appearance2 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Me.uceAmount = New Infragistics.Win.UltraWinEditors.UltraCurrencyEditor
        Me.dtTransDt = New System.Windows.Forms.DateTimePicker
        Me.lblAmount = New System.Windows.Forms.Label
        Me.lblTransactionDate = New System.Windows.Forms.Label
        Me.lblPayee = New System.Windows.Forms.Label
        Me.txtPayee = New System.Windows.Forms.TextBox
        Me.lblCategory = New System.Windows.Forms.Label
        Me.cboCategory = New System.Windows.Forms.ComboBox
        Me.optExpence = New System.Windows.Forms.RadioButton
        Me.optIncome = New System.Windows.Forms.RadioButton
        Me.cbExempt = New System.Windows.Forms.CheckBox
        Me.txtMemo = New System.Windows.Forms.TextBox
        Me.lblMemo = New System.Windows.Forms.Label
        Me.btnSaveClose = New System.Windows.Forms.Button
        Me.btnSaveNew = New System.Windows.Forms.Button
        Me.btnCancel = New System.Windows.Forms.Button
        Me.GroupBox1 = New System.Windows.Forms.GroupBox
        CType(Me.uceAmount, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.GroupBox1.SuspendLayout()
        Me.SuspendLayout()
        '
        'uceAmount
        '
        Appearance2.BackColor = System.Drawing.Color.White
        Appearance2.BackColorDisabled = System.Drawing.Color.White
        Appearance2.FontData.BoldAsString = "False"
        Appearance2.FontData.Name = "Courier New"
        Appearance2.ForeColorDisabled = System.Drawing.Color.White
        Me.uceAmount.Appearance = Appearance2
        Me.uceAmount.BackColor = System.Drawing.Color.White
        Me.uceAmount.Font = New System.Drawing.Font("Courier New", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.uceAmount.FormatString = "#,##0.00;-#,##0.00"
        Me.uceAmount.Location = New System.Drawing.Point(402, 40)
        Me.uceAmount.MaskInput = "nnn,nnn,nnn.nn"
        Me.uceAmount.Name = "uceAmount"
        Me.uceAmount.PromptChar = Global.Microsoft.VisualBasic.ChrW(32)
        Me.uceAmount.Size = New System.Drawing.Size(93, 23)
        Me.uceAmount.TabIndex = 6
        Me.uceAmount.TabNavigation = Infragistics.Win.UltraWinMaskedEdit.MaskedEditTabNavigation.NextControl
        '
        'dtTransDt
        '
        Me.dtTransDt.Format = System.Windows.Forms.DateTimePickerFormat.[Short]
        Me.dtTransDt.Location = New System.Drawing.Point(402, 14)
        Me.dtTransDt.Name = "dtTransDt"
        Me.dtTransDt.Size = New System.Drawing.Size(93, 20)
        Me.dtTransDt.TabIndex = 2
        '
        'lblAmount
        '
        Me.lblAmount.AutoSize = True
        Me.lblAmount.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblAmount.Location = New System.Drawing.Point(347, 47)
        Me.lblAmount.Name = "lblAmount"
        Me.lblAmount.Size = New System.Drawing.Size(49, 13)
        Me.lblAmount.TabIndex = 5
        Me.lblAmount.Text = "Amount"
        '
        'lblTransactionDate
        '
        Me.lblTransactionDate.AutoSize = True
        Me.lblTransactionDate.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblTransactionDate.Location = New System.Drawing.Point(362, 18)
        Me.lblTransactionDate.Name = "lblTransactionDate"
        Me.lblTransactionDate.Size = New System.Drawing.Size(34, 13)
        Me.lblTransactionDate.TabIndex = 1
        Me.lblTransactionDate.Text = "Date"
        '
        'lblPayee
        '
        Me.lblPayee.AutoSize = True
        Me.lblPayee.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblPayee.Location = New System.Drawing.Point(17, 47)
        Me.lblPayee.Name = "lblPayee"
        Me.lblPayee.Size = New System.Drawing.Size(42, 13)
        Me.lblPayee.TabIndex = 3
        Me.lblPayee.Text = "Payee"
        '
        'txtPayee
        '
        Me.txtPayee.AutoCompleteMode = System.Windows.Forms.AutoCompleteMode.SuggestAppend
        Me.txtPayee.AutoCompleteSource = System.Windows.Forms.AutoCompleteSource.CustomSource
        Me.txtPayee.Location = New System.Drawing.Point(65, 44)
        Me.txtPayee.Name = "txtPayee"
        Me.txtPayee.Size = New System.Drawing.Size(276, 20)
        Me.txtPayee.TabIndex = 4
        '
        'lblCategory
        '
        Me.lblCategory.AutoSize = True
        Me.lblCategory.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblCategory.Location = New System.Drawing.Point(2, 73)
        Me.lblCategory.Name = "lblCategory"
        Me.lblCategory.Size = New System.Drawing.Size(57, 13)
        Me.lblCategory.TabIndex = 7
        Me.lblCategory.Text = "Category"
        '
        'cboCategory
        '
        Me.cboCategory.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cboCategory.FormattingEnabled = True
        Me.cboCategory.Location = New System.Drawing.Point(65, 70)
        Me.cboCategory.Name = "cboCategory"
        Me.cboCategory.Size = New System.Drawing.Size(277, 21)
        Me.cboCategory.TabIndex = 8
        '
        'optExpence
        '
        Me.optExpence.AutoSize = True
        Me.optExpence.Location = New System.Drawing.Point(90, 15)
        Me.optExpence.Name = "optExpence"
        Me.optExpence.Size = New System.Drawing.Size(73, 17)
        Me.optExpence.TabIndex = 1
        Me.optExpence.TabStop = True
        Me.optExpence.Text = "Expense"
        Me.optExpence.UseVisualStyleBackColor = True
        '
        'optIncome
        '
        Me.optIncome.AutoSize = True
        Me.optIncome.Location = New System.Drawing.Point(18, 15)
        Me.optIncome.Name = "optIncome"
        Me.optIncome.Size = New System.Drawing.Size(66, 17)
        Me.optIncome.TabIndex = 0
        Me.optIncome.TabStop = True
        Me.optIncome.Text = "Income"
        Me.optIncome.UseVisualStyleBackColor = True
        '
        'cbExempt
        '
        Me.cbExempt.AutoSize = True
        Me.cbExempt.CheckAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.cbExempt.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cbExempt.Location = New System.Drawing.Point(428, 72)
        Me.cbExempt.Name = "cbExempt"
        Me.cbExempt.Size = New System.Drawing.Size(67, 17)
        Me.cbExempt.TabIndex = 9
        Me.cbExempt.Text = "Exempt"
        Me.cbExempt.UseVisualStyleBackColor = True
        '
        'txtMemo
        '
        Me.txtMemo.Location = New System.Drawing.Point(65, 97)
        Me.txtMemo.Name = "txtMemo"
        Me.txtMemo.Size = New System.Drawing.Size(430, 20)
        Me.txtMemo.TabIndex = 11
        '
        'lblMemo
        '
        Me.lblMemo.AutoSize = True
        Me.lblMemo.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblMemo.Location = New System.Drawing.Point(19, 100)
        Me.lblMemo.Name = "lblMemo"
        Me.lblMemo.Size = New System.Drawing.Size(40, 13)
        Me.lblMemo.TabIndex = 10
        Me.lblMemo.Text = "Memo"
        '
        'btnSaveClose
        '
        Me.btnSaveClose.Location = New System.Drawing.Point(320, 123)
        Me.btnSaveClose.Name = "btnSaveClose"
        Me.btnSaveClose.Size = New System.Drawing.Size(94, 23)
        Me.btnSaveClose.TabIndex = 13
        Me.btnSaveClose.Text = "Save && Close"
        Me.btnSaveClose.UseVisualStyleBackColor = True
        '
        'btnSaveNew
        '
        Me.btnSaveNew.Location = New System.Drawing.Point(239, 123)
        Me.btnSaveNew.Name = "btnSaveNew"
        Me.btnSaveNew.Size = New System.Drawing.Size(75, 23)
        Me.btnSaveNew.TabIndex = 12
        Me.btnSaveNew.Text = "Save && New"
        Me.btnSaveNew.UseVisualStyleBackColor = True
        '
        'btnCancel
        '
        Me.btnCancel.Location = New System.Drawing.Point(420, 123)
        Me.btnCancel.Name = "btnCancel"
        Me.btnCancel.Size = New System.Drawing.Size(75, 23)
        Me.btnCancel.TabIndex = 14
        Me.btnCancel.Text = "Cancel"
        Me.btnCancel.UseVisualStyleBackColor = True
        '
        'GroupBox1
        '
        Me.GroupBox1.Controls.Add(Me.optExpence)
        Me.GroupBox1.Controls.Add(Me.optIncome)
        Me.GroupBox1.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.GroupBox1.Location = New System.Drawing.Point(65, 2)
        Me.GroupBox1.Name = "GroupBox1"
        Me.GroupBox1.Size = New System.Drawing.Size(168, 36)
        Me.GroupBox1.TabIndex = 0
        Me.GroupBox1.TabStop = False
        Me.GroupBox1.Text = "Transaction Type"
        '
        'frmTransaction
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.BackColor = System.Drawing.SystemColors.Control
        Me.ClientSize = New System.Drawing.Size(499, 151)
        Me.Controls.Add(Me.GroupBox1)
        Me.Controls.Add(Me.btnCancel)
        Me.Controls.Add(Me.btnSaveNew)
        Me.Controls.Add(Me.btnSaveClose)
        Me.Controls.Add(Me.txtMemo)
        Me.Controls.Add(Me.cbExempt)
        Me.Controls.Add(Me.cboCategory)
        Me.Controls.Add(Me.txtPayee)
        Me.Controls.Add(Me.lblMemo)
        Me.Controls.Add(Me.lblCategory)
        Me.Controls.Add(Me.lblPayee)
        Me.Controls.Add(Me.uceAmount)
        Me.Controls.Add(Me.dtTransDt)
        Me.Controls.Add(Me.lblAmount)
        Me.Controls.Add(Me.lblTransactionDate)
        Me.Name = "frmTransaction"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterParent
        Me.Text = "Transaction Detail"
        CType(Me.uceAmount, System.ComponentModel.ISupportInitialize).EndInit()
        Me.GroupBox1.ResumeLayout(False)
        Me.GroupBox1.PerformLayout()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents uceAmount As Infragistics.Win.UltraWinEditors.UltraCurrencyEditor
    Friend WithEvents dtTransDt As System.Windows.Forms.DateTimePicker
    Friend WithEvents lblAmount As System.Windows.Forms.Label
    Friend WithEvents lblTransactionDate As System.Windows.Forms.Label
    Friend WithEvents lblPayee As System.Windows.Forms.Label
    Friend WithEvents txtPayee As System.Windows.Forms.TextBox
    Friend WithEvents lblCategory As System.Windows.Forms.Label
    Friend WithEvents cboCategory As System.Windows.Forms.ComboBox
    Friend WithEvents optExpence As System.Windows.Forms.RadioButton
    Friend WithEvents optIncome As System.Windows.Forms.RadioButton
    Friend WithEvents cbExempt As System.Windows.Forms.CheckBox
    Friend WithEvents txtMemo As System.Windows.Forms.TextBox
    Friend WithEvents lblMemo As System.Windows.Forms.Label
    Friend WithEvents btnSaveClose As System.Windows.Forms.Button
    Friend WithEvents btnSaveNew As System.Windows.Forms.Button
    Friend WithEvents btnCancel As System.Windows.Forms.Button
    Friend WithEvents GroupBox1 As System.Windows.Forms.GroupBox
End Class
