Namespace Controls
Partial Class PartDC
    Inherits System.Windows.Forms.UserControl

    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponentPart6()
        Dim Appearance1 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim Appearance2 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim Appearance3 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim Appearance4 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim Appearance5 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim Appearance6 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim Appearance7 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim Appearance8 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        '
        'DC_P_Sports_EN
        '
        Me.DC_P_Sports_EN.Location = New System.Drawing.Point(427, 563)
        Me.DC_P_Sports_EN.Name = "DC_P_Sports_EN"
        Me.DC_P_Sports_EN.Size = New System.Drawing.Size(20, 21)
        Me.DC_P_Sports_EN.TabIndex = 166
        Me.DC_P_Sports_EN.TabStop = False
        Me.DC_P_Sports_EN.UseVisualStyleBackColor = True
        '
        'DC_P_ClubDues_EN
        '
        Me.DC_P_ClubDues_EN.Location = New System.Drawing.Point(427, 534)
        Me.DC_P_ClubDues_EN.Name = "DC_P_ClubDues_EN"
        Me.DC_P_ClubDues_EN.Size = New System.Drawing.Size(20, 21)
        Me.DC_P_ClubDues_EN.TabIndex = 166
        Me.DC_P_ClubDues_EN.TabStop = False
        Me.DC_P_ClubDues_EN.UseVisualStyleBackColor = True
        '
        'DC_P_Help_EN
        '
        Me.DC_P_Help_EN.Location = New System.Drawing.Point(427, 305)
        Me.DC_P_Help_EN.Name = "DC_P_Help_EN"
        Me.DC_P_Help_EN.Size = New System.Drawing.Size(20, 21)
        Me.DC_P_Help_EN.TabIndex = 166
        Me.DC_P_Help_EN.TabStop = False
        Me.DC_P_Help_EN.UseVisualStyleBackColor = True
        '
        'DC_P_HairCare_EN
        '
        Me.DC_P_HairCare_EN.Location = New System.Drawing.Point(427, 277)
        Me.DC_P_HairCare_EN.Name = "DC_P_HairCare_EN"
        Me.DC_P_HairCare_EN.Size = New System.Drawing.Size(20, 21)
        Me.DC_P_HairCare_EN.TabIndex = 166
        Me.DC_P_HairCare_EN.TabStop = False
        Me.DC_P_HairCare_EN.UseVisualStyleBackColor = True
        '
        'DC_P_DryCleaning_EN
        '
        Me.DC_P_DryCleaning_EN.Location = New System.Drawing.Point(427, 247)
        Me.DC_P_DryCleaning_EN.Name = "DC_P_DryCleaning_EN"
        Me.DC_P_DryCleaning_EN.Size = New System.Drawing.Size(20, 21)
        Me.DC_P_DryCleaning_EN.TabIndex = 166
        Me.DC_P_DryCleaning_EN.TabStop = False
        Me.DC_P_DryCleaning_EN.UseVisualStyleBackColor = True
        '
        'DC_P_Clothing_EN
        '
        Me.DC_P_Clothing_EN.Location = New System.Drawing.Point(427, 220)
        Me.DC_P_Clothing_EN.Name = "DC_P_Clothing_EN"
        Me.DC_P_Clothing_EN.Size = New System.Drawing.Size(20, 21)
        Me.DC_P_Clothing_EN.TabIndex = 166
        Me.DC_P_Clothing_EN.TabStop = False
        Me.DC_P_Clothing_EN.UseVisualStyleBackColor = True
        '
        'DC_P_Restaurants_EN
        '
        Me.DC_P_Restaurants_EN.Location = New System.Drawing.Point(427, 192)
        Me.DC_P_Restaurants_EN.Name = "DC_P_Restaurants_EN"
        Me.DC_P_Restaurants_EN.Size = New System.Drawing.Size(20, 21)
        Me.DC_P_Restaurants_EN.TabIndex = 166
        Me.DC_P_Restaurants_EN.TabStop = False
        Me.DC_P_Restaurants_EN.UseVisualStyleBackColor = True
        '
        'DC_P_SchoolLunch_EN
        '
        Me.DC_P_SchoolLunch_EN.Location = New System.Drawing.Point(427, 165)
        Me.DC_P_SchoolLunch_EN.Name = "DC_P_SchoolLunch_EN"
        Me.DC_P_SchoolLunch_EN.Size = New System.Drawing.Size(20, 21)
        Me.DC_P_SchoolLunch_EN.TabIndex = 166
        Me.DC_P_SchoolLunch_EN.TabStop = False
        Me.DC_P_SchoolLunch_EN.UseVisualStyleBackColor = True
        '
        'DC_P_NonPresDrugs_EN
        '
        Me.DC_P_NonPresDrugs_EN.Location = New System.Drawing.Point(427, 138)
        Me.DC_P_NonPresDrugs_EN.Name = "DC_P_NonPresDrugs_EN"
        Me.DC_P_NonPresDrugs_EN.Size = New System.Drawing.Size(20, 21)
        Me.DC_P_NonPresDrugs_EN.TabIndex = 166
        Me.DC_P_NonPresDrugs_EN.TabStop = False
        Me.DC_P_NonPresDrugs_EN.UseVisualStyleBackColor = True
        '
        'DC_P_PresDrugs_EN
        '
        Me.DC_P_PresDrugs_EN.Location = New System.Drawing.Point(427, 111)
        Me.DC_P_PresDrugs_EN.Name = "DC_P_PresDrugs_EN"
        Me.DC_P_PresDrugs_EN.Size = New System.Drawing.Size(20, 21)
        Me.DC_P_PresDrugs_EN.TabIndex = 166
        Me.DC_P_PresDrugs_EN.TabStop = False
        Me.DC_P_PresDrugs_EN.UseVisualStyleBackColor = True
        '
        'DC_P_Food_EN
        '
        Me.DC_P_Food_EN.Location = New System.Drawing.Point(427, 84)
        Me.DC_P_Food_EN.Name = "DC_P_Food_EN"
        Me.DC_P_Food_EN.Size = New System.Drawing.Size(20, 21)
        Me.DC_P_Food_EN.TabIndex = 166
        Me.DC_P_Food_EN.TabStop = False
        Me.DC_P_Food_EN.UseVisualStyleBackColor = True
        '
        'uneDC_Total_C
        '
        Appearance1.BackColor = System.Drawing.Color.Red
        Appearance1.BackColorDisabled = System.Drawing.Color.Red
        Appearance1.FontData.BoldAsString = "False"
        Appearance1.FontData.Name = "Courier New"
        Appearance1.ForeColorDisabled = System.Drawing.Color.White
        Me.uneDC_Total_C.Appearance = Appearance1
        Me.uneDC_Total_C.BackColor = System.Drawing.Color.Red
        Me.uneDC_Total_C.Enabled = False
        Me.uneDC_Total_C.Font = New System.Drawing.Font("Courier New", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.uneDC_Total_C.FormatString = "#,##0;-#,##0"
        Me.uneDC_Total_C.Location = New System.Drawing.Point(596, 1583)
        Me.uneDC_Total_C.MaskInput = "-nnn,nnn,nnn,nnn,nnn"
        Me.uneDC_Total_C.Name = "uneDC_Total_C"
        Me.uneDC_Total_C.PromptChar = " "c
        Me.uneDC_Total_C.Size = New System.Drawing.Size(92, 23)
        Me.uneDC_Total_C.TabIndex = 165
        Me.uneDC_Total_C.TabNavigation = Infragistics.Win.UltraWinMaskedEdit.MaskedEditTabNavigation.NextControl
        Me.uneDC_Total_C.TabStop = False
        '
        'uneDC_Total_J
        '
        Appearance2.BackColor = System.Drawing.Color.Red
        Appearance2.BackColorDisabled = System.Drawing.Color.Red
        Appearance2.FontData.BoldAsString = "False"
        Appearance2.FontData.Name = "Courier New"
        Appearance2.ForeColorDisabled = System.Drawing.Color.White
        Me.uneDC_Total_J.Appearance = Appearance2
        Me.uneDC_Total_J.BackColor = System.Drawing.Color.Red
        Me.uneDC_Total_J.Enabled = False
        Me.uneDC_Total_J.Font = New System.Drawing.Font("Courier New", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.uneDC_Total_J.FormatString = "#,##0;-#,##0"
        Me.uneDC_Total_J.Location = New System.Drawing.Point(467, 1583)
        Me.uneDC_Total_J.MaskInput = "-nnn,nnn,nnn,nnn,nnn"
        Me.uneDC_Total_J.Name = "uneDC_Total_J"
        Me.uneDC_Total_J.PromptChar = " "c
        Me.uneDC_Total_J.Size = New System.Drawing.Size(92, 23)
        Me.uneDC_Total_J.TabIndex = 164
        Me.uneDC_Total_J.TabNavigation = Infragistics.Win.UltraWinMaskedEdit.MaskedEditTabNavigation.NextControl
        Me.uneDC_Total_J.TabStop = False
        '
        'grpDebtService
        '
        Me.grpDebtService.Controls.Add(Me.Label65)
        Me.grpDebtService.Controls.Add(Me.uneDC_DebtService_C)
        Me.grpDebtService.Controls.Add(Me.uneDC_DebtService_J)
        Me.grpDebtService.Controls.Add(Me.chkDC_DebtService_Auto_C)
        Me.grpDebtService.Controls.Add(Me.chkDC_DebtService_Auto_J)
        Me.grpDebtService.Controls.Add(Me.chkCalcCurrent)
        Me.grpDebtService.Controls.Add(Me.chkCalcJoint)
        Me.grpDebtService.Controls.Add(Me.Label64)
        Me.grpDebtService.Controls.Add(Me.DC_P_DebtService_EN)
        Me.grpDebtService.Controls.Add(Me.Label49)
        Me.grpDebtService.Controls.Add(Me.Label48)
        Me.grpDebtService.Controls.Add(Me.Label38)
        Me.grpDebtService.Location = New System.Drawing.Point(9, 1149)
        Me.grpDebtService.Name = "grpDebtService"
        Me.grpDebtService.Size = New System.Drawing.Size(727, 140)
        Me.grpDebtService.TabIndex = 83
        Me.grpDebtService.TabStop = False
        Me.grpDebtService.Text = "Debt Service"
        '
        'Label65
        '
        Me.Label65.AutoSize = True
        Me.Label65.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label65.ForeColor = System.Drawing.Color.Blue
        Me.Label65.Location = New System.Drawing.Point(13, 107)
        Me.Label65.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label65.Name = "Label65"
        Me.Label65.Size = New System.Drawing.Size(274, 14)
        Me.Label65.TabIndex = 11
        Me.Label65.Text = "To manually enter Debt Service Amt, uncheck Calc box."
        '
        'uneDC_DebtService_C
        '
        Appearance3.BackColorDisabled = System.Drawing.Color.Red
        Appearance3.ForeColorDisabled = System.Drawing.Color.White
        Me.uneDC_DebtService_C.Appearance = Appearance3
        Me.uneDC_DebtService_C.Font = New System.Drawing.Font("Courier New", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.uneDC_DebtService_C.FormatString = "#,##0;-#,##0"
        Me.uneDC_DebtService_C.Location = New System.Drawing.Point(592, 86)
        Me.uneDC_DebtService_C.MaskInput = "-n,nnn,nnn"
        Me.uneDC_DebtService_C.Name = "uneDC_DebtService_C"
        Me.uneDC_DebtService_C.Nullable = True
        Me.uneDC_DebtService_C.PromptChar = " "c
        Me.uneDC_DebtService_C.Size = New System.Drawing.Size(92, 23)
        Me.uneDC_DebtService_C.SpinButtonAlignment = Infragistics.Win.ButtonAlignment.Right
        Me.uneDC_DebtService_C.TabIndex = 1
        Me.uneDC_DebtService_C.TabNavigation = Infragistics.Win.UltraWinMaskedEdit.MaskedEditTabNavigation.NextControl
        Me.uneDC_DebtService_C.Value = Nothing
        '
        'uneDC_DebtService_J
        '
        Appearance4.BackColorDisabled = System.Drawing.Color.Red
        Appearance4.ForeColorDisabled = System.Drawing.Color.White
        Me.uneDC_DebtService_J.Appearance = Appearance4
        Me.uneDC_DebtService_J.Font = New System.Drawing.Font("Courier New", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.uneDC_DebtService_J.FormatString = "#,##0;-#,##0"
        Me.uneDC_DebtService_J.Location = New System.Drawing.Point(472, 86)
        Me.uneDC_DebtService_J.MaskInput = "-n,nnn,nnn"
        Me.uneDC_DebtService_J.Name = "uneDC_DebtService_J"
        Me.uneDC_DebtService_J.Nullable = True
        Me.uneDC_DebtService_J.PromptChar = " "c
        Me.uneDC_DebtService_J.Size = New System.Drawing.Size(92, 23)
        Me.uneDC_DebtService_J.SpinButtonAlignment = Infragistics.Win.ButtonAlignment.Right
        Me.uneDC_DebtService_J.TabIndex = 0
        Me.uneDC_DebtService_J.TabNavigation = Infragistics.Win.UltraWinMaskedEdit.MaskedEditTabNavigation.NextControl
        Me.uneDC_DebtService_J.Value = Nothing
        '
        'chkDC_DebtService_Auto_C
        '
        Me.chkDC_DebtService_Auto_C.AutoSize = True
        Me.chkDC_DebtService_Auto_C.Location = New System.Drawing.Point(689, 92)
        Me.chkDC_DebtService_Auto_C.Name = "chkDC_DebtService_Auto_C"
        Me.chkDC_DebtService_Auto_C.Size = New System.Drawing.Size(15, 14)
        Me.chkDC_DebtService_Auto_C.TabIndex = 8
        Me.chkDC_DebtService_Auto_C.UseVisualStyleBackColor = True
        Me.chkDC_DebtService_Auto_C.Visible = False
        '
        'chkDC_DebtService_Auto_J
        '
        Me.chkDC_DebtService_Auto_J.AutoSize = True
        Me.chkDC_DebtService_Auto_J.Location = New System.Drawing.Point(570, 92)
        Me.chkDC_DebtService_Auto_J.Name = "chkDC_DebtService_Auto_J"
        Me.chkDC_DebtService_Auto_J.Size = New System.Drawing.Size(15, 14)
        Me.chkDC_DebtService_Auto_J.TabIndex = 6
        Me.chkDC_DebtService_Auto_J.UseVisualStyleBackColor = True
        Me.chkDC_DebtService_Auto_J.Visible = False
        '
        'chkCalcCurrent
        '
        Me.chkCalcCurrent.AutoSize = True
        Me.chkCalcCurrent.Location = New System.Drawing.Point(356, 114)
        Me.chkCalcCurrent.Name = "chkCalcCurrent"
        Me.chkCalcCurrent.Size = New System.Drawing.Size(97, 19)
        Me.chkCalcCurrent.TabIndex = 5
        Me.chkCalcCurrent.Text = "Calc Current"
        Me.chkCalcCurrent.UseVisualStyleBackColor = True
        '
        'chkCalcJoint
        '
        Me.chkCalcJoint.AutoSize = True
        Me.chkCalcJoint.Location = New System.Drawing.Point(356, 90)
        Me.chkCalcJoint.Name = "chkCalcJoint"
        Me.chkCalcJoint.Size = New System.Drawing.Size(82, 19)
        Me.chkCalcJoint.TabIndex = 4
        Me.chkCalcJoint.Text = "Calc Joint"
        Me.chkCalcJoint.UseVisualStyleBackColor = True
        '
        'Label64
        '
        Me.Label64.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label64.Location = New System.Drawing.Point(9, 59)
        Me.Label64.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label64.Name = "Label64"
        Me.Label64.Size = New System.Drawing.Size(735, 22)
        Me.Label64.TabIndex = 2
        Me.Label64.Text = "You can turn-off automatic calculations by unchecking boxes, as well as manually overwriting previously calculated values."
        '
        'DC_P_DebtService_EN
        '
        Me.DC_P_DebtService_EN.Location = New System.Drawing.Point(446, 87)
        Me.DC_P_DebtService_EN.Name = "DC_P_DebtService_EN"
        Me.DC_P_DebtService_EN.Size = New System.Drawing.Size(20, 21)
        Me.DC_P_DebtService_EN.TabIndex = 166
        Me.DC_P_DebtService_EN.TabStop = False
        Me.DC_P_DebtService_EN.UseVisualStyleBackColor = True
        '
        'Label49
        '
        Me.Label49.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label49.Location = New System.Drawing.Point(9, 40)
        Me.Label49.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label49.Name = "Label49"
        Me.Label49.Size = New System.Drawing.Size(747, 22)
        Me.Label49.TabIndex = 1
        Me.Label49.Text = "For Joint Life Style Calculation, all debt items are added as assumption is total debt was serviced by the couple’s joint income.  "
        '
        'Label48
        '
        Me.Label48.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label48.Location = New System.Drawing.Point(9, 21)
        Me.Label48.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label48.Name = "Label48"
        Me.Label48.Size = New System.Drawing.Size(671, 22)
        Me.Label48.TabIndex = 0
        Me.Label48.Text = "For Current Life Style Calculation, party’s debt and ½ of joint debt is added from liabilities section."
        '
        'Label38
        '
        Me.Label38.AutoSize = True
        Me.Label38.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label38.Location = New System.Drawing.Point(8, 90)
        Me.Label38.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label38.Name = "Label38"
        Me.Label38.Size = New System.Drawing.Size(284, 15)
        Me.Label38.TabIndex = 3
        Me.Label38.Text = "Debt Service (from page 8) (not listed elsewhere)"
        '
        'uneNumChildren_C
        '
        Appearance5.BackColor = System.Drawing.Color.Red
        Appearance5.BackColorDisabled = System.Drawing.Color.Red
        Appearance5.FontData.BoldAsString = "False"
        Appearance5.FontData.Name = "Courier New"
        Appearance5.ForeColor = System.Drawing.Color.White
        Appearance5.ForeColorDisabled = System.Drawing.Color.White
        Me.uneNumChildren_C.Appearance = Appearance5
        Me.uneNumChildren_C.BackColor = System.Drawing.Color.Red
        Appearance6.BackColor = System.Drawing.SystemColors.Window
        Me.uneNumChildren_C.ButtonAppearance = Appearance6
        Me.uneNumChildren_C.Enabled = False
        Me.uneNumChildren_C.Font = New System.Drawing.Font("Courier New", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.uneNumChildren_C.FormatString = "#,##0;-#,##0"
        Me.uneNumChildren_C.Location = New System.Drawing.Point(671, 31)
        Me.uneNumChildren_C.MaskInput = "-nnn,nnn,nnn"
        Me.uneNumChildren_C.Name = "uneNumChildren_C"
        Me.uneNumChildren_C.Nullable = True
        Me.uneNumChildren_C.PromptChar = " "c
        Me.uneNumChildren_C.Size = New System.Drawing.Size(27, 23)
        Me.uneNumChildren_C.SpinButtonAlignment = Infragistics.Win.ButtonAlignment.Right
        Me.uneNumChildren_C.TabIndex = 6
        Me.uneNumChildren_C.TabNavigation = Infragistics.Win.UltraWinMaskedEdit.MaskedEditTabNavigation.NextControl
        Me.uneNumChildren_C.Value = Nothing
        '
        'uneNumChildren_J
        '
        Appearance7.BackColor = System.Drawing.Color.Red
        Appearance7.BackColorDisabled = System.Drawing.Color.Red
        Appearance7.FontData.BoldAsString = "False"
        Appearance7.FontData.Name = "Courier New"
        Appearance7.ForeColor = System.Drawing.Color.White
        Appearance7.ForeColorDisabled = System.Drawing.Color.White
        Me.uneNumChildren_J.Appearance = Appearance7
        Me.uneNumChildren_J.BackColor = System.Drawing.Color.Red
        Appearance8.BackColor = System.Drawing.SystemColors.Window
        Me.uneNumChildren_J.ButtonAppearance = Appearance8
        Me.uneNumChildren_J.Enabled = False
        Me.uneNumChildren_J.Font = New System.Drawing.Font("Courier New", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.uneNumChildren_J.FormatString = "#,##0;-#,##0"
        Me.uneNumChildren_J.Location = New System.Drawing.Point(551, 31)
        Me.uneNumChildren_J.MaskInput = "-nnn,nnn,nnn"
        Me.uneNumChildren_J.Name = "uneNumChildren_J"
        Me.uneNumChildren_J.Nullable = True
        Me.uneNumChildren_J.PromptChar = " "c
        Me.uneNumChildren_J.Size = New System.Drawing.Size(27, 23)
        Me.uneNumChildren_J.SpinButtonAlignment = Infragistics.Win.ButtonAlignment.Right
        Me.uneNumChildren_J.TabIndex = 3
        Me.uneNumChildren_J.TabNavigation = Infragistics.Win.UltraWinMaskedEdit.MaskedEditTabNavigation.NextControl
        Me.uneNumChildren_J.Value = Nothing
        '
        'Label42
        '
        Me.Label42.AutoSize = True
        Me.Label42.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label42.Location = New System.Drawing.Point(377, 1587)
        Me.Label42.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label42.Name = "Label42"
        Me.Label42.Size = New System.Drawing.Size(48, 15)
        Me.Label42.TabIndex = 149
        Me.Label42.Text = "TOTAL "
        '
        'grpPriorSupportObligation
        '
        Me.grpPriorSupportObligation.Controls.Add(Me.uccDC_OtherFlyObligation_J)
        Me.grpPriorSupportObligation.Controls.Add(Me.uccDC_OtherFlyObligation_C)
        Me.grpPriorSupportObligation.Controls.Add(Me.uccDC_ThisFlyObligation_J)
        Me.grpPriorSupportObligation.Controls.Add(Me.uccDC_ThisFlyObligation_C)
        Me.grpPriorSupportObligation.Controls.Add(Me.DC_P_OtherFlyObligations_EN)
        Me.grpPriorSupportObligation.Controls.Add(Me.DC_P_ThisFlyObligations_EN)
        Me.grpPriorSupportObligation.Controls.Add(Me.Label32)
        Me.grpPriorSupportObligation.Controls.Add(Me.Label31)
        Me.grpPriorSupportObligation.Controls.Add(Me.txtDC_ThisFlyObligation_Desc)
        Me.grpPriorSupportObligation.Controls.Add(Me.txtDC_OtherFlyObligation_Desc)
        Me.grpPriorSupportObligation.Location = New System.Drawing.Point(9, 958)
        Me.grpPriorSupportObligation.Name = "grpPriorSupportObligation"
        Me.grpPriorSupportObligation.Size = New System.Drawing.Size(700, 80)
        Me.grpPriorSupportObligation.TabIndex = 73
        Me.grpPriorSupportObligation.TabStop = False
        Me.grpPriorSupportObligation.Text = "Prior Existing Support &Obligations"
        '
        'uccDC_OtherFlyObligation_J
        '
        Me.uccDC_OtherFlyObligation_J.BackColor = System.Drawing.Color.Transparent
        Me.uccDC_OtherFlyObligation_J.Location = New System.Drawing.Point(446, 48)
        Me.uccDC_OtherFlyObligation_J.Name = "uccDC_OtherFlyObligation_J"
        Me.uccDC_OtherFlyObligation_J.ShowCalc = True
        Me.uccDC_OtherFlyObligation_J.ShowHelp = True
        Me.uccDC_OtherFlyObligation_J.Size = New System.Drawing.Size(128, 25)
        Me.uccDC_OtherFlyObligation_J.TabIndex = 4
        '
        'uccDC_OtherFlyObligation_C
        '
        Me.uccDC_OtherFlyObligation_C.BackColor = System.Drawing.Color.Transparent
        Me.uccDC_OtherFlyObligation_C.Location = New System.Drawing.Point(574, 48)
        Me.uccDC_OtherFlyObligation_C.Name = "uccDC_OtherFlyObligation_C"
        Me.uccDC_OtherFlyObligation_C.ShowCalc = True
        Me.uccDC_OtherFlyObligation_C.ShowHelp = True
        Me.uccDC_OtherFlyObligation_C.Size = New System.Drawing.Size(128, 25)
        Me.uccDC_OtherFlyObligation_C.TabIndex = 5
        '
        'uccDC_ThisFlyObligation_J
        '
        Me.uccDC_ThisFlyObligation_J.BackColor = System.Drawing.Color.Transparent
        Me.uccDC_ThisFlyObligation_J.Location = New System.Drawing.Point(446, 20)
        Me.uccDC_ThisFlyObligation_J.Name = "uccDC_ThisFlyObligation_J"
        Me.uccDC_ThisFlyObligation_J.ShowCalc = True
        Me.uccDC_ThisFlyObligation_J.ShowHelp = True
        Me.uccDC_ThisFlyObligation_J.Size = New System.Drawing.Size(128, 25)
        Me.uccDC_ThisFlyObligation_J.TabIndex = 1
        '
        'uccDC_ThisFlyObligation_C
        '
        Me.uccDC_ThisFlyObligation_C.BackColor = System.Drawing.Color.Transparent
        Me.uccDC_ThisFlyObligation_C.Location = New System.Drawing.Point(574, 20)
        Me.uccDC_ThisFlyObligation_C.Name = "uccDC_ThisFlyObligation_C"
        Me.uccDC_ThisFlyObligation_C.ShowCalc = True
        Me.uccDC_ThisFlyObligation_C.ShowHelp = True
        Me.uccDC_ThisFlyObligation_C.Size = New System.Drawing.Size(128, 25)
        Me.uccDC_ThisFlyObligation_C.TabIndex = 2
        '
        'DC_P_OtherFlyObligations_EN
        '
        Me.DC_P_OtherFlyObligations_EN.Location = New System.Drawing.Point(418, 48)
        Me.DC_P_OtherFlyObligations_EN.Name = "DC_P_OtherFlyObligations_EN"
        Me.DC_P_OtherFlyObligations_EN.Size = New System.Drawing.Size(20, 21)
        Me.DC_P_OtherFlyObligations_EN.TabIndex = 166
        Me.DC_P_OtherFlyObligations_EN.TabStop = False
        Me.DC_P_OtherFlyObligations_EN.UseVisualStyleBackColor = True
        '
        'DC_P_ThisFlyObligations_EN
        '
        Me.DC_P_ThisFlyObligations_EN.Location = New System.Drawing.Point(418, 22)
        Me.DC_P_ThisFlyObligations_EN.Name = "DC_P_ThisFlyObligations_EN"
        Me.DC_P_ThisFlyObligations_EN.Size = New System.Drawing.Size(20, 21)
        Me.DC_P_ThisFlyObligations_EN.TabIndex = 166
        Me.DC_P_ThisFlyObligations_EN.TabStop = False
        Me.DC_P_ThisFlyObligations_EN.UseVisualStyleBackColor = True
        '
        'Label32
        '
        Me.Label32.BackColor = System.Drawing.Color.LightBlue
        Me.Label32.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label32.Location = New System.Drawing.Point(8, 47)
        Me.Label32.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label32.Name = "Label32"
        Me.Label32.Size = New System.Drawing.Size(149, 22)
        Me.Label32.TabIndex = 4
        Me.Label32.Text = "Other families (specify)"
        '
        'Label31
        '
        Me.Label31.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label31.Location = New System.Drawing.Point(8, 23)
        Me.Label31.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label31.Name = "Label31"
        Me.Label31.Size = New System.Drawing.Size(149, 22)
        Me.Label31.TabIndex = 0
        Me.Label31.Text = "This family"
        '
        'txtDC_ThisFlyObligation_Desc
        '
        Me.txtDC_ThisFlyObligation_Desc.Font = New System.Drawing.Font("Courier New", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtDC_ThisFlyObligation_Desc.Location = New System.Drawing.Point(186, 22)
        Me.txtDC_ThisFlyObligation_Desc.Name = "txtDC_ThisFlyObligation_Desc"
        Me.txtDC_ThisFlyObligation_Desc.Size = New System.Drawing.Size(229, 21)
        Me.txtDC_ThisFlyObligation_Desc.TabIndex = 0
        '
        'txtDC_OtherFlyObligation_Desc
        '
        Me.txtDC_OtherFlyObligation_Desc.BackColor = System.Drawing.Color.LightBlue
        Me.txtDC_OtherFlyObligation_Desc.Font = New System.Drawing.Font("Courier New", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtDC_OtherFlyObligation_Desc.Location = New System.Drawing.Point(186, 48)
        Me.txtDC_OtherFlyObligation_Desc.Name = "txtDC_OtherFlyObligation_Desc"
        Me.txtDC_OtherFlyObligation_Desc.Size = New System.Drawing.Size(229, 21)
        Me.txtDC_OtherFlyObligation_Desc.TabIndex = 3
        '
        'txtDC_TaxReserve_Desc
        '
        Me.txtDC_TaxReserve_Desc.Font = New System.Drawing.Font("Courier New", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtDC_TaxReserve_Desc.Location = New System.Drawing.Point(248, 1059)
        Me.txtDC_TaxReserve_Desc.Name = "txtDC_TaxReserve_Desc"
        Me.txtDC_TaxReserve_Desc.Size = New System.Drawing.Size(176, 21)
        Me.txtDC_TaxReserve_Desc.TabIndex = 74
        '
        'txtDC_ParentingTime_Desc
        '
        Me.txtDC_ParentingTime_Desc.BackColor = System.Drawing.Color.LightBlue
        Me.txtDC_ParentingTime_Desc.Font = New System.Drawing.Font("Courier New", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtDC_ParentingTime_Desc.Location = New System.Drawing.Point(195, 1316)
        Me.txtDC_ParentingTime_Desc.Name = "txtDC_ParentingTime_Desc"
        Me.txtDC_ParentingTime_Desc.Size = New System.Drawing.Size(229, 21)
        Me.txtDC_ParentingTime_Desc.TabIndex = 84
        '
        'txtDC_Savings_Desc
        '
        Me.txtDC_Savings_Desc.Font = New System.Drawing.Font("Courier New", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtDC_Savings_Desc.Location = New System.Drawing.Point(195, 1114)
        Me.txtDC_Savings_Desc.Name = "txtDC_Savings_Desc"
        Me.txtDC_Savings_Desc.Size = New System.Drawing.Size(229, 21)
        Me.txtDC_Savings_Desc.TabIndex = 80
        '
        'txtDC_LifeIns_Desc
        '
        Me.txtDC_LifeIns_Desc.BackColor = System.Drawing.Color.LightBlue
        Me.txtDC_LifeIns_Desc.Font = New System.Drawing.Font("Courier New", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtDC_LifeIns_Desc.Location = New System.Drawing.Point(195, 1087)
        Me.txtDC_LifeIns_Desc.Name = "txtDC_LifeIns_Desc"
        Me.txtDC_LifeIns_Desc.Size = New System.Drawing.Size(229, 21)
        Me.txtDC_LifeIns_Desc.TabIndex = 77
        '
        'grpUnreimbursedOnly
        '
        Me.grpUnreimbursedOnly.Controls.Add(Me.uccDC_Orthodontic_J)
        Me.grpUnreimbursedOnly.Controls.Add(Me.DC_P_MedIns_EN)
        Me.grpUnreimbursedOnly.Controls.Add(Me.uccDC_EyeCare_J)
        Me.grpUnreimbursedOnly.Controls.Add(Me.DC_P_Orthodontic_EN)
        Me.grpUnreimbursedOnly.Controls.Add(Me.uccDC_Orthodontic_C)
        Me.grpUnreimbursedOnly.Controls.Add(Me.DC_P_Dental_EN)
        Me.grpUnreimbursedOnly.Controls.Add(Me.uccDC_EyeCare_C)
        Me.grpUnreimbursedOnly.Controls.Add(Me.DC_P_Psychiatric_EN)
        Me.grpUnreimbursedOnly.Controls.Add(Me.uccDC_Dental_J)
        Me.grpUnreimbursedOnly.Controls.Add(Me.DC_P_EyeCare_EN)
        Me.grpUnreimbursedOnly.Controls.Add(Me.uccDC_Medical_J)
        Me.grpUnreimbursedOnly.Controls.Add(Me.uccDC_Dental_C)
        Me.grpUnreimbursedOnly.Controls.Add(Me.DC_P_Medical_EN)
        Me.grpUnreimbursedOnly.Controls.Add(Me.uccDC_Medical_C)
        Me.grpUnreimbursedOnly.Controls.Add(Me.Label16)
        Me.grpUnreimbursedOnly.Controls.Add(Me.uccDC_Psychiatric_J)
        Me.grpUnreimbursedOnly.Controls.Add(Me.Label15)
        Me.grpUnreimbursedOnly.Controls.Add(Me.uccDC_MedIns_J)
        Me.grpUnreimbursedOnly.Controls.Add(Me.Label14)
        Me.grpUnreimbursedOnly.Controls.Add(Me.uccDC_Psychiatric_C)
        Me.grpUnreimbursedOnly.Controls.Add(Me.Label13)
        Me.grpUnreimbursedOnly.Controls.Add(Me.uccDC_MedIns_C)
        Me.grpUnreimbursedOnly.Controls.Add(Me.Label12)
        Me.grpUnreimbursedOnly.Controls.Add(Me.Label11)
        Me.grpUnreimbursedOnly.Controls.Add(Me.txtDC_Medical_Desc)
        Me.grpUnreimbursedOnly.Controls.Add(Me.txtDC_Dental_Desc)
        Me.grpUnreimbursedOnly.Controls.Add(Me.txtDC_MedIns_Desc)
        Me.grpUnreimbursedOnly.Controls.Add(Me.txtDC_Psychiatric_Desc)
        Me.grpUnreimbursedOnly.Controls.Add(Me.txtDC_Orthodontic_Desc)
        Me.grpUnreimbursedOnly.Controls.Add(Me.txtDC_EyeCare_Desc)
        Me.grpUnreimbursedOnly.Location = New System.Drawing.Point(9, 329)
        Me.grpUnreimbursedOnly.Name = "grpUnreimbursedOnly"
        Me.grpUnreimbursedOnly.Size = New System.Drawing.Size(705, 191)
        Me.grpUnreimbursedOnly.TabIndex = 27
        Me.grpUnreimbursedOnly.TabStop = False
        Me.grpUnreimbursedOnly.Text = "&Unreimbursed only"
        '
        'uccDC_Orthodontic_J
        '
        Me.uccDC_Orthodontic_J.BackColor = System.Drawing.Color.Transparent
        Me.uccDC_Orthodontic_J.Location = New System.Drawing.Point(444, 123)
        Me.uccDC_Orthodontic_J.Name = "uccDC_Orthodontic_J"
        Me.uccDC_Orthodontic_J.ShowCalc = True
        Me.uccDC_Orthodontic_J.ShowHelp = True
        Me.uccDC_Orthodontic_J.Size = New System.Drawing.Size(128, 25)
        Me.uccDC_Orthodontic_J.TabIndex = 13
        '
        'DC_P_MedIns_EN
        '
        Me.DC_P_MedIns_EN.Location = New System.Drawing.Point(418, 156)
        Me.DC_P_MedIns_EN.Name = "DC_P_MedIns_EN"
        Me.DC_P_MedIns_EN.Size = New System.Drawing.Size(20, 21)
        Me.DC_P_MedIns_EN.TabIndex = 166
        Me.DC_P_MedIns_EN.TabStop = False
        Me.DC_P_MedIns_EN.UseVisualStyleBackColor = True
        '
        'uccDC_EyeCare_J
        '
        Me.uccDC_EyeCare_J.BackColor = System.Drawing.Color.Transparent
        Me.uccDC_EyeCare_J.Location = New System.Drawing.Point(444, 43)
        Me.uccDC_EyeCare_J.Name = "uccDC_EyeCare_J"
        Me.uccDC_EyeCare_J.ShowCalc = True
        Me.uccDC_EyeCare_J.ShowHelp = True
        Me.uccDC_EyeCare_J.Size = New System.Drawing.Size(128, 25)
        Me.uccDC_EyeCare_J.TabIndex = 4
        '
        'DC_P_Orthodontic_EN
        '
        Me.DC_P_Orthodontic_EN.Location = New System.Drawing.Point(418, 129)
        Me.DC_P_Orthodontic_EN.Name = "DC_P_Orthodontic_EN"
        Me.DC_P_Orthodontic_EN.Size = New System.Drawing.Size(20, 21)
        Me.DC_P_Orthodontic_EN.TabIndex = 166
        Me.DC_P_Orthodontic_EN.TabStop = False
        Me.DC_P_Orthodontic_EN.UseVisualStyleBackColor = True
        '
        'uccDC_Orthodontic_C
        '
        Me.uccDC_Orthodontic_C.BackColor = System.Drawing.Color.Transparent
        Me.uccDC_Orthodontic_C.Location = New System.Drawing.Point(572, 123)
        Me.uccDC_Orthodontic_C.Name = "uccDC_Orthodontic_C"
        Me.uccDC_Orthodontic_C.ShowCalc = True
        Me.uccDC_Orthodontic_C.ShowHelp = True
        Me.uccDC_Orthodontic_C.Size = New System.Drawing.Size(128, 25)
        Me.uccDC_Orthodontic_C.TabIndex = 14
        '
        'DC_P_Dental_EN
        '
        Me.DC_P_Dental_EN.Location = New System.Drawing.Point(418, 101)
        Me.DC_P_Dental_EN.Name = "DC_P_Dental_EN"
        Me.DC_P_Dental_EN.Size = New System.Drawing.Size(20, 21)
        Me.DC_P_Dental_EN.TabIndex = 166
        Me.DC_P_Dental_EN.TabStop = False
        Me.DC_P_Dental_EN.UseVisualStyleBackColor = True
        '
        'uccDC_EyeCare_C
        '
        Me.uccDC_EyeCare_C.BackColor = System.Drawing.Color.Transparent
        Me.uccDC_EyeCare_C.Location = New System.Drawing.Point(572, 43)
        Me.uccDC_EyeCare_C.Name = "uccDC_EyeCare_C"
        Me.uccDC_EyeCare_C.ShowCalc = True
        Me.uccDC_EyeCare_C.ShowHelp = True
        Me.uccDC_EyeCare_C.Size = New System.Drawing.Size(128, 25)
        Me.uccDC_EyeCare_C.TabIndex = 5
        '
        'DC_P_Psychiatric_EN
        '
        Me.DC_P_Psychiatric_EN.Location = New System.Drawing.Point(418, 73)
        Me.DC_P_Psychiatric_EN.Name = "DC_P_Psychiatric_EN"
        Me.DC_P_Psychiatric_EN.Size = New System.Drawing.Size(20, 21)
        Me.DC_P_Psychiatric_EN.TabIndex = 166
        Me.DC_P_Psychiatric_EN.TabStop = False
        Me.DC_P_Psychiatric_EN.UseVisualStyleBackColor = True
        '
        'uccDC_Dental_J
        '
        Me.uccDC_Dental_J.BackColor = System.Drawing.Color.Transparent
        Me.uccDC_Dental_J.Location = New System.Drawing.Point(444, 97)
        Me.uccDC_Dental_J.Name = "uccDC_Dental_J"
        Me.uccDC_Dental_J.ShowCalc = True
        Me.uccDC_Dental_J.ShowHelp = True
        Me.uccDC_Dental_J.Size = New System.Drawing.Size(128, 25)
        Me.uccDC_Dental_J.TabIndex = 10
        '
        'DC_P_EyeCare_EN
        '
        Me.DC_P_EyeCare_EN.Location = New System.Drawing.Point(418, 48)
        Me.DC_P_EyeCare_EN.Name = "DC_P_EyeCare_EN"
        Me.DC_P_EyeCare_EN.Size = New System.Drawing.Size(20, 21)
        Me.DC_P_EyeCare_EN.TabIndex = 166
        Me.DC_P_EyeCare_EN.TabStop = False
        Me.DC_P_EyeCare_EN.UseVisualStyleBackColor = True
        '
        'uccDC_Medical_J
        '
        Me.uccDC_Medical_J.BackColor = System.Drawing.Color.Transparent
        Me.uccDC_Medical_J.Location = New System.Drawing.Point(444, 16)
        Me.uccDC_Medical_J.Name = "uccDC_Medical_J"
        Me.uccDC_Medical_J.ShowCalc = True
        Me.uccDC_Medical_J.ShowHelp = True
        Me.uccDC_Medical_J.Size = New System.Drawing.Size(128, 25)
        Me.uccDC_Medical_J.TabIndex = 1
        '
        'uccDC_Dental_C
        '
        Me.uccDC_Dental_C.BackColor = System.Drawing.Color.Transparent
        Me.uccDC_Dental_C.Location = New System.Drawing.Point(572, 97)
        Me.uccDC_Dental_C.Name = "uccDC_Dental_C"
        Me.uccDC_Dental_C.ShowCalc = True
        Me.uccDC_Dental_C.ShowHelp = True
        Me.uccDC_Dental_C.Size = New System.Drawing.Size(128, 25)
        Me.uccDC_Dental_C.TabIndex = 11
        '
        'DC_P_Medical_EN
        '
        Me.DC_P_Medical_EN.Location = New System.Drawing.Point(418, 20)
        Me.DC_P_Medical_EN.Name = "DC_P_Medical_EN"
        Me.DC_P_Medical_EN.Size = New System.Drawing.Size(20, 21)
        Me.DC_P_Medical_EN.TabIndex = 166
        Me.DC_P_Medical_EN.TabStop = False
        Me.DC_P_Medical_EN.UseVisualStyleBackColor = True
        '
        'uccDC_Medical_C
        '
        Me.uccDC_Medical_C.BackColor = System.Drawing.Color.Transparent
        Me.uccDC_Medical_C.Location = New System.Drawing.Point(572, 16)
        Me.uccDC_Medical_C.Name = "uccDC_Medical_C"
        Me.uccDC_Medical_C.ShowCalc = True
        Me.uccDC_Medical_C.ShowHelp = True
        Me.uccDC_Medical_C.Size = New System.Drawing.Size(128, 25)
        Me.uccDC_Medical_C.TabIndex = 2
        '
        'Label16
        '
        Me.Label16.AutoSize = True
        Me.Label16.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label16.Location = New System.Drawing.Point(9, 156)
        Me.Label16.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label16.Name = "Label16"
        Me.Label16.Size = New System.Drawing.Size(231, 15)
        Me.Label16.TabIndex = 20
        Me.Label16.Text = "Medical Insurance (hospitalization, etc.)"
        '
        'uccDC_Psychiatric_J
        '
        Me.uccDC_Psychiatric_J.BackColor = System.Drawing.Color.Transparent
        Me.uccDC_Psychiatric_J.Location = New System.Drawing.Point(444, 70)
        Me.uccDC_Psychiatric_J.Name = "uccDC_Psychiatric_J"
        Me.uccDC_Psychiatric_J.ShowCalc = True
        Me.uccDC_Psychiatric_J.ShowHelp = True
        Me.uccDC_Psychiatric_J.Size = New System.Drawing.Size(128, 25)
        Me.uccDC_Psychiatric_J.TabIndex = 7
        '
        'Label15
        '
        Me.Label15.AutoSize = True
        Me.Label15.BackColor = System.Drawing.Color.LightBlue
        Me.Label15.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label15.Location = New System.Drawing.Point(9, 129)
        Me.Label15.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label15.Name = "Label15"
        Me.Label15.Size = New System.Drawing.Size(74, 15)
        Me.Label15.TabIndex = 16
        Me.Label15.Text = "Orthodontic"
        '
        'uccDC_MedIns_J
        '
        Me.uccDC_MedIns_J.BackColor = System.Drawing.Color.Transparent
        Me.uccDC_MedIns_J.Location = New System.Drawing.Point(444, 150)
        Me.uccDC_MedIns_J.Name = "uccDC_MedIns_J"
        Me.uccDC_MedIns_J.ShowCalc = True
        Me.uccDC_MedIns_J.ShowHelp = True
        Me.uccDC_MedIns_J.Size = New System.Drawing.Size(128, 25)
        Me.uccDC_MedIns_J.TabIndex = 16
        '
        'Label14
        '
        Me.Label14.AutoSize = True
        Me.Label14.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label14.Location = New System.Drawing.Point(9, 101)
        Me.Label14.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label14.Name = "Label14"
        Me.Label14.Size = New System.Drawing.Size(190, 15)
        Me.Label14.TabIndex = 12
        Me.Label14.Text = "Dental (exclusive of orthodontic)"
        '
        'uccDC_Psychiatric_C
        '
        Me.uccDC_Psychiatric_C.BackColor = System.Drawing.Color.Transparent
        Me.uccDC_Psychiatric_C.Location = New System.Drawing.Point(572, 70)
        Me.uccDC_Psychiatric_C.Name = "uccDC_Psychiatric_C"
        Me.uccDC_Psychiatric_C.ShowCalc = True
        Me.uccDC_Psychiatric_C.ShowHelp = True
        Me.uccDC_Psychiatric_C.Size = New System.Drawing.Size(128, 25)
        Me.uccDC_Psychiatric_C.TabIndex = 8
        '
        'Label13
        '
        Me.Label13.AutoSize = True
        Me.Label13.BackColor = System.Drawing.Color.LightBlue
        Me.Label13.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label13.Location = New System.Drawing.Point(9, 76)
        Me.Label13.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label13.Name = "Label13"
        Me.Label13.Size = New System.Drawing.Size(223, 15)
        Me.Label13.TabIndex = 8
        Me.Label13.Text = "Psychiatric/ psychological/ counseling"
        '
        'uccDC_MedIns_C
        '
        Me.uccDC_MedIns_C.BackColor = System.Drawing.Color.Transparent
        Me.uccDC_MedIns_C.Location = New System.Drawing.Point(572, 150)
        Me.uccDC_MedIns_C.Name = "uccDC_MedIns_C"
        Me.uccDC_MedIns_C.ShowCalc = True
        Me.uccDC_MedIns_C.ShowHelp = True
        Me.uccDC_MedIns_C.Size = New System.Drawing.Size(128, 25)
        Me.uccDC_MedIns_C.TabIndex = 17
        '
        'Label12
        '
        Me.Label12.AutoSize = True
        Me.Label12.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label12.Location = New System.Drawing.Point(9, 47)
        Me.Label12.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label12.Name = "Label12"
        Me.Label12.Size = New System.Drawing.Size(57, 15)
        Me.Label12.TabIndex = 4
        Me.Label12.Text = "Eye Care"
        '
        'Label11
        '
        Me.Label11.AutoSize = True
        Me.Label11.BackColor = System.Drawing.Color.LightBlue
        Me.Label11.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label11.Location = New System.Drawing.Point(9, 22)
        Me.Label11.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label11.Name = "Label11"
        Me.Label11.Size = New System.Drawing.Size(196, 15)
        Me.Label11.TabIndex = 0
        Me.Label11.Text = "Medical (exclusive of psychiatric)"
        '
        'txtDC_Medical_Desc
        '
        Me.txtDC_Medical_Desc.BackColor = System.Drawing.Color.LightBlue
        Me.txtDC_Medical_Desc.Font = New System.Drawing.Font("Courier New", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtDC_Medical_Desc.Location = New System.Drawing.Point(212, 20)
        Me.txtDC_Medical_Desc.Name = "txtDC_Medical_Desc"
        Me.txtDC_Medical_Desc.Size = New System.Drawing.Size(203, 21)
        Me.txtDC_Medical_Desc.TabIndex = 0
        '
        'txtDC_Dental_Desc
        '
        Me.txtDC_Dental_Desc.Font = New System.Drawing.Font("Courier New", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtDC_Dental_Desc.Location = New System.Drawing.Point(209, 101)
        Me.txtDC_Dental_Desc.Name = "txtDC_Dental_Desc"
        Me.txtDC_Dental_Desc.Size = New System.Drawing.Size(206, 21)
        Me.txtDC_Dental_Desc.TabIndex = 9
        '
        'txtDC_MedIns_Desc
        '
        Me.txtDC_MedIns_Desc.Font = New System.Drawing.Font("Courier New", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtDC_MedIns_Desc.Location = New System.Drawing.Point(247, 156)
        Me.txtDC_MedIns_Desc.Name = "txtDC_MedIns_Desc"
        Me.txtDC_MedIns_Desc.Size = New System.Drawing.Size(168, 21)
        Me.txtDC_MedIns_Desc.TabIndex = 15
        '
        'txtDC_Psychiatric_Desc
        '
        Me.txtDC_Psychiatric_Desc.BackColor = System.Drawing.Color.LightBlue
        Me.txtDC_Psychiatric_Desc.Font = New System.Drawing.Font("Courier New", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
    End Sub

    Friend WithEvents DC_P_Sports_EN As System.Windows.Forms.Button
    Friend WithEvents DC_P_ClubDues_EN As System.Windows.Forms.Button
    Friend WithEvents DC_P_Help_EN As System.Windows.Forms.Button
    Friend WithEvents DC_P_HairCare_EN As System.Windows.Forms.Button
    Friend WithEvents DC_P_DryCleaning_EN As System.Windows.Forms.Button
    Friend WithEvents DC_P_Clothing_EN As System.Windows.Forms.Button
    Friend WithEvents DC_P_Restaurants_EN As System.Windows.Forms.Button
    Friend WithEvents DC_P_SchoolLunch_EN As System.Windows.Forms.Button
    Friend WithEvents DC_P_NonPresDrugs_EN As System.Windows.Forms.Button
    Friend WithEvents DC_P_PresDrugs_EN As System.Windows.Forms.Button
    Friend WithEvents DC_P_Food_EN As System.Windows.Forms.Button
    Friend WithEvents uneDC_Total_C As Infragistics.Win.UltraWinEditors.UltraCurrencyEditor
    Friend WithEvents uneDC_Total_J As Infragistics.Win.UltraWinEditors.UltraCurrencyEditor
    Friend WithEvents grpDebtService As System.Windows.Forms.GroupBox
    Friend WithEvents Label65 As System.Windows.Forms.Label
    Friend WithEvents chkDC_DebtService_Auto_C As System.Windows.Forms.CheckBox
    Friend WithEvents chkDC_DebtService_Auto_J As System.Windows.Forms.CheckBox
    Friend WithEvents chkCalcCurrent As System.Windows.Forms.CheckBox
    Friend WithEvents chkCalcJoint As System.Windows.Forms.CheckBox
    Friend WithEvents Label64 As System.Windows.Forms.Label
    Friend WithEvents DC_P_DebtService_EN As System.Windows.Forms.Button
    Friend WithEvents Label49 As System.Windows.Forms.Label
    Friend WithEvents Label48 As System.Windows.Forms.Label
    Friend WithEvents Label38 As System.Windows.Forms.Label
    Friend WithEvents Label42 As System.Windows.Forms.Label
    Friend WithEvents grpPriorSupportObligation As System.Windows.Forms.GroupBox
    Friend WithEvents uccDC_OtherFlyObligation_J As CISCalcAmountCtl.ucCalcAmount
    Friend WithEvents uccDC_OtherFlyObligation_C As CISCalcAmountCtl.ucCalcAmount
    Friend WithEvents uccDC_ThisFlyObligation_J As CISCalcAmountCtl.ucCalcAmount
    Friend WithEvents uccDC_ThisFlyObligation_C As CISCalcAmountCtl.ucCalcAmount
    Friend WithEvents DC_P_OtherFlyObligations_EN As System.Windows.Forms.Button
    Friend WithEvents DC_P_ThisFlyObligations_EN As System.Windows.Forms.Button
    Private WithEvents Label32 As System.Windows.Forms.Label
    Private WithEvents Label31 As System.Windows.Forms.Label
    Friend WithEvents txtDC_ThisFlyObligation_Desc As System.Windows.Forms.TextBox
    Friend WithEvents txtDC_OtherFlyObligation_Desc As System.Windows.Forms.TextBox
    Friend WithEvents txtDC_TaxReserve_Desc As System.Windows.Forms.TextBox
    Friend WithEvents txtDC_ParentingTime_Desc As System.Windows.Forms.TextBox
    Friend WithEvents txtDC_Savings_Desc As System.Windows.Forms.TextBox
    Friend WithEvents txtDC_LifeIns_Desc As System.Windows.Forms.TextBox
    Friend WithEvents grpUnreimbursedOnly As System.Windows.Forms.GroupBox
    Friend WithEvents uccDC_Orthodontic_J As CISCalcAmountCtl.ucCalcAmount
    Friend WithEvents DC_P_MedIns_EN As System.Windows.Forms.Button
    Friend WithEvents uccDC_EyeCare_J As CISCalcAmountCtl.ucCalcAmount
    Friend WithEvents DC_P_Orthodontic_EN As System.Windows.Forms.Button
    Friend WithEvents uccDC_Orthodontic_C As CISCalcAmountCtl.ucCalcAmount
    Friend WithEvents DC_P_Dental_EN As System.Windows.Forms.Button
    Friend WithEvents uccDC_EyeCare_C As CISCalcAmountCtl.ucCalcAmount
    Friend WithEvents DC_P_Psychiatric_EN As System.Windows.Forms.Button
    Friend WithEvents uccDC_Dental_J As CISCalcAmountCtl.ucCalcAmount
    Friend WithEvents DC_P_EyeCare_EN As System.Windows.Forms.Button
    Friend WithEvents uccDC_Medical_J As CISCalcAmountCtl.ucCalcAmount
    Friend WithEvents uccDC_Dental_C As CISCalcAmountCtl.ucCalcAmount
    Friend WithEvents DC_P_Medical_EN As System.Windows.Forms.Button
    Friend WithEvents uccDC_Medical_C As CISCalcAmountCtl.ucCalcAmount
    Private WithEvents Label16 As System.Windows.Forms.Label
    Friend WithEvents uccDC_Psychiatric_J As CISCalcAmountCtl.ucCalcAmount
    Private WithEvents Label15 As System.Windows.Forms.Label
    Friend WithEvents uccDC_MedIns_J As CISCalcAmountCtl.ucCalcAmount
    Private WithEvents Label14 As System.Windows.Forms.Label
    Friend WithEvents uccDC_Psychiatric_C As CISCalcAmountCtl.ucCalcAmount
    Private WithEvents Label13 As System.Windows.Forms.Label
    Friend WithEvents uccDC_MedIns_C As CISCalcAmountCtl.ucCalcAmount
    Private WithEvents Label12 As System.Windows.Forms.Label
    Private WithEvents Label11 As System.Windows.Forms.Label
    Friend WithEvents txtDC_Medical_Desc As System.Windows.Forms.TextBox
    Friend WithEvents txtDC_Dental_Desc As System.Windows.Forms.TextBox
    Friend WithEvents txtDC_MedIns_Desc As System.Windows.Forms.TextBox
    Friend WithEvents txtDC_Psychiatric_Desc As System.Windows.Forms.TextBox
    Friend WithEvents txtDC_Orthodontic_Desc As System.Windows.Forms.TextBox
    Friend WithEvents txtDC_EyeCare_Desc As System.Windows.Forms.TextBox
End Class
End Namespace
