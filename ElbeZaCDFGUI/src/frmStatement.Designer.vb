<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmStatement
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
        Dim Appearance1 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim Appearance2 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Me.btnSave = New System.Windows.Forms.Button()
        Me.lblStatementDate = New System.Windows.Forms.Label()
        Me.btnClose = New System.Windows.Forms.Button()
        Me.lblEndingBal = New System.Windows.Forms.Label()
        Me.dtStEndDt = New System.Windows.Forms.DateTimePicker()
        Me.pnlMain = New System.Windows.Forms.Panel()
        Me.uceStBegBalance = New Infragistics.Win.UltraWinEditors.UltraCurrencyEditor()
        Me.uceStEndBalance = New Infragistics.Win.UltraWinEditors.UltraCurrencyEditor()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.pnlMain.SuspendLayout()
        CType(Me.uceStBegBalance, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.uceStEndBalance, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'btnSave
        '
        Me.btnSave.Location = New System.Drawing.Point(99, 95)
        Me.btnSave.Name = "btnSave"
        Me.btnSave.Size = New System.Drawing.Size(82, 29)
        Me.btnSave.TabIndex = 0
        Me.btnSave.Text = "Save"
        Me.btnSave.UseVisualStyleBackColor = True
        '
        'lblStatementDate
        '
        Me.lblStatementDate.AutoSize = True
        Me.lblStatementDate.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblStatementDate.Location = New System.Drawing.Point(11, 10)
        Me.lblStatementDate.Name = "lblStatementDate"
        Me.lblStatementDate.Size = New System.Drawing.Size(121, 13)
        Me.lblStatementDate.TabIndex = 0
        Me.lblStatementDate.Text = "Statement End Date"
        '
        'btnClose
        '
        Me.btnClose.Location = New System.Drawing.Point(186, 95)
        Me.btnClose.Name = "btnClose"
        Me.btnClose.Size = New System.Drawing.Size(82, 29)
        Me.btnClose.TabIndex = 1
        Me.btnClose.Text = "Cancel"
        Me.btnClose.UseVisualStyleBackColor = True
        '
        'lblEndingBal
        '
        Me.lblEndingBal.AutoSize = True
        Me.lblEndingBal.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblEndingBal.Location = New System.Drawing.Point(11, 61)
        Me.lblEndingBal.Name = "lblEndingBal"
        Me.lblEndingBal.Size = New System.Drawing.Size(96, 13)
        Me.lblEndingBal.TabIndex = 2
        Me.lblEndingBal.Text = "Ending Balance"
        '
        'dtStEndDt
        '
        Me.dtStEndDt.Format = System.Windows.Forms.DateTimePickerFormat.[Short]
        Me.dtStEndDt.Location = New System.Drawing.Point(171, 5)
        Me.dtStEndDt.Name = "dtStEndDt"
        Me.dtStEndDt.Size = New System.Drawing.Size(93, 20)
        Me.dtStEndDt.TabIndex = 0
        '
        'pnlMain
        '
        Me.pnlMain.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.pnlMain.Controls.Add(Me.uceStBegBalance)
        Me.pnlMain.Controls.Add(Me.uceStEndBalance)
        Me.pnlMain.Controls.Add(Me.dtStEndDt)
        Me.pnlMain.Controls.Add(Me.Label1)
        Me.pnlMain.Controls.Add(Me.lblEndingBal)
        Me.pnlMain.Controls.Add(Me.lblStatementDate)
        Me.pnlMain.Location = New System.Drawing.Point(3, 2)
        Me.pnlMain.Name = "pnlMain"
        Me.pnlMain.Size = New System.Drawing.Size(269, 87)
        Me.pnlMain.TabIndex = 0
        '
        'uceStBegBalance
        '
        Appearance1.BackColor = System.Drawing.Color.White
        Appearance1.BackColorDisabled = System.Drawing.Color.White
        Appearance1.FontData.BoldAsString = "False"
        Appearance1.FontData.Name = "Courier New"
        Appearance1.ForeColorDisabled = System.Drawing.Color.White
        Me.uceStBegBalance.Appearance = Appearance1
        Me.uceStBegBalance.BackColor = System.Drawing.Color.White
        Me.uceStBegBalance.Font = New System.Drawing.Font("Courier New", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.uceStBegBalance.FormatString = "#,##0.00;-#,##0.00"
        Me.uceStBegBalance.Location = New System.Drawing.Point(170, 29)
        Me.uceStBegBalance.MaskInput = "-nnn,nnn,nnn.nn"
        Me.uceStBegBalance.Name = "uceStBegBalance"
        Me.uceStBegBalance.PromptChar = Global.Microsoft.VisualBasic.ChrW(32)
        Me.uceStBegBalance.Size = New System.Drawing.Size(93, 23)
        Me.uceStBegBalance.TabIndex = 1
        Me.uceStBegBalance.TabNavigation = Infragistics.Win.UltraWinMaskedEdit.MaskedEditTabNavigation.NextControl
        '
        'uceStEndBalance
        '
        Appearance2.BackColor = System.Drawing.Color.White
        Appearance2.BackColorDisabled = System.Drawing.Color.White
        Appearance2.FontData.BoldAsString = "False"
        Appearance2.FontData.Name = "Courier New"
        Appearance2.ForeColorDisabled = System.Drawing.Color.White
        Me.uceStEndBalance.Appearance = Appearance2
        Me.uceStEndBalance.BackColor = System.Drawing.Color.White
        Me.uceStEndBalance.Font = New System.Drawing.Font("Courier New", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.uceStEndBalance.FormatString = "#,##0.00;-#,##0.00"
        Me.uceStEndBalance.Location = New System.Drawing.Point(171, 58)
        Me.uceStEndBalance.MaskInput = "-nnn,nnn,nnn.nn"
        Me.uceStEndBalance.Name = "uceStEndBalance"
        Me.uceStEndBalance.PromptChar = Global.Microsoft.VisualBasic.ChrW(32)
        Me.uceStEndBalance.Size = New System.Drawing.Size(93, 23)
        Me.uceStEndBalance.TabIndex = 2
        Me.uceStEndBalance.TabNavigation = Infragistics.Win.UltraWinMaskedEdit.MaskedEditTabNavigation.NextControl
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label1.Location = New System.Drawing.Point(11, 32)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(113, 13)
        Me.Label1.TabIndex = 2
        Me.Label1.Text = "Beginning Balance"
        '
        'frmStatement
        '
        Me.AcceptButton = Me.btnSave
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.None
        Me.ClientSize = New System.Drawing.Size(275, 126)
        Me.Controls.Add(Me.btnSave)
        Me.Controls.Add(Me.btnClose)
        Me.Controls.Add(Me.pnlMain)
        Me.Name = "frmStatement"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterParent
        Me.Text = "Statement"
        Me.pnlMain.ResumeLayout(False)
        Me.pnlMain.PerformLayout()
        CType(Me.uceStBegBalance, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.uceStEndBalance, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents btnSave As System.Windows.Forms.Button
    Friend WithEvents lblStatementDate As System.Windows.Forms.Label
    Friend WithEvents btnClose As System.Windows.Forms.Button
    Friend WithEvents lblEndingBal As System.Windows.Forms.Label
    Friend WithEvents dtStEndDt As System.Windows.Forms.DateTimePicker
    Friend WithEvents pnlMain As System.Windows.Forms.Panel
    Friend WithEvents uceStEndBalance As Infragistics.Win.UltraWinEditors.UltraCurrencyEditor
    Friend WithEvents uceStBegBalance As Infragistics.Win.UltraWinEditors.UltraCurrencyEditor
    Friend WithEvents Label1 As System.Windows.Forms.Label
End Class
