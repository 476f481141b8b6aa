<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class TaxProration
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
        Dim Appearance8 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim Appearance10 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim Appearance11 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim Appearance12 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim Appearance9 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim Appearance7 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Me.grp300 = New System.Windows.Forms.GroupBox
        Me.Label6 = New System.Windows.Forms.Label
        Me.txtPayTo = New System.Windows.Forms.TextBox
        Me.Label5 = New System.Windows.Forms.Label
        Me.cboTaxPeriod = New System.Windows.Forms.ComboBox
        Me.chkCopySummary = New System.Windows.Forms.CheckBox
        Me.uceDiemAmt = New Infragistics.Win.UltraWinEditors.UltraCurrencyEditor
        Me.Label4 = New System.Windows.Forms.Label
        Me.chkInclude_ = New System.Windows.Forms.CheckBox
        Me.Label3 = New System.Windows.Forms.Label
        Me.Label2 = New System.Windows.Forms.Label
        Me.Label1 = New System.Windows.Forms.Label
        Me.uceSellerAmt = New Infragistics.Win.UltraWinEditors.UltraCurrencyEditor
        Me.uceDueTaxAmt = New Infragistics.Win.UltraWinEditors.UltraCurrencyEditor
        Me.uceTaxDays = New Infragistics.Win.UltraWinEditors.UltraCurrencyEditor
        Me.dtpCloseDt_ = New System.Windows.Forms.DateTimePicker
        Me.dtpStDt_ = New System.Windows.Forms.DateTimePicker
        Me.Label52 = New System.Windows.Forms.Label
        Me.Label53 = New System.Windows.Forms.Label
        Me.uceUnderOverAmt = New Infragistics.Win.UltraWinEditors.UltraCurrencyEditor
        Me.uceSellerRespoDays = New Infragistics.Win.UltraWinEditors.UltraCurrencyEditor
        Me.lblUnderOverPaid = New System.Windows.Forms.Label
        Me.Label74 = New System.Windows.Forms.Label
        Me.btnApply_ = New System.Windows.Forms.Button
        Me.grp300.SuspendLayout()
        CType(Me.uceDiemAmt, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.uceSellerAmt, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.uceDueTaxAmt, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.uceTaxDays, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.uceUnderOverAmt, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.uceSellerRespoDays, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'grp300
        '
        Me.grp300.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
                    Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right, System.Windows.Forms.AnchorStyles)
        Me.grp300.Controls.Add(Me.Label6)
        Me.grp300.Controls.Add(Me.txtPayTo)
        Me.grp300.Controls.Add(Me.Label5)
        Me.grp300.Controls.Add(Me.cboTaxPeriod)
        Me.grp300.Controls.Add(Me.chkCopySummary)
        Me.grp300.Controls.Add(Me.uceDiemAmt)
        Me.grp300.Controls.Add(Me.Label4)
        Me.grp300.Controls.Add(Me.chkInclude_)
        Me.grp300.Controls.Add(Me.Label3)
        Me.grp300.Controls.Add(Me.Label2)
        Me.grp300.Controls.Add(Me.Label1)
        Me.grp300.Controls.Add(Me.uceSellerAmt)
        Me.grp300.Controls.Add(Me.uceDueTaxAmt)
        Me.grp300.Controls.Add(Me.uceTaxDays)
        Me.grp300.Controls.Add(Me.dtpCloseDt_)
        Me.grp300.Controls.Add(Me.dtpStDt_)
        Me.grp300.Controls.Add(Me.Label52)
        Me.grp300.Controls.Add(Me.Label53)
        Me.grp300.Controls.Add(Me.uceUnderOverAmt)
        Me.grp300.Controls.Add(Me.uceSellerRespoDays)
        Me.grp300.Controls.Add(Me.lblUnderOverPaid)
        Me.grp300.Controls.Add(Me.Label74)
        Me.grp300.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.grp300.ForeColor = System.Drawing.Color.Black
        Me.grp300.Location = New System.Drawing.Point(0, 0)
        Me.grp300.Margin = New System.Windows.Forms.Padding(4)
        Me.grp300.Name = "grp300"
        Me.grp300.Padding = New System.Windows.Forms.Padding(4)
        Me.grp300.Size = New System.Drawing.Size(359, 339)
        Me.grp300.TabIndex = 0
        Me.grp300.TabStop = False
        '
        'Label6
        '
        Me.Label6.AutoSize = True
        Me.Label6.Location = New System.Drawing.Point(12, 55)
        Me.Label6.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label6.Name = "Label6"
        Me.Label6.Size = New System.Drawing.Size(69, 15)
        Me.Label6.TabIndex = 2
        Me.Label6.Text = "Payable To"
        '
        'txtPayTo
        '
        Me.txtPayTo.Font = New System.Drawing.Font("Courier New", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtPayTo.Location = New System.Drawing.Point(117, 52)
        Me.txtPayTo.Margin = New System.Windows.Forms.Padding(4)
        Me.txtPayTo.MaxLength = 28
        Me.txtPayTo.Name = "txtPayTo"
        Me.txtPayTo.Size = New System.Drawing.Size(232, 21)
        Me.txtPayTo.TabIndex = 3
        '
        'Label5
        '
        Me.Label5.AutoSize = True
        Me.Label5.Location = New System.Drawing.Point(8, 24)
        Me.Label5.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label5.Name = "Label5"
        Me.Label5.Size = New System.Drawing.Size(68, 15)
        Me.Label5.TabIndex = 0
        Me.Label5.Text = "Tax Period"
        '
        'cboTaxPeriod
        '
        Me.cboTaxPeriod.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cboTaxPeriod.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cboTaxPeriod.FormattingEnabled = True
        Me.cboTaxPeriod.Location = New System.Drawing.Point(239, 21)
        Me.cboTaxPeriod.Name = "cboTaxPeriod"
        Me.cboTaxPeriod.Size = New System.Drawing.Size(110, 23)
        Me.cboTaxPeriod.TabIndex = 1
        '
        'chkCopySummary
        '
        Me.chkCopySummary.AutoSize = True
        Me.chkCopySummary.Location = New System.Drawing.Point(15, 316)
        Me.chkCopySummary.Name = "chkCopySummary"
        Me.chkCopySummary.Size = New System.Drawing.Size(204, 19)
        Me.chkCopySummary.TabIndex = 21
        Me.chkCopySummary.Text = "Copy summary to lines 216-219"
        Me.chkCopySummary.UseVisualStyleBackColor = True
        '
        'uceDiemAmt
        '
        Appearance8.BackColor = System.Drawing.Color.Red
        Appearance8.BackColorDisabled = System.Drawing.Color.Red
        Appearance8.FontData.BoldAsString = "False"
        Appearance8.FontData.Name = "Courier New"
        Appearance8.ForeColorDisabled = System.Drawing.Color.White
        Me.uceDiemAmt.Appearance = Appearance8
        Me.uceDiemAmt.BackColor = System.Drawing.Color.Red
        Me.uceDiemAmt.Enabled = False
        Me.uceDiemAmt.Font = New System.Drawing.Font("Courier New", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.uceDiemAmt.FormatString = "#,##0.00000;-#,##0.00000"
        Me.uceDiemAmt.Location = New System.Drawing.Point(237, 261)
        Me.uceDiemAmt.MaskInput = "-nnn,nnn,nnn.nn"
        Me.uceDiemAmt.Name = "uceDiemAmt"
        Me.uceDiemAmt.PromptChar = Global.Microsoft.VisualBasic.ChrW(32)
        Me.uceDiemAmt.Size = New System.Drawing.Size(112, 23)
        Me.uceDiemAmt.TabIndex = 18
        Me.uceDiemAmt.TabNavigation = Infragistics.Win.UltraWinMaskedEdit.MaskedEditTabNavigation.NextSection
        Me.uceDiemAmt.TabStop = False
        '
        'Label4
        '
        Me.Label4.AutoSize = True
        Me.Label4.Location = New System.Drawing.Point(12, 265)
        Me.Label4.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(133, 15)
        Me.Label4.TabIndex = 17
        Me.Label4.Text = "Calculated per diem is"
        '
        'chkInclude_
        '
        Me.chkInclude_.AutoSize = True
        Me.chkInclude_.Location = New System.Drawing.Point(38, 242)
        Me.chkInclude_.Name = "chkInclude_"
        Me.chkInclude_.Size = New System.Drawing.Size(141, 19)
        Me.chkInclude_.TabIndex = 16
        Me.chkInclude_.Text = "Include Closing Date"
        Me.chkInclude_.UseVisualStyleBackColor = True
        '
        'Label3
        '
        Me.Label3.AutoSize = True
        Me.Label3.Location = New System.Drawing.Point(12, 196)
        Me.Label3.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(164, 15)
        Me.Label3.TabIndex = 12
        Me.Label3.Text = "&5. Amount paid by the Seller"
        '
        'Label2
        '
        Me.Label2.AutoSize = True
        Me.Label2.Location = New System.Drawing.Point(12, 167)
        Me.Label2.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(186, 15)
        Me.Label2.TabIndex = 10
        Me.Label2.Text = "&4. Amount due for the above tax"
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.Location = New System.Drawing.Point(12, 138)
        Me.Label1.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(149, 15)
        Me.Label1.TabIndex = 8
        Me.Label1.Text = "3. Number of days for tax"
        '
        'uceSellerAmt
        '
        Appearance10.FontData.BoldAsString = "False"
        Appearance10.FontData.Name = "Courier New"
        Me.uceSellerAmt.Appearance = Appearance10
        Me.uceSellerAmt.Font = New System.Drawing.Font("Courier New", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.uceSellerAmt.FormatString = "#,##0.00;-#,##0.00"
        Me.uceSellerAmt.Location = New System.Drawing.Point(237, 192)
        Me.uceSellerAmt.MaskInput = "-nnn,nnn,nnn.nn"
        Me.uceSellerAmt.Name = "uceSellerAmt"
        Me.uceSellerAmt.PromptChar = Global.Microsoft.VisualBasic.ChrW(32)
        Me.uceSellerAmt.Size = New System.Drawing.Size(112, 23)
        Me.uceSellerAmt.TabIndex = 13
        Me.uceSellerAmt.TabNavigation = Infragistics.Win.UltraWinMaskedEdit.MaskedEditTabNavigation.NextSection
        '
        'uceDueTaxAmt
        '
        Appearance11.FontData.BoldAsString = "False"
        Appearance11.FontData.Name = "Courier New"
        Me.uceDueTaxAmt.Appearance = Appearance11
        Me.uceDueTaxAmt.Font = New System.Drawing.Font("Courier New", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.uceDueTaxAmt.FormatString = "#,##0.00;-#,##0.00"
        Me.uceDueTaxAmt.Location = New System.Drawing.Point(237, 163)
        Me.uceDueTaxAmt.MaskInput = "-nnn,nnn,nnn.nn"
        Me.uceDueTaxAmt.Name = "uceDueTaxAmt"
        Me.uceDueTaxAmt.PromptChar = Global.Microsoft.VisualBasic.ChrW(32)
        Me.uceDueTaxAmt.Size = New System.Drawing.Size(112, 23)
        Me.uceDueTaxAmt.TabIndex = 11
        Me.uceDueTaxAmt.TabNavigation = Infragistics.Win.UltraWinMaskedEdit.MaskedEditTabNavigation.NextSection
        '
        'uceTaxDays
        '
        Appearance12.FontData.BoldAsString = "False"
        Appearance12.FontData.Name = "Courier New"
        Me.uceTaxDays.Appearance = Appearance12
        Me.uceTaxDays.Font = New System.Drawing.Font("Courier New", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.uceTaxDays.FormatString = "#,##0;-#,##0"
        Me.uceTaxDays.Location = New System.Drawing.Point(237, 134)
        Me.uceTaxDays.MaskInput = "-nnn,nnn,nnn"
        Me.uceTaxDays.Name = "uceTaxDays"
        Me.uceTaxDays.PromptChar = Global.Microsoft.VisualBasic.ChrW(32)
        Me.uceTaxDays.Size = New System.Drawing.Size(112, 23)
        Me.uceTaxDays.TabIndex = 9
        Me.uceTaxDays.TabNavigation = Infragistics.Win.UltraWinMaskedEdit.MaskedEditTabNavigation.NextSection
        '
        'dtpCloseDt_
        '
        Me.dtpCloseDt_.Font = New System.Drawing.Font("Courier New", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.dtpCloseDt_.Format = System.Windows.Forms.DateTimePickerFormat.[Short]
        Me.dtpCloseDt_.Location = New System.Drawing.Point(237, 107)
        Me.dtpCloseDt_.Name = "dtpCloseDt_"
        Me.dtpCloseDt_.ShowCheckBox = True
        Me.dtpCloseDt_.Size = New System.Drawing.Size(112, 21)
        Me.dtpCloseDt_.TabIndex = 7
        '
        'dtpStDt_
        '
        Me.dtpStDt_.Font = New System.Drawing.Font("Courier New", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.dtpStDt_.Format = System.Windows.Forms.DateTimePickerFormat.[Short]
        Me.dtpStDt_.Location = New System.Drawing.Point(237, 80)
        Me.dtpStDt_.Name = "dtpStDt_"
        Me.dtpStDt_.ShowCheckBox = True
        Me.dtpStDt_.Size = New System.Drawing.Size(112, 21)
        Me.dtpStDt_.TabIndex = 5
        '
        'Label52
        '
        Me.Label52.AutoSize = True
        Me.Label52.Location = New System.Drawing.Point(12, 110)
        Me.Label52.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label52.Name = "Label52"
        Me.Label52.Size = New System.Drawing.Size(62, 15)
        Me.Label52.TabIndex = 6
        Me.Label52.Text = "2. C&losing"
        '
        'Label53
        '
        Me.Label53.AutoSize = True
        Me.Label53.Location = New System.Drawing.Point(12, 83)
        Me.Label53.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label53.Name = "Label53"
        Me.Label53.Size = New System.Drawing.Size(129, 15)
        Me.Label53.TabIndex = 4
        Me.Label53.Text = "1. &Starting Date of tax"
        '
        'uceUnderOverAmt
        '
        Appearance9.BackColor = System.Drawing.Color.Red
        Appearance9.BackColorDisabled = System.Drawing.Color.Red
        Appearance9.FontData.BoldAsString = "False"
        Appearance9.FontData.Name = "Courier New"
        Appearance9.ForeColorDisabled = System.Drawing.Color.White
        Me.uceUnderOverAmt.Appearance = Appearance9
        Me.uceUnderOverAmt.BackColor = System.Drawing.Color.Red
        Me.uceUnderOverAmt.Enabled = False
        Me.uceUnderOverAmt.Font = New System.Drawing.Font("Courier New", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.uceUnderOverAmt.FormatString = "#,##0.00;-#,##0.00"
        Me.uceUnderOverAmt.Location = New System.Drawing.Point(237, 290)
        Me.uceUnderOverAmt.MaskInput = "-nnn,nnn,nnn.nn"
        Me.uceUnderOverAmt.Name = "uceUnderOverAmt"
        Me.uceUnderOverAmt.PromptChar = Global.Microsoft.VisualBasic.ChrW(32)
        Me.uceUnderOverAmt.Size = New System.Drawing.Size(112, 23)
        Me.uceUnderOverAmt.TabIndex = 20
        Me.uceUnderOverAmt.TabNavigation = Infragistics.Win.UltraWinMaskedEdit.MaskedEditTabNavigation.NextSection
        Me.uceUnderOverAmt.TabStop = False
        '
        'uceSellerRespoDays
        '
        Appearance7.BackColor = System.Drawing.Color.Red
        Appearance7.BackColorDisabled = System.Drawing.Color.Red
        Appearance7.FontData.BoldAsString = "False"
        Appearance7.FontData.Name = "Courier New"
        Appearance7.ForeColorDisabled = System.Drawing.Color.White
        Me.uceSellerRespoDays.Appearance = Appearance7
        Me.uceSellerRespoDays.BackColor = System.Drawing.Color.Red
        Me.uceSellerRespoDays.Enabled = False
        Me.uceSellerRespoDays.Font = New System.Drawing.Font("Courier New", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.uceSellerRespoDays.FormatString = "#,##0;-#,##0"
        Me.uceSellerRespoDays.Location = New System.Drawing.Point(237, 224)
        Me.uceSellerRespoDays.MaskInput = "-nnn,nnn,nnn"
        Me.uceSellerRespoDays.Name = "uceSellerRespoDays"
        Me.uceSellerRespoDays.PromptChar = Global.Microsoft.VisualBasic.ChrW(32)
        Me.uceSellerRespoDays.Size = New System.Drawing.Size(112, 23)
        Me.uceSellerRespoDays.TabIndex = 15
        Me.uceSellerRespoDays.TabNavigation = Infragistics.Win.UltraWinMaskedEdit.MaskedEditTabNavigation.NextSection
        Me.uceSellerRespoDays.TabStop = False
        '
        'lblUnderOverPaid
        '
        Me.lblUnderOverPaid.AutoSize = True
        Me.lblUnderOverPaid.Location = New System.Drawing.Point(12, 294)
        Me.lblUnderOverPaid.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.lblUnderOverPaid.Name = "lblUnderOverPaid"
        Me.lblUnderOverPaid.Size = New System.Drawing.Size(70, 15)
        Me.lblUnderOverPaid.TabIndex = 19
        Me.lblUnderOverPaid.Text = "Under-Paid"
        '
        'Label74
        '
        Me.Label74.AutoSize = True
        Me.Label74.Location = New System.Drawing.Point(12, 228)
        Me.Label74.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label74.Name = "Label74"
        Me.Label74.Size = New System.Drawing.Size(223, 15)
        Me.Label74.TabIndex = 14
        Me.Label74.Text = "Seller responsible for number of days "
        '
        'btnApply_
        '
        Me.btnApply_.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.btnApply_.Location = New System.Drawing.Point(282, 343)
        Me.btnApply_.Name = "btnApply_"
        Me.btnApply_.Size = New System.Drawing.Size(67, 23)
        Me.btnApply_.TabIndex = 1
        Me.btnApply_.Text = "Apply"
        Me.btnApply_.UseVisualStyleBackColor = True
        '
        'TaxProration
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(96.0!, 96.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Dpi
        Me.Controls.Add(Me.btnApply_)
        Me.Controls.Add(Me.grp300)
        Me.Name = "TaxProration"
        Me.Size = New System.Drawing.Size(363, 369)
        Me.grp300.ResumeLayout(False)
        Me.grp300.PerformLayout()
        CType(Me.uceDiemAmt, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.uceSellerAmt, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.uceDueTaxAmt, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.uceTaxDays, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.uceUnderOverAmt, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.uceSellerRespoDays, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents grp300 As System.Windows.Forms.GroupBox
    Friend WithEvents uceUnderOverAmt As Infragistics.Win.UltraWinEditors.UltraCurrencyEditor
    Friend WithEvents uceSellerRespoDays As Infragistics.Win.UltraWinEditors.UltraCurrencyEditor
    Friend WithEvents lblUnderOverPaid As System.Windows.Forms.Label
    Friend WithEvents Label74 As System.Windows.Forms.Label
    Friend WithEvents dtpCloseDt_ As System.Windows.Forms.DateTimePicker
    Friend WithEvents dtpStDt_ As System.Windows.Forms.DateTimePicker
    Friend WithEvents Label52 As System.Windows.Forms.Label
    Friend WithEvents Label53 As System.Windows.Forms.Label
    Friend WithEvents uceSellerAmt As Infragistics.Win.UltraWinEditors.UltraCurrencyEditor
    Friend WithEvents uceDueTaxAmt As Infragistics.Win.UltraWinEditors.UltraCurrencyEditor
    Friend WithEvents uceTaxDays As Infragistics.Win.UltraWinEditors.UltraCurrencyEditor
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents uceDiemAmt As Infragistics.Win.UltraWinEditors.UltraCurrencyEditor
    Friend WithEvents Label4 As System.Windows.Forms.Label
    Friend WithEvents chkInclude_ As System.Windows.Forms.CheckBox
    Friend WithEvents chkCopySummary As System.Windows.Forms.CheckBox
    Friend WithEvents Label5 As System.Windows.Forms.Label
    Friend WithEvents cboTaxPeriod As System.Windows.Forms.ComboBox
    Friend WithEvents btnApply_ As System.Windows.Forms.Button
    Friend WithEvents txtPayTo As System.Windows.Forms.TextBox
    Friend WithEvents Label6 As System.Windows.Forms.Label

End Class
