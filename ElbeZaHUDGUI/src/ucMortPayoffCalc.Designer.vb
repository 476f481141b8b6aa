<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class ucMortPayoffCalc
    Inherits System.Windows.Forms.UserControl

    'UserControl overrides dispose to clean up the component list.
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
        Dim Appearance18 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim Appearance17 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim Appearance14 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Me.ucePerDiem = New Infragistics.Win.UltraWinEditors.UltraCurrencyEditor
        Me.uceMortStmtAmt = New Infragistics.Win.UltraWinEditors.UltraCurrencyEditor
        Me.dtpMortPayOffGoodThruDt = New System.Windows.Forms.DateTimePicker
        Me.Label94 = New System.Windows.Forms.Label
        Me.Label3 = New System.Windows.Forms.Label
        Me.Label4 = New System.Windows.Forms.Label
        Me.Label2 = New System.Windows.Forms.Label
        Me.dtpMortPayOffReqDt = New System.Windows.Forms.DateTimePicker
        Me.Label93 = New System.Windows.Forms.Label
        Me.uceFinalAmount = New Infragistics.Win.UltraWinEditors.UltraCurrencyEditor
        Me.Label5 = New System.Windows.Forms.Label
        Me.dtpPaymentReceiptDt = New System.Windows.Forms.DateTimePicker
        CType(Me.ucePerDiem, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.uceMortStmtAmt, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.uceFinalAmount, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'ucePerDiem
        '
        Appearance18.FontData.BoldAsString = "False"
        Appearance18.FontData.Name = "Courier New"
        Me.ucePerDiem.Appearance = Appearance18
        Me.ucePerDiem.Font = New System.Drawing.Font("Courier New", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ucePerDiem.FormatString = "#,##0.00;-#,##0.00"
        Me.ucePerDiem.Location = New System.Drawing.Point(156, 59)
        Me.ucePerDiem.MaskInput = "-nnn,nnn,nnn.nn"
        Me.ucePerDiem.Name = "ucePerDiem"
        Me.ucePerDiem.PromptChar = Global.Microsoft.VisualBasic.ChrW(32)
        Me.ucePerDiem.Size = New System.Drawing.Size(131, 23)
        Me.ucePerDiem.TabIndex = 7
        Me.ucePerDiem.TabNavigation = Infragistics.Win.UltraWinMaskedEdit.MaskedEditTabNavigation.NextControl
        '
        'uceMortStmtAmt
        '
        Appearance17.FontData.BoldAsString = "False"
        Appearance17.FontData.Name = "Courier New"
        Me.uceMortStmtAmt.Appearance = Appearance17
        Me.uceMortStmtAmt.Font = New System.Drawing.Font("Courier New", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.uceMortStmtAmt.FormatString = "#,##0.00;-#,##0.00"
        Me.uceMortStmtAmt.Location = New System.Drawing.Point(156, 30)
        Me.uceMortStmtAmt.MaskInput = "-nnn,nnn,nnn.nn"
        Me.uceMortStmtAmt.Name = "uceMortStmtAmt"
        Me.uceMortStmtAmt.PromptChar = Global.Microsoft.VisualBasic.ChrW(32)
        Me.uceMortStmtAmt.Size = New System.Drawing.Size(131, 23)
        Me.uceMortStmtAmt.TabIndex = 5
        Me.uceMortStmtAmt.TabNavigation = Infragistics.Win.UltraWinMaskedEdit.MaskedEditTabNavigation.NextControl
        '
        'dtpMortPayOffGoodThruDt
        '
        Me.dtpMortPayOffGoodThruDt.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.dtpMortPayOffGoodThruDt.Format = System.Windows.Forms.DateTimePickerFormat.[Short]
        Me.dtpMortPayOffGoodThruDt.Location = New System.Drawing.Point(159, 89)
        Me.dtpMortPayOffGoodThruDt.Name = "dtpMortPayOffGoodThruDt"
        Me.dtpMortPayOffGoodThruDt.ShowCheckBox = True
        Me.dtpMortPayOffGoodThruDt.Size = New System.Drawing.Size(128, 21)
        Me.dtpMortPayOffGoodThruDt.TabIndex = 9
        '
        'Label94
        '
        Me.Label94.AutoSize = True
        Me.Label94.Location = New System.Drawing.Point(41, 92)
        Me.Label94.Margin = New System.Windows.Forms.Padding(5, 0, 5, 0)
        Me.Label94.Name = "Label94"
        Me.Label94.Size = New System.Drawing.Size(115, 15)
        Me.Label94.TabIndex = 8
        Me.Label94.Text = "Good Through Date"
        '
        'Label3
        '
        Me.Label3.AutoSize = True
        Me.Label3.Location = New System.Drawing.Point(95, 62)
        Me.Label3.Margin = New System.Windows.Forms.Padding(5, 0, 5, 0)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(59, 15)
        Me.Label3.TabIndex = 6
        Me.Label3.Text = "Per Diem"
        '
        'Label4
        '
        Me.Label4.AutoSize = True
        Me.Label4.Location = New System.Drawing.Point(74, 146)
        Me.Label4.Margin = New System.Windows.Forms.Padding(5, 0, 5, 0)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(80, 15)
        Me.Label4.TabIndex = 12
        Me.Label4.Text = "Final Amount"
        '
        'Label2
        '
        Me.Label2.AutoSize = True
        Me.Label2.Location = New System.Drawing.Point(23, 34)
        Me.Label2.Margin = New System.Windows.Forms.Padding(5, 0, 5, 0)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(131, 15)
        Me.Label2.TabIndex = 4
        Me.Label2.Text = "Payoff Statement Amt"
        '
        'dtpMortPayOffReqDt
        '
        Me.dtpMortPayOffReqDt.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.dtpMortPayOffReqDt.Format = System.Windows.Forms.DateTimePickerFormat.[Short]
        Me.dtpMortPayOffReqDt.Location = New System.Drawing.Point(159, 4)
        Me.dtpMortPayOffReqDt.Name = "dtpMortPayOffReqDt"
        Me.dtpMortPayOffReqDt.ShowCheckBox = True
        Me.dtpMortPayOffReqDt.Size = New System.Drawing.Size(128, 21)
        Me.dtpMortPayOffReqDt.TabIndex = 1
        '
        'Label93
        '
        Me.Label93.AutoSize = True
        Me.Label93.Location = New System.Drawing.Point(32, 7)
        Me.Label93.Margin = New System.Windows.Forms.Padding(5, 0, 5, 0)
        Me.Label93.Name = "Label93"
        Me.Label93.Size = New System.Drawing.Size(122, 15)
        Me.Label93.TabIndex = 0
        Me.Label93.Text = "Payoff Request Date"
        '
        'uceFinalAmount
        '
        Appearance14.BackColor = System.Drawing.Color.Blue
        Appearance14.BackColorDisabled = System.Drawing.Color.Red
        Appearance14.FontData.BoldAsString = "False"
        Appearance14.FontData.Name = "Courier New"
        Appearance14.ForeColor = System.Drawing.Color.White
        Appearance14.ForeColorDisabled = System.Drawing.Color.White
        Me.uceFinalAmount.Appearance = Appearance14
        Me.uceFinalAmount.BackColor = System.Drawing.Color.Blue
        Me.uceFinalAmount.Font = New System.Drawing.Font("Courier New", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.uceFinalAmount.FormatString = "#,##0.00;-#,##0.00"
        Me.uceFinalAmount.Location = New System.Drawing.Point(175, 144)
        Me.uceFinalAmount.MaskInput = "-nnn,nnn,nnn.nn"
        Me.uceFinalAmount.Name = "uceFinalAmount"
        Me.uceFinalAmount.PromptChar = Global.Microsoft.VisualBasic.ChrW(32)
        Me.uceFinalAmount.Size = New System.Drawing.Size(112, 23)
        Me.uceFinalAmount.TabIndex = 13
        Me.uceFinalAmount.TabNavigation = Infragistics.Win.UltraWinMaskedEdit.MaskedEditTabNavigation.NextControl
        '
        'Label5
        '
        Me.Label5.AutoSize = True
        Me.Label5.Location = New System.Drawing.Point(23, 119)
        Me.Label5.Margin = New System.Windows.Forms.Padding(5, 0, 5, 0)
        Me.Label5.Name = "Label5"
        Me.Label5.Size = New System.Drawing.Size(132, 15)
        Me.Label5.TabIndex = 10
        Me.Label5.Text = "Payment Receipt Date"
        '
        'dtpPaymentReceiptDt
        '
        Me.dtpPaymentReceiptDt.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.dtpPaymentReceiptDt.Format = System.Windows.Forms.DateTimePickerFormat.[Short]
        Me.dtpPaymentReceiptDt.Location = New System.Drawing.Point(159, 116)
        Me.dtpPaymentReceiptDt.Name = "dtpPaymentReceiptDt"
        Me.dtpPaymentReceiptDt.ShowCheckBox = True
        Me.dtpPaymentReceiptDt.Size = New System.Drawing.Size(128, 21)
        Me.dtpPaymentReceiptDt.TabIndex = 11
        '
        'ucMortPayoffCalc
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(7.0!, 15.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.Controls.Add(Me.uceFinalAmount)
        Me.Controls.Add(Me.ucePerDiem)
        Me.Controls.Add(Me.uceMortStmtAmt)
        Me.Controls.Add(Me.dtpPaymentReceiptDt)
        Me.Controls.Add(Me.Label5)
        Me.Controls.Add(Me.dtpMortPayOffGoodThruDt)
        Me.Controls.Add(Me.Label94)
        Me.Controls.Add(Me.Label3)
        Me.Controls.Add(Me.Label4)
        Me.Controls.Add(Me.Label2)
        Me.Controls.Add(Me.dtpMortPayOffReqDt)
        Me.Controls.Add(Me.Label93)
        Me.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Name = "ucMortPayoffCalc"
        Me.Size = New System.Drawing.Size(444, 175)
        CType(Me.ucePerDiem, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.uceMortStmtAmt, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.uceFinalAmount, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents Label94 As System.Windows.Forms.Label
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents Label4 As System.Windows.Forms.Label
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents Label93 As System.Windows.Forms.Label
    Public WithEvents ucePerDiem As Infragistics.Win.UltraWinEditors.UltraCurrencyEditor
    Public WithEvents uceMortStmtAmt As Infragistics.Win.UltraWinEditors.UltraCurrencyEditor
    Public WithEvents dtpMortPayOffGoodThruDt As System.Windows.Forms.DateTimePicker
    Public WithEvents dtpMortPayOffReqDt As System.Windows.Forms.DateTimePicker
    Public WithEvents uceFinalAmount As Infragistics.Win.UltraWinEditors.UltraCurrencyEditor
    Friend WithEvents Label5 As System.Windows.Forms.Label
    Public WithEvents dtpPaymentReceiptDt As System.Windows.Forms.DateTimePicker

End Class
