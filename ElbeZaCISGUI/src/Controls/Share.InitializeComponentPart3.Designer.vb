Namespace Controls
Partial Class Share
    Inherits System.Windows.Forms.UserControl

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponentPart3()
        Dim Appearance95 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim Appearance96 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim Appearance97 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim Appearance98 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim Appearance99 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim Appearance100 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(Share))
        Dim Appearance101 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim Appearance102 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim Appearance103 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim Appearance104 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim Appearance105 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim Appearance106 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim Appearance107 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim Appearance108 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim Appearance109 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim Appearance110 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        '
        'uneNonTaxableIncome_NC
        '
        Me.uneNonTaxableIncome_NC.Size = New System.Drawing.Size(80, 23)
        Me.uneNonTaxableIncome_NC.SpinButtonAlignment = Infragistics.Win.ButtonAlignment.Right
        Me.uneNonTaxableIncome_NC.TabIndex = 10
        Me.uneNonTaxableIncome_NC.TabNavigation = Infragistics.Win.UltraWinMaskedEdit.MaskedEditTabNavigation.NextControl
        Me.uneNonTaxableIncome_NC.Value = Nothing
        '
        'uneNonTaxableIncome_C
        '
        Appearance95.BackColor = System.Drawing.Color.Red
        Appearance95.BackColorDisabled = System.Drawing.Color.Red
        Appearance95.FontData.BoldAsString = "False"
        Appearance95.FontData.Name = "Courier New"
        Appearance95.ForeColorDisabled = System.Drawing.Color.White
        Me.uneNonTaxableIncome_C.Appearance = Appearance95
        Me.uneNonTaxableIncome_C.BackColor = System.Drawing.Color.Red
        Me.uneNonTaxableIncome_C.Enabled = False
        Me.uneNonTaxableIncome_C.Font = New System.Drawing.Font("Courier New", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.uneNonTaxableIncome_C.FormatString = "#,##0;-#,##0"
        Me.uneNonTaxableIncome_C.Location = New System.Drawing.Point(389, 33)
        Me.uneNonTaxableIncome_C.MaskInput = "-nnn,nnn,nnn"
        Me.uneNonTaxableIncome_C.Name = "uneNonTaxableIncome_C"
        Me.uneNonTaxableIncome_C.Nullable = True
        Me.uneNonTaxableIncome_C.PromptChar = Global.Microsoft.VisualBasic.ChrW(32)
        Me.uneNonTaxableIncome_C.Size = New System.Drawing.Size(80, 23)
        Me.uneNonTaxableIncome_C.SpinButtonAlignment = Infragistics.Win.ButtonAlignment.Right
        Me.uneNonTaxableIncome_C.TabIndex = 6
        Me.uneNonTaxableIncome_C.TabNavigation = Infragistics.Win.UltraWinMaskedEdit.MaskedEditTabNavigation.NextControl
        Me.uneNonTaxableIncome_C.Value = Nothing
        '
        'uneNetTaxableIncome_NC
        '
        Appearance96.BackColor = System.Drawing.Color.Red
        Appearance96.BackColorDisabled = System.Drawing.Color.Red
        Appearance96.FontData.BoldAsString = "False"
        Appearance96.FontData.Name = "Courier New"
        Appearance96.ForeColorDisabled = System.Drawing.Color.White
        Me.uneNetTaxableIncome_NC.Appearance = Appearance96
        Me.uneNetTaxableIncome_NC.BackColor = System.Drawing.Color.Red
        Me.uneNetTaxableIncome_NC.Enabled = False
        Me.uneNetTaxableIncome_NC.Font = New System.Drawing.Font("Courier New", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.uneNetTaxableIncome_NC.FormatString = "#,##0;-#,##0"
        Me.uneNetTaxableIncome_NC.Location = New System.Drawing.Point(539, 6)
        Me.uneNetTaxableIncome_NC.MaskInput = "-nnn,nnn,nnn"
        Me.uneNetTaxableIncome_NC.Name = "uneNetTaxableIncome_NC"
        Me.uneNetTaxableIncome_NC.Nullable = True
        Me.uneNetTaxableIncome_NC.PromptChar = Global.Microsoft.VisualBasic.ChrW(32)
        Me.uneNetTaxableIncome_NC.Size = New System.Drawing.Size(80, 23)
        Me.uneNetTaxableIncome_NC.SpinButtonAlignment = Infragistics.Win.ButtonAlignment.Right
        Me.uneNetTaxableIncome_NC.TabIndex = 9
        Me.uneNetTaxableIncome_NC.TabNavigation = Infragistics.Win.UltraWinMaskedEdit.MaskedEditTabNavigation.NextControl
        Me.uneNetTaxableIncome_NC.Value = Nothing
        '
        'uneNetTaxableIncome_C
        '
        Appearance97.BackColor = System.Drawing.Color.Red
        Appearance97.BackColorDisabled = System.Drawing.Color.Red
        Appearance97.FontData.BoldAsString = "False"
        Appearance97.FontData.Name = "Courier New"
        Appearance97.ForeColorDisabled = System.Drawing.Color.White
        Me.uneNetTaxableIncome_C.Appearance = Appearance97
        Me.uneNetTaxableIncome_C.BackColor = System.Drawing.Color.Red
        Me.uneNetTaxableIncome_C.Enabled = False
        Me.uneNetTaxableIncome_C.Font = New System.Drawing.Font("Courier New", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.uneNetTaxableIncome_C.FormatString = "#,##0;-#,##0"
        Me.uneNetTaxableIncome_C.Location = New System.Drawing.Point(389, 6)
        Me.uneNetTaxableIncome_C.MaskInput = "-nnn,nnn,nnn"
        Me.uneNetTaxableIncome_C.Name = "uneNetTaxableIncome_C"
        Me.uneNetTaxableIncome_C.Nullable = True
        Me.uneNetTaxableIncome_C.PromptChar = Global.Microsoft.VisualBasic.ChrW(32)
        Me.uneNetTaxableIncome_C.Size = New System.Drawing.Size(80, 23)
        Me.uneNetTaxableIncome_C.SpinButtonAlignment = Infragistics.Win.ButtonAlignment.Right
        Me.uneNetTaxableIncome_C.TabIndex = 1
        Me.uneNetTaxableIncome_C.TabNavigation = Infragistics.Win.UltraWinMaskedEdit.MaskedEditTabNavigation.NextControl
        Me.uneNetTaxableIncome_C.Value = Nothing
        '
        'txtNonTaxableIncome_Desc
        '
        Me.txtNonTaxableIncome_Desc.Font = New System.Drawing.Font("Courier New", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtNonTaxableIncome_Desc.Location = New System.Drawing.Point(153, 35)
        Me.txtNonTaxableIncome_Desc.Margin = New System.Windows.Forms.Padding(4)
        Me.txtNonTaxableIncome_Desc.MaxLength = 32
        Me.txtNonTaxableIncome_Desc.Name = "txtNonTaxableIncome_Desc"
        Me.txtNonTaxableIncome_Desc.Size = New System.Drawing.Size(189, 21)
        Me.txtNonTaxableIncome_Desc.TabIndex = 4
        '
        'btnN4
        '
        Me.btnN4.BackColor = System.Drawing.Color.LightSkyBlue
        Me.btnN4.Location = New System.Drawing.Point(3, 35)
        Me.btnN4.Name = "btnN4"
        Me.btnN4.Size = New System.Drawing.Size(25, 23)
        Me.btnN4.TabIndex = 2
        Me.btnN4.Text = "4."
        Me.btnN4.UseVisualStyleBackColor = False
        '
        'lbl5
        '
        Me.lbl5.AutoSize = True
        Me.lbl5.Location = New System.Drawing.Point(3, 65)
        Me.lbl5.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.lbl5.Name = "lbl5"
        Me.lbl5.Size = New System.Drawing.Size(84, 15)
        Me.lbl5.TabIndex = 7
        Me.lbl5.Text = "5. Net Income"
        '
        'lbl3
        '
        Me.lbl3.AutoSize = True
        Me.lbl3.Location = New System.Drawing.Point(4, 8)
        Me.lbl3.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.lbl3.Name = "lbl3"
        Me.lbl3.Size = New System.Drawing.Size(135, 15)
        Me.lbl3.TabIndex = 0
        Me.lbl3.Text = "3. Net Taxable Income "
        '
        'lbl4
        '
        Me.lbl4.AutoSize = True
        Me.lbl4.Location = New System.Drawing.Point(28, 38)
        Me.lbl4.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.lbl4.Name = "lbl4"
        Me.lbl4.Size = New System.Drawing.Size(123, 15)
        Me.lbl4.TabIndex = 3
        Me.lbl4.Text = "Non-Taxable Income"
        '
        'pnlN6_N7
        '
        Me.pnlN6_N7.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.pnlN6_N7.Controls.Add(Me.unePerShareOfIncome_NC)
        Me.pnlN6_N7.Controls.Add(Me.unePerShareOfIncome_C)
        Me.pnlN6_N7.Controls.Add(Me.Label42)
        Me.pnlN6_N7.Controls.Add(Me.Label41)
        Me.pnlN6_N7.Controls.Add(Me.Label40)
        Me.pnlN6_N7.Controls.Add(Me.unePerShareOfIncome_Comb)
        Me.pnlN6_N7.Controls.Add(Me.lbl6)
        Me.pnlN6_N7.Location = New System.Drawing.Point(0, 730)
        Me.pnlN6_N7.Name = "pnlN6_N7"
        Me.pnlN6_N7.Size = New System.Drawing.Size(777, 37)
        Me.pnlN6_N7.TabIndex = 6
        '
        'unePerShareOfIncome_NC
        '
        Appearance98.BackColor = System.Drawing.Color.Red
        Appearance98.BackColorDisabled = System.Drawing.Color.Red
        Appearance98.FontData.BoldAsString = "False"
        Appearance98.FontData.Name = "Courier New"
        Appearance98.ForeColorDisabled = System.Drawing.Color.White
        Me.unePerShareOfIncome_NC.Appearance = Appearance98
        Me.unePerShareOfIncome_NC.BackColor = System.Drawing.Color.Red
        Me.unePerShareOfIncome_NC.Enabled = False
        Me.unePerShareOfIncome_NC.Font = New System.Drawing.Font("Courier New", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.unePerShareOfIncome_NC.FormatString = "#,##0.00;-#,##0.00"
        Me.unePerShareOfIncome_NC.Location = New System.Drawing.Point(539, 6)
        Me.unePerShareOfIncome_NC.MaskInput = "-nnn,nnn,nnn.nn"
        Me.unePerShareOfIncome_NC.Name = "unePerShareOfIncome_NC"
        Me.unePerShareOfIncome_NC.PromptChar = Global.Microsoft.VisualBasic.ChrW(32)
        Me.unePerShareOfIncome_NC.Size = New System.Drawing.Size(80, 23)
        Me.unePerShareOfIncome_NC.TabIndex = 51
        Me.unePerShareOfIncome_NC.TabNavigation = Infragistics.Win.UltraWinMaskedEdit.MaskedEditTabNavigation.NextControl
        Me.unePerShareOfIncome_NC.TabStop = False
        '
        'unePerShareOfIncome_C
        '
        Appearance99.BackColor = System.Drawing.Color.Red
        Appearance99.BackColorDisabled = System.Drawing.Color.Red
        Appearance99.FontData.BoldAsString = "False"
        Appearance99.FontData.Name = "Courier New"
        Appearance99.ForeColorDisabled = System.Drawing.Color.White
        Me.unePerShareOfIncome_C.Appearance = Appearance99
        Me.unePerShareOfIncome_C.BackColor = System.Drawing.Color.Red
        Me.unePerShareOfIncome_C.Enabled = False
        Me.unePerShareOfIncome_C.Font = New System.Drawing.Font("Courier New", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.unePerShareOfIncome_C.FormatString = "#,##0.00;-#,##0.00"
        Me.unePerShareOfIncome_C.Location = New System.Drawing.Point(389, 6)
        Me.unePerShareOfIncome_C.MaskInput = "-nnn,nnn,nnn.nn"
        Me.unePerShareOfIncome_C.Name = "unePerShareOfIncome_C"
        Me.unePerShareOfIncome_C.PromptChar = Global.Microsoft.VisualBasic.ChrW(32)
        Me.unePerShareOfIncome_C.Size = New System.Drawing.Size(80, 23)
        Me.unePerShareOfIncome_C.TabIndex = 50
        Me.unePerShareOfIncome_C.TabNavigation = Infragistics.Win.UltraWinMaskedEdit.MaskedEditTabNavigation.NextControl
        Me.unePerShareOfIncome_C.TabStop = False
        '
        'Label42
        '
        Me.Label42.AutoSize = True
        Me.Label42.Location = New System.Drawing.Point(755, 9)
        Me.Label42.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label42.Name = "Label42"
        Me.Label42.Size = New System.Drawing.Size(16, 15)
        Me.Label42.TabIndex = 9
        Me.Label42.Text = "%"
        '
        'Label41
        '
        Me.Label41.AutoSize = True
        Me.Label41.Location = New System.Drawing.Point(626, 9)
        Me.Label41.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label41.Name = "Label41"
        Me.Label41.Size = New System.Drawing.Size(16, 15)
        Me.Label41.TabIndex = 8
        Me.Label41.Text = "%"
        '
        'Label40
        '
        Me.Label40.AutoSize = True
        Me.Label40.Location = New System.Drawing.Point(476, 9)
        Me.Label40.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label40.Name = "Label40"
        Me.Label40.Size = New System.Drawing.Size(16, 15)
        Me.Label40.TabIndex = 7
        Me.Label40.Text = "%"
        '
        'unePerShareOfIncome_Comb
        '
        Appearance100.BackColor = System.Drawing.Color.Red
        Appearance100.BackColorDisabled = System.Drawing.Color.Red
        Appearance100.FontData.BoldAsString = "False"
        Appearance100.FontData.Name = "Courier New"
        Appearance100.ForeColorDisabled = System.Drawing.Color.White
        Me.unePerShareOfIncome_Comb.Appearance = Appearance100
        Me.unePerShareOfIncome_Comb.BackColor = System.Drawing.Color.Red
        Me.unePerShareOfIncome_Comb.Enabled = False
        Me.unePerShareOfIncome_Comb.Font = New System.Drawing.Font("Courier New", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.unePerShareOfIncome_Comb.FormatString = "#,##0;-#,##0"
        Me.unePerShareOfIncome_Comb.Location = New System.Drawing.Point(668, 5)
        Me.unePerShareOfIncome_Comb.MaskInput = "-nnn,nnn,nnn"
        Me.unePerShareOfIncome_Comb.Name = "unePerShareOfIncome_Comb"
        Me.unePerShareOfIncome_Comb.Nullable = True
        Me.unePerShareOfIncome_Comb.PromptChar = Global.Microsoft.VisualBasic.ChrW(32)
        Me.unePerShareOfIncome_Comb.Size = New System.Drawing.Size(80, 23)
        Me.unePerShareOfIncome_Comb.SpinButtonAlignment = Infragistics.Win.ButtonAlignment.Right
        Me.unePerShareOfIncome_Comb.TabIndex = 3
        Me.unePerShareOfIncome_Comb.TabNavigation = Infragistics.Win.UltraWinMaskedEdit.MaskedEditTabNavigation.NextControl
        Me.unePerShareOfIncome_Comb.Value = 100
        '
        'lbl6
        '
        Me.lbl6.AutoSize = True
        Me.lbl6.Location = New System.Drawing.Point(3, 9)
        Me.lbl6.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.lbl6.Name = "lbl6"
        Me.lbl6.Size = New System.Drawing.Size(182, 15)
        Me.lbl6.TabIndex = 0
        Me.lbl6.Text = "6. Percentage Share of Income"
        '
        'pnlN8_N13
        '
        Me.pnlN8_N13.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.pnlN8_N13.Controls.Add(Me.GroupBox1)
        Me.pnlN8_N13.Controls.Add(Me.uneWorkRelatedChildCare_Comb)
        Me.pnlN8_N13.Controls.Add(Me.uneChildShareInsPremium_Comb)
        Me.pnlN8_N13.Controls.Add(Me.uneUnReimbursedExp_Comb)
        Me.pnlN8_N13.Controls.Add(Me.uneCourtApprovedExp_Comb)
        Me.pnlN8_N13.Controls.Add(Me.uneTotalSupplementalExp_Comb)
        Me.pnlN8_N13.Controls.Add(Me.Label16)
        Me.pnlN8_N13.Controls.Add(Me.Label15)
        Me.pnlN8_N13.Controls.Add(Me.Label14)
        Me.pnlN8_N13.Controls.Add(Me.btnHealthCare)
        Me.pnlN8_N13.Controls.Add(Me.btnLine8)
        Me.pnlN8_N13.Controls.Add(Me.lbl13)
        Me.pnlN8_N13.Controls.Add(Me.lbl11)
        Me.pnlN8_N13.Controls.Add(Me.lbl10)
        Me.pnlN8_N13.Controls.Add(Me.lbl9)
        Me.pnlN8_N13.Controls.Add(Me.lbl8)
        Me.pnlN8_N13.Location = New System.Drawing.Point(0, 1079)
        Me.pnlN8_N13.Name = "pnlN8_N13"
        Me.pnlN8_N13.Size = New System.Drawing.Size(777, 146)
        Me.pnlN8_N13.TabIndex = 12
        '
        'GroupBox1
        '
        Me.GroupBox1.Controls.Add(Me.PictureBox2)
        Me.GroupBox1.Controls.Add(Me.PictureBox1)
        Me.GroupBox1.Controls.Add(Me.Label45)
        Me.GroupBox1.Controls.Add(Me.Label44)
        Me.GroupBox1.Location = New System.Drawing.Point(386, -4)
        Me.GroupBox1.Name = "GroupBox1"
        Me.GroupBox1.Size = New System.Drawing.Size(232, 80)
        Me.GroupBox1.TabIndex = 22
        Me.GroupBox1.TabStop = False
        '
        'PictureBox2
        '
        Me.PictureBox2.Image = CType(resources.GetObject("PictureBox2.Image"), System.Drawing.Image)
        Me.PictureBox2.Location = New System.Drawing.Point(3, 44)
        Me.PictureBox2.Name = "PictureBox2"
        Me.PictureBox2.Size = New System.Drawing.Size(16, 18)
        Me.PictureBox2.TabIndex = 23
        Me.PictureBox2.TabStop = False
        '
        'PictureBox1
        '
        Me.PictureBox1.Image = CType(resources.GetObject("PictureBox1.Image"), System.Drawing.Image)
        Me.PictureBox1.Location = New System.Drawing.Point(3, 12)
        Me.PictureBox1.Name = "PictureBox1"
        Me.PictureBox1.Size = New System.Drawing.Size(16, 18)
        Me.PictureBox1.TabIndex = 23
        Me.PictureBox1.TabStop = False
        '
        'Label45
        '
        Me.Label45.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label45.Location = New System.Drawing.Point(21, 11)
        Me.Label45.Name = "Label45"
        Me.Label45.Size = New System.Drawing.Size(208, 35)
        Me.Label45.TabIndex = 20
        Me.Label45.Text = "Use #16 ""WKS"" to enter amounts for Line 16 and 22."
        '
        'Label44
        '
        Me.Label44.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label44.Location = New System.Drawing.Point(21, 44)
        Me.Label44.Name = "Label44"
        Me.Label44.Size = New System.Drawing.Size(206, 36)
        Me.Label44.TabIndex = 21
        Me.Label44.Text = "Use #17 ""WKS"" to enter amounts for Line 11, 17, 18, 19, 23, 24 and 25."
        '
        'uneWorkRelatedChildCare_Comb
        '
        Appearance101.BackColor = System.Drawing.Color.Red
        Appearance101.BackColorDisabled = System.Drawing.Color.Red
        Appearance101.FontData.BoldAsString = "False"
        Appearance101.FontData.Name = "Courier New"
        Appearance101.ForeColorDisabled = System.Drawing.Color.White
        Me.uneWorkRelatedChildCare_Comb.Appearance = Appearance101
        Me.uneWorkRelatedChildCare_Comb.BackColor = System.Drawing.Color.Red
        Me.uneWorkRelatedChildCare_Comb.Enabled = False
        Me.uneWorkRelatedChildCare_Comb.Font = New System.Drawing.Font("Courier New", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.uneWorkRelatedChildCare_Comb.FormatString = "#,##0;-#,##0"
        Me.uneWorkRelatedChildCare_Comb.Location = New System.Drawing.Point(671, 5)
        Me.uneWorkRelatedChildCare_Comb.MaskInput = "-nnn,nnn,nnn"
        Me.uneWorkRelatedChildCare_Comb.Name = "uneWorkRelatedChildCare_Comb"
        Me.uneWorkRelatedChildCare_Comb.Nullable = True
        Me.uneWorkRelatedChildCare_Comb.PromptChar = Global.Microsoft.VisualBasic.ChrW(32)
        Me.uneWorkRelatedChildCare_Comb.Size = New System.Drawing.Size(80, 23)
        Me.uneWorkRelatedChildCare_Comb.SpinButtonAlignment = Infragistics.Win.ButtonAlignment.Right
        Me.uneWorkRelatedChildCare_Comb.TabIndex = 2
        Me.uneWorkRelatedChildCare_Comb.TabNavigation = Infragistics.Win.UltraWinMaskedEdit.MaskedEditTabNavigation.NextControl
        Me.uneWorkRelatedChildCare_Comb.Value = Nothing
        '
        'uneChildShareInsPremium_Comb
        '
        Appearance102.BackColor = System.Drawing.Color.Red
        Appearance102.BackColorDisabled = System.Drawing.Color.Red
        Appearance102.FontData.BoldAsString = "False"
        Appearance102.FontData.Name = "Courier New"
        Appearance102.ForeColorDisabled = System.Drawing.Color.White
        Me.uneChildShareInsPremium_Comb.Appearance = Appearance102
        Me.uneChildShareInsPremium_Comb.BackColor = System.Drawing.Color.Red
        Me.uneChildShareInsPremium_Comb.Enabled = False
        Me.uneChildShareInsPremium_Comb.Font = New System.Drawing.Font("Courier New", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.uneChildShareInsPremium_Comb.FormatString = "#,##0;-#,##0"
        Me.uneChildShareInsPremium_Comb.Location = New System.Drawing.Point(671, 34)
        Me.uneChildShareInsPremium_Comb.MaskInput = "-nnn,nnn,nnn"
        Me.uneChildShareInsPremium_Comb.Name = "uneChildShareInsPremium_Comb"
        Me.uneChildShareInsPremium_Comb.Nullable = True
        Me.uneChildShareInsPremium_Comb.PromptChar = Global.Microsoft.VisualBasic.ChrW(32)
        Me.uneChildShareInsPremium_Comb.Size = New System.Drawing.Size(80, 23)
        Me.uneChildShareInsPremium_Comb.SpinButtonAlignment = Infragistics.Win.ButtonAlignment.Right
        Me.uneChildShareInsPremium_Comb.TabIndex = 6
        Me.uneChildShareInsPremium_Comb.TabNavigation = Infragistics.Win.UltraWinMaskedEdit.MaskedEditTabNavigation.NextControl
        Me.uneChildShareInsPremium_Comb.Value = Nothing
        '
        'uneUnReimbursedExp_Comb
        '
        Appearance103.BackColor = System.Drawing.Color.Red
        Appearance103.BackColorDisabled = System.Drawing.Color.Red
        Appearance103.FontData.BoldAsString = "False"
        Appearance103.FontData.Name = "Courier New"
        Appearance103.ForeColorDisabled = System.Drawing.Color.White
        Me.uneUnReimbursedExp_Comb.Appearance = Appearance103
        Me.uneUnReimbursedExp_Comb.BackColor = System.Drawing.Color.Red
        Me.uneUnReimbursedExp_Comb.Enabled = False
        Me.uneUnReimbursedExp_Comb.Font = New System.Drawing.Font("Courier New", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.uneUnReimbursedExp_Comb.FormatString = "#,##0;-#,##0"
        Me.uneUnReimbursedExp_Comb.Location = New System.Drawing.Point(671, 62)
        Me.uneUnReimbursedExp_Comb.MaskInput = "-nnn,nnn,nnn"
        Me.uneUnReimbursedExp_Comb.Name = "uneUnReimbursedExp_Comb"
        Me.uneUnReimbursedExp_Comb.Nullable = True
        Me.uneUnReimbursedExp_Comb.PromptChar = Global.Microsoft.VisualBasic.ChrW(32)
        Me.uneUnReimbursedExp_Comb.Size = New System.Drawing.Size(80, 23)
        Me.uneUnReimbursedExp_Comb.SpinButtonAlignment = Infragistics.Win.ButtonAlignment.Right
        Me.uneUnReimbursedExp_Comb.TabIndex = 9
        Me.uneUnReimbursedExp_Comb.TabNavigation = Infragistics.Win.UltraWinMaskedEdit.MaskedEditTabNavigation.NextControl
        Me.uneUnReimbursedExp_Comb.Value = Nothing
        '
        'uneCourtApprovedExp_Comb
        '
        Appearance104.BackColor = System.Drawing.Color.Red
        Appearance104.BackColorDisabled = System.Drawing.Color.Red
        Appearance104.FontData.BoldAsString = "False"
        Appearance104.FontData.Name = "Courier New"
        Appearance104.ForeColorDisabled = System.Drawing.Color.White
        Me.uneCourtApprovedExp_Comb.Appearance = Appearance104
        Me.uneCourtApprovedExp_Comb.BackColor = System.Drawing.Color.Red
        Me.uneCourtApprovedExp_Comb.Enabled = False
        Me.uneCourtApprovedExp_Comb.Font = New System.Drawing.Font("Courier New", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.uneCourtApprovedExp_Comb.FormatString = "#,##0;-#,##0"
        Me.uneCourtApprovedExp_Comb.Location = New System.Drawing.Point(671, 89)
        Me.uneCourtApprovedExp_Comb.MaskInput = "-nnn,nnn,nnn"
        Me.uneCourtApprovedExp_Comb.Name = "uneCourtApprovedExp_Comb"
        Me.uneCourtApprovedExp_Comb.Nullable = True
        Me.uneCourtApprovedExp_Comb.PromptChar = Global.Microsoft.VisualBasic.ChrW(32)
        Me.uneCourtApprovedExp_Comb.Size = New System.Drawing.Size(80, 23)
        Me.uneCourtApprovedExp_Comb.SpinButtonAlignment = Infragistics.Win.ButtonAlignment.Right
        Me.uneCourtApprovedExp_Comb.TabIndex = 12
        Me.uneCourtApprovedExp_Comb.TabNavigation = Infragistics.Win.UltraWinMaskedEdit.MaskedEditTabNavigation.NextControl
        Me.uneCourtApprovedExp_Comb.Value = Nothing
        '
        'uneTotalSupplementalExp_Comb
        '
        Appearance105.BackColor = System.Drawing.Color.Red
        Appearance105.BackColorDisabled = System.Drawing.Color.Red
        Appearance105.FontData.BoldAsString = "False"
        Appearance105.FontData.Name = "Courier New"
        Appearance105.ForeColorDisabled = System.Drawing.Color.White
        Me.uneTotalSupplementalExp_Comb.Appearance = Appearance105
        Me.uneTotalSupplementalExp_Comb.BackColor = System.Drawing.Color.Red
        Me.uneTotalSupplementalExp_Comb.Enabled = False
        Me.uneTotalSupplementalExp_Comb.Font = New System.Drawing.Font("Courier New", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.uneTotalSupplementalExp_Comb.FormatString = "#,##0;-#,##0"
        Me.uneTotalSupplementalExp_Comb.Location = New System.Drawing.Point(671, 116)
        Me.uneTotalSupplementalExp_Comb.MaskInput = "-nnn,nnn,nnn"
        Me.uneTotalSupplementalExp_Comb.Name = "uneTotalSupplementalExp_Comb"
        Me.uneTotalSupplementalExp_Comb.Nullable = True
        Me.uneTotalSupplementalExp_Comb.PromptChar = Global.Microsoft.VisualBasic.ChrW(32)
        Me.uneTotalSupplementalExp_Comb.Size = New System.Drawing.Size(80, 23)
        Me.uneTotalSupplementalExp_Comb.SpinButtonAlignment = Infragistics.Win.ButtonAlignment.Right
        Me.uneTotalSupplementalExp_Comb.TabIndex = 14
        Me.uneTotalSupplementalExp_Comb.TabNavigation = Infragistics.Win.UltraWinMaskedEdit.MaskedEditTabNavigation.NextControl
        Me.uneTotalSupplementalExp_Comb.Value = Nothing
        '
        'Label16
        '
        Me.Label16.AutoSize = True
        Me.Label16.Location = New System.Drawing.Point(344, 86)
        Me.Label16.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label16.Name = "Label16"
        Me.Label16.Size = New System.Drawing.Size(22, 15)
        Me.Label16.TabIndex = 11
        Me.Label16.Text = "(+)"
        '
        'Label15
        '
        Me.Label15.AutoSize = True
        Me.Label15.Location = New System.Drawing.Point(344, 58)
        Me.Label15.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label15.Name = "Label15"
        Me.Label15.Size = New System.Drawing.Size(22, 15)
        Me.Label15.TabIndex = 8
        Me.Label15.Text = "(+)"
        '
        'Label14
        '
        Me.Label14.AutoSize = True
        Me.Label14.Location = New System.Drawing.Point(344, 31)
        Me.Label14.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label14.Name = "Label14"
        Me.Label14.Size = New System.Drawing.Size(22, 15)
        Me.Label14.TabIndex = 5
        Me.Label14.Text = "(+)"
        '
        'btnHealthCare
        '
        Me.btnHealthCare.BackColor = System.Drawing.Color.LightSkyBlue
        Me.btnHealthCare.Font = New System.Drawing.Font("Arial", 9.0!, CType((System.Drawing.FontStyle.Bold Or System.Drawing.FontStyle.Italic), System.Drawing.FontStyle), System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnHealthCare.Location = New System.Drawing.Point(275, 30)
        Me.btnHealthCare.Name = "btnHealthCare"
        Me.btnHealthCare.Size = New System.Drawing.Size(50, 23)
        Me.btnHealthCare.TabIndex = 4
        Me.btnHealthCare.Text = "WKS"
        Me.btnHealthCare.UseVisualStyleBackColor = False
        '
        'btnLine8
        '
        Me.btnLine8.BackColor = System.Drawing.Color.LightSkyBlue
        Me.btnLine8.Font = New System.Drawing.Font("Arial", 9.0!, CType((System.Drawing.FontStyle.Bold Or System.Drawing.FontStyle.Italic), System.Drawing.FontStyle), System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnLine8.Location = New System.Drawing.Point(216, 3)
        Me.btnLine8.Name = "btnLine8"
        Me.btnLine8.Size = New System.Drawing.Size(50, 23)
        Me.btnLine8.TabIndex = 1
        Me.btnLine8.Text = "WKS"
        Me.btnLine8.UseVisualStyleBackColor = False
        '
        'lbl13
        '
        Me.lbl13.AutoSize = True
        Me.lbl13.Location = New System.Drawing.Point(3, 120)
        Me.lbl13.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.lbl13.Name = "lbl13"
        Me.lbl13.Size = New System.Drawing.Size(195, 15)
        Me.lbl13.TabIndex = 13
        Me.lbl13.Text = "20. Total Supplemental Expenses"
        '
        'lbl11
        '
        Me.lbl11.AutoSize = True
        Me.lbl11.Location = New System.Drawing.Point(2, 89)
        Me.lbl11.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.lbl11.Name = "lbl11"
        Me.lbl11.Size = New System.Drawing.Size(264, 15)
        Me.lbl11.TabIndex = 10
        Me.lbl11.Text = "19. Court - Approved  Extraordinary Expenses"
        '
        'lbl10
        '
        Me.lbl10.AutoSize = True
        Me.lbl10.Location = New System.Drawing.Point(2, 61)
        Me.lbl10.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.lbl10.Name = "lbl10"
        Me.lbl10.Size = New System.Drawing.Size(236, 15)
        Me.lbl10.TabIndex = 7
        Me.lbl10.Text = "18. Unreimbursed Health Care Expenses"
        '
        'lbl9
        '
        Me.lbl9.AutoSize = True
        Me.lbl9.Location = New System.Drawing.Point(2, 34)
        Me.lbl9.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.lbl9.Name = "lbl9"
        Me.lbl9.Size = New System.Drawing.Size(270, 15)
        Me.lbl9.TabIndex = 3
        Me.lbl9.Text = "17. Child's Share of Health Insurance Premium"
        '
        'lbl8
        '
        Me.lbl8.AutoSize = True
        Me.lbl8.Location = New System.Drawing.Point(2, 7)
        Me.lbl8.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.lbl8.Name = "lbl8"
        Me.lbl8.Size = New System.Drawing.Size(188, 15)
        Me.lbl8.TabIndex = 0
        Me.lbl8.Text = "16. Net Work-Related Child Care"
        '
        'pnlN13Notes
        '
        Me.pnlN13Notes.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.pnlN13Notes.Controls.Add(Me.lbl13Notes)
        Me.pnlN13Notes.Location = New System.Drawing.Point(0, 829)
        Me.pnlN13Notes.Name = "pnlN13Notes"
        Me.pnlN13Notes.Size = New System.Drawing.Size(777, 34)
        Me.pnlN13Notes.TabIndex = 8
        '
        'lbl13Notes
        '
        Me.lbl13Notes.AutoSize = True
        Me.lbl13Notes.Location = New System.Drawing.Point(103, 9)
        Me.lbl13Notes.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.lbl13Notes.Name = "lbl13Notes"
        Me.lbl13Notes.Size = New System.Drawing.Size(629, 15)
        Me.lbl13Notes.TabIndex = 0
        Me.lbl13Notes.Text = "If PAR time sharing is less than the equivalent of two overnights per week (28%), " & _
            "use Sole Custody Worksheet "
        '
        'pnlN14_N18
        '
        Me.pnlN14_N18.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.pnlN14_N18.Controls.Add(Me.Label36)
        Me.pnlN14_N18.Controls.Add(Me.unePARSharedParentingVarExp_NC)
        Me.pnlN14_N18.Controls.Add(Me.unePARShareOfSPChildSupAmt_NC)
        Me.pnlN14_N18.Controls.Add(Me.uneGovtBenefits_Comb)
        Me.pnlN14_N18.Controls.Add(Me.uneSharedParentingChildSupAmt_Comb)
        Me.pnlN14_N18.Controls.Add(Me.unePARSharedParentingFixedExp_NC)
        Me.pnlN14_N18.Controls.Add(Me.lbl14)
        Me.pnlN14_N18.Controls.Add(Me.lbl18)
        Me.pnlN14_N18.Controls.Add(Me.lbl17)
        Me.pnlN14_N18.Controls.Add(Me.lbl16)
        Me.pnlN14_N18.Controls.Add(Me.lbl15)
        Me.pnlN14_N18.Location = New System.Drawing.Point(0, 895)
        Me.pnlN14_N18.Name = "pnlN14_N18"
        Me.pnlN14_N18.Size = New System.Drawing.Size(777, 152)
        Me.pnlN14_N18.TabIndex = 10
        '
        'Label36
        '
        Me.Label36.AutoSize = True
        Me.Label36.Location = New System.Drawing.Point(346, 36)
        Me.Label36.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label36.Name = "Label36"
        Me.Label36.Size = New System.Drawing.Size(19, 15)
        Me.Label36.TabIndex = 3
        Me.Label36.Text = "(-)"
        '
        'unePARSharedParentingVarExp_NC
        '
        Appearance106.BackColor = System.Drawing.Color.Red
        Appearance106.BackColorDisabled = System.Drawing.Color.Red
        Appearance106.FontData.BoldAsString = "False"
        Appearance106.FontData.Name = "Courier New"
        Appearance106.ForeColorDisabled = System.Drawing.Color.White
        Me.unePARSharedParentingVarExp_NC.Appearance = Appearance106
        Me.unePARSharedParentingVarExp_NC.BackColor = System.Drawing.Color.Red
        Me.unePARSharedParentingVarExp_NC.Enabled = False
        Me.unePARSharedParentingVarExp_NC.Font = New System.Drawing.Font("Courier New", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.unePARSharedParentingVarExp_NC.FormatString = "#,##0;-#,##0"
        Me.unePARSharedParentingVarExp_NC.Location = New System.Drawing.Point(538, 120)
        Me.unePARSharedParentingVarExp_NC.MaskInput = "-nnn,nnn,nnn"
        Me.unePARSharedParentingVarExp_NC.Name = "unePARSharedParentingVarExp_NC"
        Me.unePARSharedParentingVarExp_NC.Nullable = True
        Me.unePARSharedParentingVarExp_NC.PromptChar = Global.Microsoft.VisualBasic.ChrW(32)
        Me.unePARSharedParentingVarExp_NC.Size = New System.Drawing.Size(80, 23)
        Me.unePARSharedParentingVarExp_NC.SpinButtonAlignment = Infragistics.Win.ButtonAlignment.Right
        Me.unePARSharedParentingVarExp_NC.TabIndex = 8
        Me.unePARSharedParentingVarExp_NC.TabNavigation = Infragistics.Win.UltraWinMaskedEdit.MaskedEditTabNavigation.NextControl
        Me.unePARSharedParentingVarExp_NC.Value = Nothing
        '
        'unePARShareOfSPChildSupAmt_NC
        '
        Appearance107.BackColor = System.Drawing.Color.Red
        Appearance107.BackColorDisabled = System.Drawing.Color.Red
        Appearance107.FontData.BoldAsString = "False"
        Appearance107.FontData.Name = "Courier New"
        Appearance107.ForeColorDisabled = System.Drawing.Color.White
        Me.unePARShareOfSPChildSupAmt_NC.Appearance = Appearance107
        Me.unePARShareOfSPChildSupAmt_NC.BackColor = System.Drawing.Color.Red
        Me.unePARShareOfSPChildSupAmt_NC.Enabled = False
        Me.unePARShareOfSPChildSupAmt_NC.Font = New System.Drawing.Font("Courier New", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.unePARShareOfSPChildSupAmt_NC.FormatString = "#,##0;-#,##0"
        Me.unePARShareOfSPChildSupAmt_NC.Location = New System.Drawing.Point(538, 90)
        Me.unePARShareOfSPChildSupAmt_NC.MaskInput = "-nnn,nnn,nnn"
        Me.unePARShareOfSPChildSupAmt_NC.Name = "unePARShareOfSPChildSupAmt_NC"
        Me.unePARShareOfSPChildSupAmt_NC.Nullable = True
        Me.unePARShareOfSPChildSupAmt_NC.PromptChar = Global.Microsoft.VisualBasic.ChrW(32)
        Me.unePARShareOfSPChildSupAmt_NC.Size = New System.Drawing.Size(80, 23)
        Me.unePARShareOfSPChildSupAmt_NC.SpinButtonAlignment = Infragistics.Win.ButtonAlignment.Right
        Me.unePARShareOfSPChildSupAmt_NC.TabIndex = 5
        Me.unePARShareOfSPChildSupAmt_NC.TabNavigation = Infragistics.Win.UltraWinMaskedEdit.MaskedEditTabNavigation.NextControl
        Me.unePARShareOfSPChildSupAmt_NC.Value = Nothing
        '
        'uneGovtBenefits_Comb
        '
        Appearance108.BackColor = System.Drawing.Color.Red
        Appearance108.BackColorDisabled = System.Drawing.Color.Red
        Appearance108.FontData.BoldAsString = "False"
        Appearance108.FontData.Name = "Courier New"
        Appearance108.ForeColorDisabled = System.Drawing.Color.White
        Me.uneGovtBenefits_Comb.Appearance = Appearance108
        Me.uneGovtBenefits_Comb.BackColor = System.Drawing.Color.Red
        Me.uneGovtBenefits_Comb.Enabled = False
        Me.uneGovtBenefits_Comb.Font = New System.Drawing.Font("Courier New", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.uneGovtBenefits_Comb.FormatString = "#,##0;-#,##0"
        Me.uneGovtBenefits_Comb.Location = New System.Drawing.Point(670, 34)
        Me.uneGovtBenefits_Comb.MaskInput = "-nnn,nnn,nnn"
        Me.uneGovtBenefits_Comb.Name = "uneGovtBenefits_Comb"
        Me.uneGovtBenefits_Comb.Nullable = True
        Me.uneGovtBenefits_Comb.PromptChar = Global.Microsoft.VisualBasic.ChrW(32)
        Me.uneGovtBenefits_Comb.Size = New System.Drawing.Size(80, 23)
        Me.uneGovtBenefits_Comb.SpinButtonAlignment = Infragistics.Win.ButtonAlignment.Right
        Me.uneGovtBenefits_Comb.TabIndex = 9
        Me.uneGovtBenefits_Comb.TabNavigation = Infragistics.Win.UltraWinMaskedEdit.MaskedEditTabNavigation.NextControl
        Me.uneGovtBenefits_Comb.Value = Nothing
        '
        'uneSharedParentingChildSupAmt_Comb
        '
        Appearance109.BackColor = System.Drawing.Color.Red
        Appearance109.BackColorDisabled = System.Drawing.Color.Red
        Appearance109.FontData.BoldAsString = "False"
        Appearance109.FontData.Name = "Courier New"
        Appearance109.ForeColorDisabled = System.Drawing.Color.White
        Me.uneSharedParentingChildSupAmt_Comb.Appearance = Appearance109
        Me.uneSharedParentingChildSupAmt_Comb.BackColor = System.Drawing.Color.Red
        Me.uneSharedParentingChildSupAmt_Comb.Enabled = False
        Me.uneSharedParentingChildSupAmt_Comb.Font = New System.Drawing.Font("Courier New", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.uneSharedParentingChildSupAmt_Comb.FormatString = "#,##0;-#,##0"
        Me.uneSharedParentingChildSupAmt_Comb.Location = New System.Drawing.Point(670, 63)
        Me.uneSharedParentingChildSupAmt_Comb.MaskInput = "-nnn,nnn,nnn"
        Me.uneSharedParentingChildSupAmt_Comb.Name = "uneSharedParentingChildSupAmt_Comb"
        Me.uneSharedParentingChildSupAmt_Comb.Nullable = True
        Me.uneSharedParentingChildSupAmt_Comb.PromptChar = Global.Microsoft.VisualBasic.ChrW(32)
        Me.uneSharedParentingChildSupAmt_Comb.Size = New System.Drawing.Size(80, 23)
        Me.uneSharedParentingChildSupAmt_Comb.SpinButtonAlignment = Infragistics.Win.ButtonAlignment.Right
        Me.uneSharedParentingChildSupAmt_Comb.TabIndex = 10
        Me.uneSharedParentingChildSupAmt_Comb.TabNavigation = Infragistics.Win.UltraWinMaskedEdit.MaskedEditTabNavigation.NextControl
        Me.uneSharedParentingChildSupAmt_Comb.Value = Nothing
        '
        'unePARSharedParentingFixedExp_NC
        '
        Appearance110.BackColor = System.Drawing.Color.Red
        Appearance110.BackColorDisabled = System.Drawing.Color.Red
        Appearance110.FontData.BoldAsString = "False"
        Appearance110.FontData.Name = "Courier New"
        Appearance110.ForeColorDisabled = System.Drawing.Color.White
        Me.unePARSharedParentingFixedExp_NC.Appearance = Appearance110
        Me.unePARSharedParentingFixedExp_NC.BackColor = System.Drawing.Color.Red
        Me.unePARSharedParentingFixedExp_NC.Enabled = False
        Me.unePARSharedParentingFixedExp_NC.Font = New System.Drawing.Font("Courier New", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.unePARSharedParentingFixedExp_NC.FormatString = "#,##0;-#,##0"
        Me.unePARSharedParentingFixedExp_NC.Location = New System.Drawing.Point(539, 5)
        Me.unePARSharedParentingFixedExp_NC.MaskInput = "-nnn,nnn,nnn"
        Me.unePARSharedParentingFixedExp_NC.Name = "unePARSharedParentingFixedExp_NC"
        Me.unePARSharedParentingFixedExp_NC.Nullable = True
        Me.unePARSharedParentingFixedExp_NC.PromptChar = Global.Microsoft.VisualBasic.ChrW(32)
        Me.unePARSharedParentingFixedExp_NC.Size = New System.Drawing.Size(80, 23)
        Me.unePARSharedParentingFixedExp_NC.SpinButtonAlignment = Infragistics.Win.ButtonAlignment.Right
        Me.unePARSharedParentingFixedExp_NC.TabIndex = 1
        Me.unePARSharedParentingFixedExp_NC.TabNavigation = Infragistics.Win.UltraWinMaskedEdit.MaskedEditTabNavigation.NextControl
        Me.unePARSharedParentingFixedExp_NC.Value = Nothing
        '
        'lbl14
        '
        Me.lbl14.AutoSize = True
        Me.lbl14.Location = New System.Drawing.Point(2, 9)
        Me.lbl14.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.lbl14.Name = "lbl14"
        Me.lbl14.Size = New System.Drawing.Size(245, 15)
        Me.lbl14.TabIndex = 0
        Me.lbl14.Text = "10. PAR Shared Parenting Fixed Expenses"
        '
        'lbl18
        '
        Me.lbl18.AutoSize = True
        Me.lbl18.Location = New System.Drawing.Point(3, 121)
        Me.lbl18.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.lbl18.Name = "lbl18"
        Me.lbl18.Size = New System.Drawing.Size(262, 15)
        Me.lbl18.TabIndex = 7
        Me.lbl18.Text = "14. PAR Shared Parenting Variable Expenses"
        '
        'lbl17
        '
        Me.lbl17.AutoSize = True
        Me.lbl17.Location = New System.Drawing.Point(3, 93)
        Me.lbl17.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.lbl17.Name = "lbl17"
        Me.lbl17.Size = New System.Drawing.Size(282, 15)
        Me.lbl17.TabIndex = 6
        Me.lbl17.Text = "13. PAR Share of SP Basic Child Support Amount"
        '
        'lbl16
        '
        Me.lbl16.AutoSize = True
        Me.lbl16.Location = New System.Drawing.Point(3, 65)
        Me.lbl16.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.lbl16.Name = "lbl16"
        Me.lbl16.Size = New System.Drawing.Size(287, 15)
        Me.lbl16.TabIndex = 4
        Me.lbl16.Text = "12. Shared Parenting Basic Child Support Amount"
        '
        'lbl15
        '
        Me.lbl15.AutoSize = True
        Me.lbl15.Location = New System.Drawing.Point(3, 36)
        Me.lbl15.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.lbl15.Name = "lbl15"
        Me.lbl15.Size = New System.Drawing.Size(217, 15)
        Me.lbl15.TabIndex = 2
        Me.lbl15.Text = "11. Government Benefits for the Child"
        '
        'pnlN19_N20
        '
        Me.pnlN19_N20.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.pnlN19_N20.Controls.Add(Me.unePerOvernights_C)
        Me.pnlN19_N20.Controls.Add(Me.unePerOvernight_NC)
        Me.pnlN19_N20.Controls.Add(Me.Label37)
        Me.pnlN19_N20.Controls.Add(Me.Label24)
        Me.pnlN19_N20.Controls.Add(Me.Label13)
        Me.pnlN19_N20.Controls.Add(Me.Label2)
        Me.pnlN19_N20.Controls.Add(Me.Label3)
        Me.pnlN19_N20.Controls.Add(Me.uneNumOvernights_Comb)
        Me.pnlN19_N20.Controls.Add(Me.uneNumOvernights_NC)
        Me.pnlN19_N20.Controls.Add(Me.uneNumOvernights_C)
        Me.pnlN19_N20.Controls.Add(Me.unePerOvernights_Comb)
        Me.pnlN19_N20.Location = New System.Drawing.Point(0, 766)
        Me.pnlN19_N20.Name = "pnlN19_N20"
    End Sub


End Class
End Namespace
