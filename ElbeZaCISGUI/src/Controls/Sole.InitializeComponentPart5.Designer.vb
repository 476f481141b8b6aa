Namespace Controls
Partial Class Sole
    Inherits System.Windows.Forms.UserControl

    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponentPart5()
        Dim LtAppearance6 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim LtAppearance7 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim LtAppearance8 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim LtAppearance2 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim LtAppearance1 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim LtAppearance9 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Me.uneNonTaxableIncome_C.Name = "uneNonTaxableIncome_C"
        Me.uneNonTaxableIncome_C.Nullable = True
        Me.uneNonTaxableIncome_C.PromptChar = Global.Microsoft.VisualBasic.ChrW(32)
        Me.uneNonTaxableIncome_C.Size = New System.Drawing.Size(80, 23)
        Me.uneNonTaxableIncome_C.SpinButtonAlignment = Infragistics.Win.ButtonAlignment.Left
        Me.uneNonTaxableIncome_C.TabIndex = 6
        Me.uneNonTaxableIncome_C.TabNavigation = Infragistics.Win.UltraWinMaskedEdit.MaskedEditTabNavigation.NextControl
        Me.uneNonTaxableIncome_C.Value = Nothing
        LtAppearance6.BackColor = System.Drawing.Color.Red
        LtAppearance6.BackColorDisabled = System.Drawing.Color.Red
        LtAppearance6.FontData.BoldAsString = "False"
        LtAppearance6.FontData.Name = "Courier New"
        LtAppearance6.ForeColorDisabled = System.Drawing.Color.White
        Me.uneNetTaxableIncome_NC.Appearance = LtAppearance6
        Me.uneNetTaxableIncome_NC.BackColor = System.Drawing.Color.Red
        Me.uneNetTaxableIncome_NC.Enabled = False
        Me.uneNetTaxableIncome_NC.Font = New System.Drawing.Font("Courier New", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.uneNetTaxableIncome_NC.FormatString = "#,##0;-#,##0"
        Me.uneNetTaxableIncome_NC.Location = New System.Drawing.Point(538, 6)
        Me.uneNetTaxableIncome_NC.MaskInput = "-nnn,nnn,nnn"
        Me.uneNetTaxableIncome_NC.Name = "uneNetTaxableIncome_NC"
        Me.uneNetTaxableIncome_NC.Nullable = True
        Me.uneNetTaxableIncome_NC.PromptChar = Global.Microsoft.VisualBasic.ChrW(32)
        Me.uneNetTaxableIncome_NC.Size = New System.Drawing.Size(80, 23)
        Me.uneNetTaxableIncome_NC.SpinButtonAlignment = Infragistics.Win.ButtonAlignment.Left
        Me.uneNetTaxableIncome_NC.TabIndex = 9
        Me.uneNetTaxableIncome_NC.TabNavigation = Infragistics.Win.UltraWinMaskedEdit.MaskedEditTabNavigation.NextControl
        Me.uneNetTaxableIncome_NC.Value = Nothing
        LtAppearance7.BackColor = System.Drawing.Color.Red
        LtAppearance7.BackColorDisabled = System.Drawing.Color.Red
        LtAppearance7.FontData.BoldAsString = "False"
        LtAppearance7.FontData.Name = "Courier New"
        LtAppearance7.ForeColorDisabled = System.Drawing.Color.White
        Me.uneNetTaxableIncome_C.Appearance = LtAppearance7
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
        Me.uneNetTaxableIncome_C.SpinButtonAlignment = Infragistics.Win.ButtonAlignment.Left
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
        'lbl2c
        '
        Me.lbl2c.AutoSize = True
        Me.lbl2c.Location = New System.Drawing.Point(18, 92)
        Me.lbl2c.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.lbl2c.Name = "lbl2c"
        Me.lbl2c.Size = New System.Drawing.Size(154, 15)
        Me.lbl2c.TabIndex = 9
        Me.lbl2c.Text = "2c. Mandatory Union Dues"
        '
        'lbl2
        '
        Me.lbl2.AutoSize = True
        Me.lbl2.Location = New System.Drawing.Point(3, 9)
        Me.lbl2.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.lbl2.Name = "lbl2"
        Me.lbl2.Size = New System.Drawing.Size(206, 15)
        Me.lbl2.TabIndex = 0
        Me.lbl2.Text = "2.  Adjusted Gross Taxable Income "
        '
        'Label23
        '
        Me.Label23.AutoSize = True
        Me.Label23.Location = New System.Drawing.Point(1, 0)
        Me.Label23.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label23.Name = "Label23"
        Me.Label23.Size = New System.Drawing.Size(460, 15)
        Me.Label23.TabIndex = 0
        Me.Label23.Text = "Please complete Case Info and Income sections before starting sole worksheet."
        '
        'pnlN2
        '
        Me.pnlN2.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.pnlN2.Controls.Add(Me.Label29)
        Me.pnlN2.Controls.Add(Me.uneOtherDepDeductions_NC)
        Me.pnlN2.Controls.Add(Me.uneOtherDepDeductions_C)
        Me.pnlN2.Controls.Add(Me.Label11)
        Me.pnlN2.Controls.Add(Me.Label10)
        Me.pnlN2.Controls.Add(Me.Label9)
        Me.pnlN2.Controls.Add(Me.Label8)
        Me.pnlN2.Controls.Add(Me.uneAdjGrossTaxableInc_NC)
        Me.pnlN2.Controls.Add(Me.uneAdjGrossTaxableInc_C)
        Me.pnlN2.Controls.Add(Me.btnN2_NCP_ODD)
        Me.pnlN2.Controls.Add(Me.btnN2_CP_ODD)
        Me.pnlN2.Controls.Add(Me.uccMandatoryUnionDues_NC)
        Me.pnlN2.Controls.Add(Me.uccMandatoryUnionDues_C)
        Me.pnlN2.Controls.Add(Me.uccPriorChildSupportOrders_NC)
        Me.pnlN2.Controls.Add(Me.uccPriorChildSupportOrders_C)
        Me.pnlN2.Controls.Add(Me.uccIncometaxWithheld_NC)
        Me.pnlN2.Controls.Add(Me.uccIncometaxWithheld_C)
        Me.pnlN2.Controls.Add(Me.lbl2d)
        Me.pnlN2.Controls.Add(Me.lbl2)
        Me.pnlN2.Controls.Add(Me.lbl2c)
        Me.pnlN2.Controls.Add(Me.lbl2b)
        Me.pnlN2.Controls.Add(Me.lbl2a)
        Me.pnlN2.Location = New System.Drawing.Point(0, 481)
        Me.pnlN2.Name = "pnlN2"
        Me.pnlN2.Size = New System.Drawing.Size(777, 151)
        Me.pnlN2.TabIndex = 4
        '
        'Label29
        '
        Me.Label29.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label29.ForeColor = System.Drawing.Color.Blue
        Me.Label29.Location = New System.Drawing.Point(641, 21)
        Me.Label29.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label29.Name = "Label29"
        Me.Label29.Size = New System.Drawing.Size(134, 45)
        Me.Label29.TabIndex = 26
        Me.Label29.Text = "To override tax calculation of 2a, select Tax Method as ""Other"" above."
        '
        'uneOtherDepDeductions_NC
        '
        LtAppearance8.BackColor = System.Drawing.Color.Red
        LtAppearance8.BackColorDisabled = System.Drawing.Color.Red
        LtAppearance8.FontData.BoldAsString = "False"
        LtAppearance8.FontData.Name = "Courier New"
        LtAppearance8.ForeColorDisabled = System.Drawing.Color.White
        Me.uneOtherDepDeductions_NC.Appearance = LtAppearance8
        Me.uneOtherDepDeductions_NC.BackColor = System.Drawing.Color.Red
        Me.uneOtherDepDeductions_NC.Enabled = False
        Me.uneOtherDepDeductions_NC.Font = New System.Drawing.Font("Courier New", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.uneOtherDepDeductions_NC.FormatString = "#,##0;-#,##0"
        Me.uneOtherDepDeductions_NC.Location = New System.Drawing.Point(538, 118)
        Me.uneOtherDepDeductions_NC.MaskInput = "-nnn,nnn,nnn"
        Me.uneOtherDepDeductions_NC.Name = "uneOtherDepDeductions_NC"
        Me.uneOtherDepDeductions_NC.Nullable = True
        Me.uneOtherDepDeductions_NC.PromptChar = Global.Microsoft.VisualBasic.ChrW(32)
        Me.uneOtherDepDeductions_NC.Size = New System.Drawing.Size(80, 23)
        Me.uneOtherDepDeductions_NC.SpinButtonAlignment = Infragistics.Win.ButtonAlignment.Left
        Me.uneOtherDepDeductions_NC.TabIndex = 22
        Me.uneOtherDepDeductions_NC.TabNavigation = Infragistics.Win.UltraWinMaskedEdit.MaskedEditTabNavigation.NextControl
        Me.uneOtherDepDeductions_NC.Value = Nothing
        '
        'uneOtherDepDeductions_C
        '
        LtAppearance2.BackColor = System.Drawing.Color.Red
        LtAppearance2.BackColorDisabled = System.Drawing.Color.Red
        LtAppearance2.FontData.BoldAsString = "False"
        LtAppearance2.FontData.Name = "Courier New"
        LtAppearance2.ForeColorDisabled = System.Drawing.Color.White
        Me.uneOtherDepDeductions_C.Appearance = LtAppearance2
        Me.uneOtherDepDeductions_C.BackColor = System.Drawing.Color.Red
        Me.uneOtherDepDeductions_C.Enabled = False
        Me.uneOtherDepDeductions_C.Font = New System.Drawing.Font("Courier New", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.uneOtherDepDeductions_C.FormatString = "#,##0;-#,##0"
        Me.uneOtherDepDeductions_C.Location = New System.Drawing.Point(389, 118)
        Me.uneOtherDepDeductions_C.MaskInput = "-nnn,nnn,nnn"
        Me.uneOtherDepDeductions_C.Name = "uneOtherDepDeductions_C"
        Me.uneOtherDepDeductions_C.Nullable = True
        Me.uneOtherDepDeductions_C.PromptChar = Global.Microsoft.VisualBasic.ChrW(32)
        Me.uneOtherDepDeductions_C.Size = New System.Drawing.Size(80, 23)
        Me.uneOtherDepDeductions_C.SpinButtonAlignment = Infragistics.Win.ButtonAlignment.Left
        Me.uneOtherDepDeductions_C.TabIndex = 21
        Me.uneOtherDepDeductions_C.TabNavigation = Infragistics.Win.UltraWinMaskedEdit.MaskedEditTabNavigation.NextControl
        Me.uneOtherDepDeductions_C.Value = Nothing
        '
        'Label11
        '
        Me.Label11.AutoSize = True
        Me.Label11.Location = New System.Drawing.Point(346, 123)
        Me.Label11.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label11.Name = "Label11"
        Me.Label11.Size = New System.Drawing.Size(19, 15)
        Me.Label11.TabIndex = 14
        Me.Label11.Text = "(-)"
        '
        'Label10
        '
        Me.Label10.AutoSize = True
        Me.Label10.Location = New System.Drawing.Point(346, 95)
        Me.Label10.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label10.Name = "Label10"
        Me.Label10.Size = New System.Drawing.Size(19, 15)
        Me.Label10.TabIndex = 10
        Me.Label10.Text = "(-)"
        '
        'Label9
        '
        Me.Label9.AutoSize = True
        Me.Label9.Location = New System.Drawing.Point(345, 64)
        Me.Label9.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label9.Name = "Label9"
        Me.Label9.Size = New System.Drawing.Size(19, 15)
        Me.Label9.TabIndex = 7
        Me.Label9.Text = "(-)"
        '
        'Label8
        '
        Me.Label8.AutoSize = True
        Me.Label8.Location = New System.Drawing.Point(345, 37)
        Me.Label8.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label8.Name = "Label8"
        Me.Label8.Size = New System.Drawing.Size(19, 15)
        Me.Label8.TabIndex = 4
        Me.Label8.Text = "(-)"
        '
        'uneAdjGrossTaxableInc_NC
        '
        LtAppearance1.BackColor = System.Drawing.Color.Red
        LtAppearance1.BackColorDisabled = System.Drawing.Color.Red
        LtAppearance1.FontData.BoldAsString = "False"
        LtAppearance1.FontData.Name = "Courier New"
        LtAppearance1.ForeColorDisabled = System.Drawing.Color.White
        Me.uneAdjGrossTaxableInc_NC.Appearance = LtAppearance1
        Me.uneAdjGrossTaxableInc_NC.BackColor = System.Drawing.Color.Red
        Me.uneAdjGrossTaxableInc_NC.Enabled = False
        Me.uneAdjGrossTaxableInc_NC.Font = New System.Drawing.Font("Courier New", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.uneAdjGrossTaxableInc_NC.FormatString = "#,##0;-#,##0"
        Me.uneAdjGrossTaxableInc_NC.Location = New System.Drawing.Point(538, 5)
        Me.uneAdjGrossTaxableInc_NC.MaskInput = "-nnn,nnn,nnn"
        Me.uneAdjGrossTaxableInc_NC.Name = "uneAdjGrossTaxableInc_NC"
        Me.uneAdjGrossTaxableInc_NC.Nullable = True
        Me.uneAdjGrossTaxableInc_NC.PromptChar = Global.Microsoft.VisualBasic.ChrW(32)
        Me.uneAdjGrossTaxableInc_NC.Size = New System.Drawing.Size(80, 23)
        Me.uneAdjGrossTaxableInc_NC.SpinButtonAlignment = Infragistics.Win.ButtonAlignment.Left
        Me.uneAdjGrossTaxableInc_NC.TabIndex = 2
        Me.uneAdjGrossTaxableInc_NC.TabNavigation = Infragistics.Win.UltraWinMaskedEdit.MaskedEditTabNavigation.NextControl
        Me.uneAdjGrossTaxableInc_NC.Value = Nothing
        '
        'uneAdjGrossTaxableInc_C
        '
        LtAppearance9.BackColor = System.Drawing.Color.Red
        LtAppearance9.BackColorDisabled = System.Drawing.Color.Red
        LtAppearance9.FontData.BoldAsString = "False"
        LtAppearance9.FontData.Name = "Courier New"
        LtAppearance9.ForeColorDisabled = System.Drawing.Color.White
        Me.uneAdjGrossTaxableInc_C.Appearance = LtAppearance9
        Me.uneAdjGrossTaxableInc_C.BackColor = System.Drawing.Color.Red
        Me.uneAdjGrossTaxableInc_C.Enabled = False
        Me.uneAdjGrossTaxableInc_C.Font = New System.Drawing.Font("Courier New", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.uneAdjGrossTaxableInc_C.FormatString = "#,##0;-#,##0"
        Me.uneAdjGrossTaxableInc_C.Location = New System.Drawing.Point(389, 5)
        Me.uneAdjGrossTaxableInc_C.MaskInput = "-nnn,nnn,nnn"
        Me.uneAdjGrossTaxableInc_C.Name = "uneAdjGrossTaxableInc_C"
        Me.uneAdjGrossTaxableInc_C.Nullable = True
        Me.uneAdjGrossTaxableInc_C.PromptChar = Global.Microsoft.VisualBasic.ChrW(32)
        Me.uneAdjGrossTaxableInc_C.Size = New System.Drawing.Size(80, 23)
        Me.uneAdjGrossTaxableInc_C.SpinButtonAlignment = Infragistics.Win.ButtonAlignment.Left
        Me.uneAdjGrossTaxableInc_C.TabIndex = 1
        Me.uneAdjGrossTaxableInc_C.TabNavigation = Infragistics.Win.UltraWinMaskedEdit.MaskedEditTabNavigation.NextControl
        Me.uneAdjGrossTaxableInc_C.Value = Nothing
        '
        'btnN2_NCP_ODD
        '
        Me.btnN2_NCP_ODD.BackColor = System.Drawing.Color.LightSkyBlue
        Me.btnN2_NCP_ODD.Location = New System.Drawing.Point(672, 118)
        Me.btnN2_NCP_ODD.Name = "btnN2_NCP_ODD"
        Me.btnN2_NCP_ODD.Size = New System.Drawing.Size(68, 23)
        Me.btnN2_NCP_ODD.TabIndex = 20
        Me.btnN2_NCP_ODD.Text = "NCP-ODD"
        Me.btnN2_NCP_ODD.UseVisualStyleBackColor = False
        '
        'btnN2_CP_ODD
        '
        Me.btnN2_CP_ODD.BackColor = System.Drawing.Color.LightSkyBlue
        Me.btnN2_CP_ODD.Location = New System.Drawing.Point(258, 118)
        Me.btnN2_CP_ODD.Name = "btnN2_CP_ODD"
        Me.btnN2_CP_ODD.Size = New System.Drawing.Size(61, 23)
        Me.btnN2_CP_ODD.TabIndex = 13
        Me.btnN2_CP_ODD.Text = "CP-ODD"
        Me.btnN2_CP_ODD.UseVisualStyleBackColor = False
        '
        'uccMandatoryUnionDues_NC
        '
        Me.uccMandatoryUnionDues_NC.BackColor = System.Drawing.Color.Transparent
        Me.uccMandatoryUnionDues_NC.Location = New System.Drawing.Point(513, 88)
        Me.uccMandatoryUnionDues_NC.Name = "uccMandatoryUnionDues_NC"
        Me.uccMandatoryUnionDues_NC.ShowCalc = True
        Me.uccMandatoryUnionDues_NC.ShowHelp = True
        Me.uccMandatoryUnionDues_NC.Size = New System.Drawing.Size(128, 32)
        Me.uccMandatoryUnionDues_NC.TabIndex = 18
        '
        'uccMandatoryUnionDues_C
        '
        Me.uccMandatoryUnionDues_C.BackColor = System.Drawing.Color.Transparent
        Me.uccMandatoryUnionDues_C.Location = New System.Drawing.Point(364, 88)
        Me.uccMandatoryUnionDues_C.Name = "uccMandatoryUnionDues_C"
        Me.uccMandatoryUnionDues_C.ShowCalc = True
        Me.uccMandatoryUnionDues_C.ShowHelp = True
        Me.uccMandatoryUnionDues_C.Size = New System.Drawing.Size(128, 32)
        Me.uccMandatoryUnionDues_C.TabIndex = 11
        '
        'uccPriorChildSupportOrders_NC
        '
        Me.uccPriorChildSupportOrders_NC.BackColor = System.Drawing.Color.Transparent
        Me.uccPriorChildSupportOrders_NC.Location = New System.Drawing.Point(513, 60)
        Me.uccPriorChildSupportOrders_NC.Name = "uccPriorChildSupportOrders_NC"
        Me.uccPriorChildSupportOrders_NC.ShowCalc = True
        Me.uccPriorChildSupportOrders_NC.ShowHelp = True
        Me.uccPriorChildSupportOrders_NC.Size = New System.Drawing.Size(128, 32)
        Me.uccPriorChildSupportOrders_NC.TabIndex = 17
        '
        'uccPriorChildSupportOrders_C
        '
        Me.uccPriorChildSupportOrders_C.BackColor = System.Drawing.Color.Transparent
        Me.uccPriorChildSupportOrders_C.Location = New System.Drawing.Point(364, 60)
        Me.uccPriorChildSupportOrders_C.Name = "uccPriorChildSupportOrders_C"
        Me.uccPriorChildSupportOrders_C.ShowCalc = True
        Me.uccPriorChildSupportOrders_C.ShowHelp = True
        Me.uccPriorChildSupportOrders_C.Size = New System.Drawing.Size(128, 32)
        Me.uccPriorChildSupportOrders_C.TabIndex = 8
        '
        'uccIncometaxWithheld_NC
        '
        Me.uccIncometaxWithheld_NC.BackColor = System.Drawing.Color.Transparent
        Me.uccIncometaxWithheld_NC.Location = New System.Drawing.Point(513, 30)
        Me.uccIncometaxWithheld_NC.Name = "uccIncometaxWithheld_NC"
        Me.uccIncometaxWithheld_NC.ShowCalc = True
        Me.uccIncometaxWithheld_NC.ShowHelp = True
        Me.uccIncometaxWithheld_NC.Size = New System.Drawing.Size(128, 32)
        Me.uccIncometaxWithheld_NC.TabIndex = 16
        '
        'uccIncometaxWithheld_C
        '
        Me.uccIncometaxWithheld_C.BackColor = System.Drawing.Color.Transparent
        Me.uccIncometaxWithheld_C.Location = New System.Drawing.Point(364, 30)
        Me.uccIncometaxWithheld_C.Name = "uccIncometaxWithheld_C"
        Me.uccIncometaxWithheld_C.ShowCalc = True
        Me.uccIncometaxWithheld_C.ShowHelp = True
        Me.uccIncometaxWithheld_C.Size = New System.Drawing.Size(128, 32)
        Me.uccIncometaxWithheld_C.TabIndex = 5
        '
        'lbl2d
        '
        Me.lbl2d.AutoSize = True
        Me.lbl2d.Location = New System.Drawing.Point(18, 121)
        Me.lbl2d.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.lbl2d.Name = "lbl2d"
        Me.lbl2d.Size = New System.Drawing.Size(193, 15)
        Me.lbl2d.TabIndex = 12
        Me.lbl2d.Text = "2d. Other Dependent Deductions "
        '
        'lblNotes
        '
        Me.lblNotes.AutoSize = True
        Me.lblNotes.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblNotes.Location = New System.Drawing.Point(1, 2)
        Me.lblNotes.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.lblNotes.Name = "lblNotes"
        Me.lblNotes.Size = New System.Drawing.Size(372, 15)
        Me.lblNotes.TabIndex = 0
        Me.lblNotes.Text = "Notes (for internal use only - will not be printed with Worksheet) :"
        Me.lblNotes.TextAlign = System.Drawing.ContentAlignment.TopCenter
        '
        'txtNotes
        '
        Me.txtNotes.Font = New System.Drawing.Font("Courier New", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtNotes.Location = New System.Drawing.Point(0, 18)
        Me.txtNotes.Multiline = True
        Me.txtNotes.Name = "txtNotes"
        Me.txtNotes.ScrollBars = System.Windows.Forms.ScrollBars.Vertical
        Me.txtNotes.Size = New System.Drawing.Size(777, 78)
        Me.txtNotes.TabIndex = 1
        '
        'Panel6
        '
        Me.Panel6.Controls.Add(Me.lblNotes)
        Me.Panel6.Controls.Add(Me.TextBox3)
        Me.Panel6.Controls.Add(Me.txtNotes)
        Me.Panel6.Location = New System.Drawing.Point(0, 2167)
        Me.Panel6.Name = "Panel6"
        Me.Panel6.Size = New System.Drawing.Size(777, 102)
        Me.Panel6.TabIndex = 19
        '
        'TextBox3
        '
        Me.TextBox3.Font = New System.Drawing.Font("Courier New", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TextBox3.Location = New System.Drawing.Point(9, -28)
        Me.TextBox3.Name = "TextBox3"
        Me.TextBox3.ScrollBars = System.Windows.Forms.ScrollBars.Vertical
        Me.TextBox3.Size = New System.Drawing.Size(750, 21)
        Me.TextBox3.TabIndex = 0
        '
        'Sole
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(96.0!, 96.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Dpi
        Me.AutoScroll = True
        Me.BackColor = System.Drawing.Color.Transparent
        Me.Controls.Add(Me.pnlN20Notes)
        Me.Controls.Add(Me.pnlN21_N23)
        Me.Controls.Add(Me.pnlN24)
        Me.Controls.Add(Me.pnlN8_N13)
        Me.Controls.Add(Me.pnlN13Notes)
        Me.Controls.Add(Me.pnlN19_N20)
        Me.Controls.Add(Me.pnlN14_N18)
        Me.Controls.Add(Me.pnlComments)
        Me.Controls.Add(Me.Panel4)
        Me.Controls.Add(Me.Panel1)
        Me.Controls.Add(Me.Panel2)
        Me.Controls.Add(Me.Panel6)
        Me.Controls.Add(Me.pnlPreparedBy)
        Me.Controls.Add(Me.pnlN6_N7)
        Me.Controls.Add(Me.pnlHeading)
        Me.Controls.Add(Me.pnlN1)
        Me.Controls.Add(Me.pnlNames)
        Me.Controls.Add(Me.pnlN3_N5)
        Me.Controls.Add(Me.Label23)
        Me.Controls.Add(Me.pnlN2)
        Me.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Name = "Sole"
        Me.Size = New System.Drawing.Size(780, 2276)
        Me.pnlN20Notes.ResumeLayout(False)
        Me.pnlN20Notes.PerformLayout()
        CType(Me.uneParShareOfObligation_NC, System.ComponentModel.ISupportInitialize).EndInit()
        Me.pnlN21_N23.ResumeLayout(False)
        Me.pnlN21_N23.PerformLayout()
        CType(Me.uneCurrentPovertyGuideline_C, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.uneAdjChildSupportOrder_NC, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.uneCSObligationsWithoutODD_NC, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.uneCSObligationsWithODD_NC, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.uneParShareOfObligation_C, System.ComponentModel.ISupportInitialize).EndInit()
        Me.pnlN24.ResumeLayout(False)
        Me.pnlN24.PerformLayout()
        CType(Me.uneSelfSupportReserveTest_NC, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.uneSelfSupportReserveTest_C, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.uneNumOvernights_C, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.uneTotalChildSupport_Comb, System.ComponentModel.ISupportInitialize).EndInit()
        Me.pnlN8_N13.ResumeLayout(False)
        Me.pnlN8_N13.PerformLayout()
        Me.GroupBox1.ResumeLayout(False)
        CType(Me.PictureBox2, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.PictureBox1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.uneGovtBenefits_Comb, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.uneCourtApprovedExp_Comb, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.uneUnReimbursedExp_Comb, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.uneChildShareInsPremium_Comb, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.uneWorkRelatedChildCare_Comb, System.ComponentModel.ISupportInitialize).EndInit()
        Me.pnlN13Notes.ResumeLayout(False)
        Me.pnlN13Notes.PerformLayout()
        Me.pnlN19_N20.ResumeLayout(False)
        Me.pnlN19_N20.PerformLayout()
        CType(Me.unePerOvernight_NC, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.uneNetChildSupportObligations_NC, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.uneAdjParentingTimeExp_NC, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.uneNumOvernights_Comb, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.uneNumOvernights_NC, System.ComponentModel.ISupportInitialize).EndInit()
        Me.pnlN14_N18.ResumeLayout(False)
        Me.pnlN14_N18.PerformLayout()
        CType(Me.uneExtraordinaryExpPaid_NC, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.uneUnreimbursedHealthcarePaid_NC, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.uneHealthInsChildPaid_NC, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.uneChildCarePaid_NC, System.ComponentModel.ISupportInitialize).EndInit()
        Me.grpNonCustTaxes.ResumeLayout(False)
        Me.grpNonCustTaxes.PerformLayout()
        Me.pnlComments.ResumeLayout(False)
        Me.pnlComments.PerformLayout()
        CType(Me.uneParentTime_C, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.uneParentTime_NC, System.ComponentModel.ISupportInitialize).EndInit()
        Me.grpCustodialTaxes.ResumeLayout(False)
        Me.grpCustodialTaxes.PerformLayout()
        CType(Me.uneChildSupportGuidelinesAward, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.uneNonCustNumAllowances, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.uneCustNumAllowances, System.ComponentModel.ISupportInitialize).EndInit()
        Me.Panel4.ResumeLayout(False)
        Me.Panel4.PerformLayout()
        Me.Panel1.ResumeLayout(False)
        Me.Panel1.PerformLayout()
        CType(Me.uneMaxChildSupportObligation_NC, System.ComponentModel.ISupportInitialize).EndInit()
        Me.Panel2.ResumeLayout(False)
        Me.Panel2.PerformLayout()
        CType(Me.uneChildSupportOrder_NC, System.ComponentModel.ISupportInitialize).EndInit()
        Me.pnlPreparedBy.ResumeLayout(False)
        Me.pnlPreparedBy.PerformLayout()
        CType(Me.unePerShareOfIncome_Comb, System.ComponentModel.ISupportInitialize).EndInit()
        Me.pnlN6_N7.ResumeLayout(False)
        Me.pnlN6_N7.PerformLayout()
        CType(Me.unePerShareOfIncome_NC, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.unePerShareOfIncome_C, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.uneBasicChildSupport_Comb, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.uneNumWitholdingAllowances_NC, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.uneNumOfChildren, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.uneNumWitholdingAllowances_C, System.ComponentModel.ISupportInitialize).EndInit()
        Me.pnlHeading.ResumeLayout(False)
        Me.pnlHeading.PerformLayout()
        Me.pnlN1.ResumeLayout(False)
        Me.pnlN1.PerformLayout()
        Me.grpTaxMethod.ResumeLayout(False)
        Me.Panel5.ResumeLayout(False)
        Me.Panel5.PerformLayout()
        Me.Panel3.ResumeLayout(False)
        Me.Panel3.PerformLayout()
        CType(Me.uneGrossTaxableIncome_NC, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.uneGrossTaxableIncome_C, System.ComponentModel.ISupportInitialize).EndInit()
        Me.pnlNames.ResumeLayout(False)
        Me.pnlNames.PerformLayout()
        CType(Me.uneNumOfChildrenOver12, System.ComponentModel.ISupportInitialize).EndInit()
        Me.pnlN3_N5.ResumeLayout(False)
        Me.pnlN3_N5.PerformLayout()
        CType(Me.uneNetIncome_Comb, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.uneNetIncome_NC, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.uneNetIncome_C, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.uneNonTaxableIncome_NC, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.uneNonTaxableIncome_C, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.uneNetTaxableIncome_NC, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.uneNetTaxableIncome_C, System.ComponentModel.ISupportInitialize).EndInit()
        Me.pnlN2.ResumeLayout(False)
        Me.pnlN2.PerformLayout()
        CType(Me.uneOtherDepDeductions_NC, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.uneOtherDepDeductions_C, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.uneAdjGrossTaxableInc_NC, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.uneAdjGrossTaxableInc_C, System.ComponentModel.ISupportInitialize).EndInit()
        Me.Panel6.ResumeLayout(False)
        Me.Panel6.PerformLayout()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub

End Class
End Namespace
