<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class IncomeDeductions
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
		Dim appearance11 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
		Dim appearance12 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
		Me.Label50 = New System.Windows.Forms.Label
		Me.Label36 = New System.Windows.Forms.Label
		Me.pnlNonTaxableIncome = New System.Windows.Forms.Panel
		Me.uneD_Business_FICA_M = New Infragistics.Win.UltraWinEditors.UltraNumericEditor
		Me.uneD_Business_FICA_F = New Infragistics.Win.UltraWinEditors.UltraNumericEditor
		Me.uccD_Royalties_M = New ElbeZa.SupportAZ.CalcAmountCtl.ucCalcAmount
		Me.uccD_Royalties_F = New ElbeZa.SupportAZ.CalcAmountCtl.ucCalcAmount
		Me.uccD_Rent_M = New ElbeZa.SupportAZ.CalcAmountCtl.ucCalcAmount
		Me.uccD_Rent_F = New ElbeZa.SupportAZ.CalcAmountCtl.ucCalcAmount
		Me.uccD_Business_Other_M = New ElbeZa.SupportAZ.CalcAmountCtl.ucCalcAmount
		Me.uccD_Business_Other_F = New ElbeZa.SupportAZ.CalcAmountCtl.ucCalcAmount
		Me.Label49 = New System.Windows.Forms.Label
		Me.Label40 = New System.Windows.Forms.Label
		Me.pnlNonTaxableIncome.SuspendLayout()
		CType(Me.uneD_Business_FICA_M, System.ComponentModel.ISupportInitialize).BeginInit()
		CType(Me.uneD_Business_FICA_F, System.ComponentModel.ISupportInitialize).BeginInit()
		Me.SuspendLayout()
		'
		'Label50
		'
		Me.Label50.AutoSize = True
		Me.Label50.Location = New System.Drawing.Point(11, 14)
		Me.Label50.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
		Me.Label50.Name = "Label50"
		Me.Label50.Size = New System.Drawing.Size(222, 15)
		Me.Label50.TabIndex = 0
		Me.Label50.Text = "Business/Self-employment (½ of FICA)"
		Me.Label50.TextAlign = System.Drawing.ContentAlignment.TopCenter
		'
		'Label36
		'
		Me.Label36.AutoSize = True
		Me.Label36.Location = New System.Drawing.Point(11, 73)
		Me.Label36.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
		Me.Label36.Name = "Label36"
		Me.Label36.Size = New System.Drawing.Size(40, 15)
		Me.Label36.TabIndex = 8
		Me.Label36.Text = "Rents"
		'
		'pnlNonTaxableIncome
		'
		Me.pnlNonTaxableIncome.Controls.Add(Me.uneD_Business_FICA_M)
		Me.pnlNonTaxableIncome.Controls.Add(Me.uneD_Business_FICA_F)
		Me.pnlNonTaxableIncome.Controls.Add(Me.uccD_Royalties_M)
		Me.pnlNonTaxableIncome.Controls.Add(Me.uccD_Royalties_F)
		Me.pnlNonTaxableIncome.Controls.Add(Me.uccD_Rent_M)
		Me.pnlNonTaxableIncome.Controls.Add(Me.uccD_Rent_F)
		Me.pnlNonTaxableIncome.Controls.Add(Me.uccD_Business_Other_M)
		Me.pnlNonTaxableIncome.Controls.Add(Me.uccD_Business_Other_F)
		Me.pnlNonTaxableIncome.Controls.Add(Me.Label50)
		Me.pnlNonTaxableIncome.Controls.Add(Me.Label36)
		Me.pnlNonTaxableIncome.Controls.Add(Me.Label49)
		Me.pnlNonTaxableIncome.Controls.Add(Me.Label40)
		Me.pnlNonTaxableIncome.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.pnlNonTaxableIncome.Location = New System.Drawing.Point(0, 0)
		Me.pnlNonTaxableIncome.Name = "pnlNonTaxableIncome"
		Me.pnlNonTaxableIncome.Size = New System.Drawing.Size(749, 127)
		Me.pnlNonTaxableIncome.TabIndex = 0
		'
		'uneD_Business_FICA_M
		'
		appearance11.BackColor = System.Drawing.Color.Red
		appearance11.BackColorDisabled = System.Drawing.Color.Red
		appearance11.FontData.BoldAsString = "False"
		appearance11.FontData.Name = "Courier New"
		appearance11.ForeColorDisabled = System.Drawing.Color.White
		Me.uneD_Business_FICA_M.Appearance = appearance11
		Me.uneD_Business_FICA_M.BackColor = System.Drawing.Color.Red
		Me.uneD_Business_FICA_M.Enabled = False
		Me.uneD_Business_FICA_M.Font = New System.Drawing.Font("Courier New", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.uneD_Business_FICA_M.FormatString = "#,##0;-#,##0"
		Me.uneD_Business_FICA_M.Location = New System.Drawing.Point(640, 8)
		Me.uneD_Business_FICA_M.MaskInput = "-nnn,nnn,nnn"
		Me.uneD_Business_FICA_M.Name = "uneD_Business_FICA_M"
		Me.uneD_Business_FICA_M.Nullable = True
		Me.uneD_Business_FICA_M.PromptChar = Global.Microsoft.VisualBasic.ChrW(32)
		Me.uneD_Business_FICA_M.Size = New System.Drawing.Size(80, 23)
		Me.uneD_Business_FICA_M.SpinButtonAlignment = Infragistics.Win.ButtonAlignment.Right
		Me.uneD_Business_FICA_M.TabIndex = 49
		Me.uneD_Business_FICA_M.TabNavigation = Infragistics.Win.UltraWinMaskedEdit.MaskedEditTabNavigation.NextControl
		Me.uneD_Business_FICA_M.TabStop = False
		Me.uneD_Business_FICA_M.Value = Nothing
		'
		'uneD_Business_FICA_F
		'
		appearance12.BackColor = System.Drawing.Color.Red
		appearance12.BackColorDisabled = System.Drawing.Color.Red
		appearance12.FontData.BoldAsString = "False"
		appearance12.FontData.Name = "Courier New"
		appearance12.ForeColorDisabled = System.Drawing.Color.White
		Me.uneD_Business_FICA_F.Appearance = appearance12
		Me.uneD_Business_FICA_F.BackColor = System.Drawing.Color.Red
		Me.uneD_Business_FICA_F.Enabled = False
		Me.uneD_Business_FICA_F.Font = New System.Drawing.Font("Courier New", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.uneD_Business_FICA_F.FormatString = "#,##0;-#,##0"
		Me.uneD_Business_FICA_F.Location = New System.Drawing.Point(471, 7)
		Me.uneD_Business_FICA_F.MaskInput = "-nnn,nnn,nnn"
		Me.uneD_Business_FICA_F.Name = "uneD_Business_FICA_F"
		Me.uneD_Business_FICA_F.Nullable = True
		Me.uneD_Business_FICA_F.PromptChar = Global.Microsoft.VisualBasic.ChrW(32)
		Me.uneD_Business_FICA_F.Size = New System.Drawing.Size(80, 23)
		Me.uneD_Business_FICA_F.SpinButtonAlignment = Infragistics.Win.ButtonAlignment.Right
		Me.uneD_Business_FICA_F.TabIndex = 48
		Me.uneD_Business_FICA_F.TabNavigation = Infragistics.Win.UltraWinMaskedEdit.MaskedEditTabNavigation.NextControl
		Me.uneD_Business_FICA_F.TabStop = False
		Me.uneD_Business_FICA_F.Value = Nothing
		'
		'uccD_Royalties_M
		'
		Me.uccD_Royalties_M.BackColor = System.Drawing.Color.Transparent
		Me.uccD_Royalties_M.Location = New System.Drawing.Point(613, 94)
		Me.uccD_Royalties_M.Name = "uccD_Royalties_M"
		Me.uccD_Royalties_M.ShowCalc = True
		Me.uccD_Royalties_M.ShowHelp = True
		Me.uccD_Royalties_M.Size = New System.Drawing.Size(128, 27)
		Me.uccD_Royalties_M.TabIndex = 37
		'
		'uccD_Royalties_F
		'
		Me.uccD_Royalties_F.BackColor = System.Drawing.Color.Transparent
		Me.uccD_Royalties_F.Location = New System.Drawing.Point(445, 94)
		Me.uccD_Royalties_F.Name = "uccD_Royalties_F"
		Me.uccD_Royalties_F.ShowCalc = True
		Me.uccD_Royalties_F.ShowHelp = True
		Me.uccD_Royalties_F.Size = New System.Drawing.Size(128, 27)
		Me.uccD_Royalties_F.TabIndex = 11
		'
		'uccD_Rent_M
		'
		Me.uccD_Rent_M.BackColor = System.Drawing.Color.Transparent
		Me.uccD_Rent_M.Location = New System.Drawing.Point(613, 64)
		Me.uccD_Rent_M.Name = "uccD_Rent_M"
		Me.uccD_Rent_M.ShowCalc = True
		Me.uccD_Rent_M.ShowHelp = True
		Me.uccD_Rent_M.Size = New System.Drawing.Size(128, 27)
		Me.uccD_Rent_M.TabIndex = 36
		'
		'uccD_Rent_F
		'
		Me.uccD_Rent_F.BackColor = System.Drawing.Color.Transparent
		Me.uccD_Rent_F.Location = New System.Drawing.Point(445, 64)
		Me.uccD_Rent_F.Name = "uccD_Rent_F"
		Me.uccD_Rent_F.ShowCalc = True
		Me.uccD_Rent_F.ShowHelp = True
		Me.uccD_Rent_F.Size = New System.Drawing.Size(128, 27)
		Me.uccD_Rent_F.TabIndex = 9
		'
		'uccD_Business_Other_M
		'
		Me.uccD_Business_Other_M.BackColor = System.Drawing.Color.Transparent
		Me.uccD_Business_Other_M.Location = New System.Drawing.Point(613, 34)
		Me.uccD_Business_Other_M.Name = "uccD_Business_Other_M"
		Me.uccD_Business_Other_M.ShowCalc = True
		Me.uccD_Business_Other_M.ShowHelp = True
		Me.uccD_Business_Other_M.Size = New System.Drawing.Size(128, 27)
		Me.uccD_Business_Other_M.TabIndex = 35
		'
		'uccD_Business_Other_F
		'
		Me.uccD_Business_Other_F.BackColor = System.Drawing.Color.Transparent
		Me.uccD_Business_Other_F.Location = New System.Drawing.Point(445, 34)
		Me.uccD_Business_Other_F.Name = "uccD_Business_Other_F"
		Me.uccD_Business_Other_F.ShowCalc = True
		Me.uccD_Business_Other_F.ShowHelp = True
		Me.uccD_Business_Other_F.Size = New System.Drawing.Size(128, 27)
		Me.uccD_Business_Other_F.TabIndex = 7
		'
		'Label49
		'
		Me.Label49.AutoSize = True
		Me.Label49.Location = New System.Drawing.Point(11, 103)
		Me.Label49.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
		Me.Label49.Name = "Label49"
		Me.Label49.Size = New System.Drawing.Size(59, 15)
		Me.Label49.TabIndex = 10
		Me.Label49.Text = "Royalties"
		'
		'Label40
		'
		Me.Label40.AutoSize = True
		Me.Label40.Location = New System.Drawing.Point(11, 43)
		Me.Label40.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
		Me.Label40.Name = "Label40"
		Me.Label40.Size = New System.Drawing.Size(259, 15)
		Me.Label40.TabIndex = 6
		Me.Label40.Text = "Business/Self-employment (other expenses)"
		'
		'IncomeDeductions
		'
		Me.AutoScaleDimensions = New System.Drawing.SizeF(96.0!, 96.0!)
		Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Dpi
		Me.AutoScroll = True
		Me.BackColor = System.Drawing.Color.Transparent
		Me.Controls.Add(Me.pnlNonTaxableIncome)
		Me.Name = "IncomeDeductions"
		Me.Size = New System.Drawing.Size(780, 136)
		Me.pnlNonTaxableIncome.ResumeLayout(False)
		Me.pnlNonTaxableIncome.PerformLayout()
		CType(Me.uneD_Business_FICA_M, System.ComponentModel.ISupportInitialize).EndInit()
		CType(Me.uneD_Business_FICA_F, System.ComponentModel.ISupportInitialize).EndInit()
		Me.ResumeLayout(False)

	End Sub
    Friend WithEvents Label50 As System.Windows.Forms.Label
	Friend WithEvents Label36 As System.Windows.Forms.Label
	Friend WithEvents pnlNonTaxableIncome As System.Windows.Forms.Panel
	Friend WithEvents Label49 As System.Windows.Forms.Label
	Friend WithEvents Label40 As System.Windows.Forms.Label
	Friend WithEvents uccD_Royalties_M As ElbeZa.SupportAZ.CalcAmountCtl.ucCalcAmount
	Friend WithEvents uccD_Royalties_F As ElbeZa.SupportAZ.CalcAmountCtl.ucCalcAmount
	Friend WithEvents uccD_Rent_M As ElbeZa.SupportAZ.CalcAmountCtl.ucCalcAmount
	Friend WithEvents uccD_Rent_F As ElbeZa.SupportAZ.CalcAmountCtl.ucCalcAmount
	Friend WithEvents uccD_Business_Other_M As ElbeZa.SupportAZ.CalcAmountCtl.ucCalcAmount
	Friend WithEvents uccD_Business_Other_F As ElbeZa.SupportAZ.CalcAmountCtl.ucCalcAmount
	Private WithEvents uneD_Business_FICA_M As Infragistics.Win.UltraWinEditors.UltraNumericEditor
	Private WithEvents uneD_Business_FICA_F As Infragistics.Win.UltraWinEditors.UltraNumericEditor
End Class
