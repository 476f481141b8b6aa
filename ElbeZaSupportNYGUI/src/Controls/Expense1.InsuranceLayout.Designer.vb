Namespace Controls
    Partial Class Expense1
        Inherits System.Windows.Forms.UserControl

        <System.Diagnostics.DebuggerStepThrough()> _
        Private Sub InitializeComponentPart2()
            Dim Appearance1 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
            Dim Appearance2 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
            Dim Appearance3 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
            Dim Appearance5 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
            Dim Appearance4 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
            Dim Appearance6 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
            Dim Appearance7 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
            Dim Appearance8 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
            '
            'Fin_MaintExp_Repairs_EN
            '
            Me.Fin_MaintExp_Repairs_EN.TabStop = False
            Me.Fin_MaintExp_Repairs_EN.UseVisualStyleBackColor = True
            '
            'GroupBox7
            '
            Me.GroupBox7.Controls.Add(Me.uccUnReimb_Other2_Amt)
            Me.GroupBox7.Controls.Add(Me.uccUnReimb_Other1_Amt)
            Me.GroupBox7.Controls.Add(Me.uccUnReimb_Hosp_Amt)
            Me.GroupBox7.Controls.Add(Me.uccUnReimb_Pharma_Amt)
            Me.GroupBox7.Controls.Add(Me.uccUnReimb_Optical_Amt)
            Me.GroupBox7.Controls.Add(Me.uccUnReimb_Dental_Amt)
            Me.GroupBox7.Controls.Add(Me.txtUnReimb_Other2_Notes)
            Me.GroupBox7.Controls.Add(Me.uccUnReimb_Med_Amt)
            Me.GroupBox7.Controls.Add(Me.txtUnReimb_Other1_Notes)
            Me.GroupBox7.Controls.Add(Me.txtUnReimb_Hosp_Notes)
            Me.GroupBox7.Controls.Add(Me.txtUnReimb_Pharma_Notes)
            Me.GroupBox7.Controls.Add(Me.txtUnReimb_Optical_Notes)
            Me.GroupBox7.Controls.Add(Me.txtUnReimb_Dental_Notes)
            Me.GroupBox7.Controls.Add(Me.txtUnReimb_Med_Notes)
            Me.GroupBox7.Controls.Add(Me.Label52)
            Me.GroupBox7.Controls.Add(Me.Label53)
            Me.GroupBox7.Controls.Add(Me.Label54)
            Me.GroupBox7.Controls.Add(Me.Fin_UnReimbExp_Other2_EN)
            Me.GroupBox7.Controls.Add(Me.Label55)
            Me.GroupBox7.Controls.Add(Me.Fin_UnReimbExp_Other1_EN)
            Me.GroupBox7.Controls.Add(Me.Label56)
            Me.GroupBox7.Controls.Add(Me.Fin_UnReimbExp_Hosp_EN)
            Me.GroupBox7.Controls.Add(Me.Fin_UnReimbExp_Pharma_EN)
            Me.GroupBox7.Controls.Add(Me.Label57)
            Me.GroupBox7.Controls.Add(Me.Fin_UnReimbExp_Optical_EN)
            Me.GroupBox7.Controls.Add(Me.Fin_UnReimbExp_Dental_EN)
            Me.GroupBox7.Controls.Add(Me.Label58)
            Me.GroupBox7.Controls.Add(Me.Fin_UnReimbExp_Med_EN)
            Me.GroupBox7.Location = New System.Drawing.Point(5, 1502)
            Me.GroupBox7.Name = "GroupBox7"
            Me.GroupBox7.Size = New System.Drawing.Size(730, 214)
            Me.GroupBox7.TabIndex = 34
            Me.GroupBox7.TabStop = False
            Me.GroupBox7.Text = "(g) Unreimbursed Medical"
            '
            'txtUnReimb_Other2_Notes
            '
            Me.txtUnReimb_Other2_Notes.Font = New System.Drawing.Font("Courier New", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
            Me.txtUnReimb_Other2_Notes.Location = New System.Drawing.Point(233, 185)
            Me.txtUnReimb_Other2_Notes.MaxLength = 40
            Me.txtUnReimb_Other2_Notes.Name = "txtUnReimb_Other2_Notes"
            Me.txtUnReimb_Other2_Notes.Size = New System.Drawing.Size(329, 21)
            Me.txtUnReimb_Other2_Notes.TabIndex = 27
            '
            'txtUnReimb_Other1_Notes
            '
            Me.txtUnReimb_Other1_Notes.Font = New System.Drawing.Font("Courier New", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
            Me.txtUnReimb_Other1_Notes.Location = New System.Drawing.Point(233, 156)
            Me.txtUnReimb_Other1_Notes.MaxLength = 40
            Me.txtUnReimb_Other1_Notes.Name = "txtUnReimb_Other1_Notes"
            Me.txtUnReimb_Other1_Notes.Size = New System.Drawing.Size(329, 21)
            Me.txtUnReimb_Other1_Notes.TabIndex = 22
            '
            'txtUnReimb_Hosp_Notes
            '
            Me.txtUnReimb_Hosp_Notes.Font = New System.Drawing.Font("Courier New", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
            Me.txtUnReimb_Hosp_Notes.Location = New System.Drawing.Point(233, 128)
            Me.txtUnReimb_Hosp_Notes.MaxLength = 40
            Me.txtUnReimb_Hosp_Notes.Name = "txtUnReimb_Hosp_Notes"
            Me.txtUnReimb_Hosp_Notes.Size = New System.Drawing.Size(329, 21)
            Me.txtUnReimb_Hosp_Notes.TabIndex = 17
            '
            'txtUnReimb_Pharma_Notes
            '
            Me.txtUnReimb_Pharma_Notes.Font = New System.Drawing.Font("Courier New", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
            Me.txtUnReimb_Pharma_Notes.Location = New System.Drawing.Point(233, 99)
            Me.txtUnReimb_Pharma_Notes.MaxLength = 40
            Me.txtUnReimb_Pharma_Notes.Name = "txtUnReimb_Pharma_Notes"
            Me.txtUnReimb_Pharma_Notes.Size = New System.Drawing.Size(329, 21)
            Me.txtUnReimb_Pharma_Notes.TabIndex = 13
            '
            'txtUnReimb_Optical_Notes
            '
            Me.txtUnReimb_Optical_Notes.Font = New System.Drawing.Font("Courier New", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
            Me.txtUnReimb_Optical_Notes.Location = New System.Drawing.Point(233, 71)
            Me.txtUnReimb_Optical_Notes.MaxLength = 40
            Me.txtUnReimb_Optical_Notes.Name = "txtUnReimb_Optical_Notes"
            Me.txtUnReimb_Optical_Notes.Size = New System.Drawing.Size(329, 21)
            Me.txtUnReimb_Optical_Notes.TabIndex = 9
            '
            'txtUnReimb_Dental_Notes
            '
            Me.txtUnReimb_Dental_Notes.Font = New System.Drawing.Font("Courier New", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
            Me.txtUnReimb_Dental_Notes.Location = New System.Drawing.Point(233, 41)
            Me.txtUnReimb_Dental_Notes.MaxLength = 40
            Me.txtUnReimb_Dental_Notes.Name = "txtUnReimb_Dental_Notes"
            Me.txtUnReimb_Dental_Notes.Size = New System.Drawing.Size(329, 21)
            Me.txtUnReimb_Dental_Notes.TabIndex = 5
            '
            'txtUnReimb_Med_Notes
            '
            Me.txtUnReimb_Med_Notes.Font = New System.Drawing.Font("Courier New", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
            Me.txtUnReimb_Med_Notes.Location = New System.Drawing.Point(233, 14)
            Me.txtUnReimb_Med_Notes.MaxLength = 40
            Me.txtUnReimb_Med_Notes.Name = "txtUnReimb_Med_Notes"
            Me.txtUnReimb_Med_Notes.Size = New System.Drawing.Size(329, 21)
            Me.txtUnReimb_Med_Notes.TabIndex = 1
            '
            'Label52
            '
            Me.Label52.AutoSize = True
            Me.Label52.Location = New System.Drawing.Point(180, 187)
            Me.Label52.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
            Me.Label52.Name = "Label52"
            Me.Label52.Size = New System.Drawing.Size(50, 15)
            Me.Label52.TabIndex = 25
            Me.Label52.Text = "Other-2"
            '
            'Label53
            '
            Me.Label53.AutoSize = True
            Me.Label53.Location = New System.Drawing.Point(180, 158)
            Me.Label53.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
            Me.Label53.Name = "Label53"
            Me.Label53.Size = New System.Drawing.Size(50, 15)
            Me.Label53.TabIndex = 20
            Me.Label53.Text = "Other-1"
            '
            'Label54
            '
            Me.Label54.AutoSize = True
            Me.Label54.Location = New System.Drawing.Point(76, 130)
            Me.Label54.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
            Me.Label54.Name = "Label54"
            Me.Label54.Size = New System.Drawing.Size(154, 15)
            Me.Label54.TabIndex = 16
            Me.Label54.Text = "Surgical, nursing, hospital"
            '
            'Fin_UnReimbExp_Other2_EN
            '
            Me.Fin_UnReimbExp_Other2_EN.Location = New System.Drawing.Point(568, 185)
            Me.Fin_UnReimbExp_Other2_EN.Name = "Fin_UnReimbExp_Other2_EN"
            Me.Fin_UnReimbExp_Other2_EN.Size = New System.Drawing.Size(20, 21)
            Me.Fin_UnReimbExp_Other2_EN.TabIndex = 28
            Me.Fin_UnReimbExp_Other2_EN.TabStop = False
            Me.Fin_UnReimbExp_Other2_EN.UseVisualStyleBackColor = True
            '
            'Label55
            '
            Me.Label55.AutoSize = True
            Me.Label55.Location = New System.Drawing.Point(133, 102)
            Me.Label55.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
            Me.Label55.Name = "Label55"
            Me.Label55.Size = New System.Drawing.Size(97, 15)
            Me.Label55.TabIndex = 12
            Me.Label55.Text = "Pharmaceutical"
            '
            'Fin_UnReimbExp_Other1_EN
            '
            Me.Fin_UnReimbExp_Other1_EN.Location = New System.Drawing.Point(568, 156)
            Me.Fin_UnReimbExp_Other1_EN.Name = "Fin_UnReimbExp_Other1_EN"
            Me.Fin_UnReimbExp_Other1_EN.Size = New System.Drawing.Size(20, 21)
            Me.Fin_UnReimbExp_Other1_EN.TabIndex = 23
            Me.Fin_UnReimbExp_Other1_EN.TabStop = False
            Me.Fin_UnReimbExp_Other1_EN.UseVisualStyleBackColor = True
            '
            'Label56
            '
            Me.Label56.AutoSize = True
            Me.Label56.Location = New System.Drawing.Point(183, 74)
            Me.Label56.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
            Me.Label56.Name = "Label56"
            Me.Label56.Size = New System.Drawing.Size(47, 15)
            Me.Label56.TabIndex = 8
            Me.Label56.Text = "Optical"
            '
            'Fin_UnReimbExp_Hosp_EN
            '
            Me.Fin_UnReimbExp_Hosp_EN.Location = New System.Drawing.Point(568, 128)
            Me.Fin_UnReimbExp_Hosp_EN.Name = "Fin_UnReimbExp_Hosp_EN"
            Me.Fin_UnReimbExp_Hosp_EN.Size = New System.Drawing.Size(20, 21)
            Me.Fin_UnReimbExp_Hosp_EN.TabIndex = 18
            Me.Fin_UnReimbExp_Hosp_EN.TabStop = False
            Me.Fin_UnReimbExp_Hosp_EN.UseVisualStyleBackColor = True
            '
            'Fin_UnReimbExp_Pharma_EN
            '
            Me.Fin_UnReimbExp_Pharma_EN.Location = New System.Drawing.Point(568, 99)
            Me.Fin_UnReimbExp_Pharma_EN.Name = "Fin_UnReimbExp_Pharma_EN"
            Me.Fin_UnReimbExp_Pharma_EN.Size = New System.Drawing.Size(20, 21)
            Me.Fin_UnReimbExp_Pharma_EN.TabIndex = 14
            Me.Fin_UnReimbExp_Pharma_EN.TabStop = False
            Me.Fin_UnReimbExp_Pharma_EN.UseVisualStyleBackColor = True
            '
            'Label57
            '
            Me.Label57.AutoSize = True
            Me.Label57.Location = New System.Drawing.Point(187, 45)
            Me.Label57.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
            Me.Label57.Name = "Label57"
            Me.Label57.Size = New System.Drawing.Size(43, 15)
            Me.Label57.TabIndex = 4
            Me.Label57.Text = "Dental"
            '
            'Fin_UnReimbExp_Optical_EN
            '
            Me.Fin_UnReimbExp_Optical_EN.Location = New System.Drawing.Point(568, 71)
            Me.Fin_UnReimbExp_Optical_EN.Name = "Fin_UnReimbExp_Optical_EN"
            Me.Fin_UnReimbExp_Optical_EN.Size = New System.Drawing.Size(20, 21)
            Me.Fin_UnReimbExp_Optical_EN.TabIndex = 10
            Me.Fin_UnReimbExp_Optical_EN.TabStop = False
            Me.Fin_UnReimbExp_Optical_EN.UseVisualStyleBackColor = True
            '
            'Fin_UnReimbExp_Dental_EN
            '
            Me.Fin_UnReimbExp_Dental_EN.Location = New System.Drawing.Point(568, 42)
            Me.Fin_UnReimbExp_Dental_EN.Name = "Fin_UnReimbExp_Dental_EN"
            Me.Fin_UnReimbExp_Dental_EN.Size = New System.Drawing.Size(20, 21)
            Me.Fin_UnReimbExp_Dental_EN.TabIndex = 6
            Me.Fin_UnReimbExp_Dental_EN.TabStop = False
            Me.Fin_UnReimbExp_Dental_EN.UseVisualStyleBackColor = True
            '
            'Label58
            '
            Me.Label58.AutoSize = True
            Me.Label58.Location = New System.Drawing.Point(179, 17)
            Me.Label58.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
            Me.Label58.Name = "Label58"
            Me.Label58.Size = New System.Drawing.Size(51, 15)
            Me.Label58.TabIndex = 0
            Me.Label58.Text = "Medical"
            '
            'Fin_UnReimbExp_Med_EN
            '
            Me.Fin_UnReimbExp_Med_EN.Location = New System.Drawing.Point(568, 14)
            Me.Fin_UnReimbExp_Med_EN.Name = "Fin_UnReimbExp_Med_EN"
            Me.Fin_UnReimbExp_Med_EN.Size = New System.Drawing.Size(20, 21)
            Me.Fin_UnReimbExp_Med_EN.TabIndex = 2
            Me.Fin_UnReimbExp_Med_EN.TabStop = False
            Me.Fin_UnReimbExp_Med_EN.UseVisualStyleBackColor = True
            '
            'uneHelp_Total
            '
            Appearance1.BackColor = System.Drawing.Color.Red
            Appearance1.BackColorDisabled = System.Drawing.Color.Red
            Appearance1.FontData.BoldAsString = "False"
            Appearance1.FontData.Name = "Courier New"
            Appearance1.ForeColorDisabled = System.Drawing.Color.White
            Me.uneHelp_Total.Appearance = Appearance1
            Me.uneHelp_Total.BackColor = System.Drawing.Color.Red
            Me.uneHelp_Total.Enabled = False
            Me.uneHelp_Total.Font = New System.Drawing.Font("Courier New", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
            Me.uneHelp_Total.FormatString = "#,##0;-#,##0"
            Me.uneHelp_Total.Location = New System.Drawing.Point(629, 2274)
            Me.uneHelp_Total.MaskInput = "-nnn,nnn,nnn"
            Me.uneHelp_Total.Name = "uneHelp_Total"
            Me.uneHelp_Total.Nullable = True
            Me.uneHelp_Total.PromptChar = Global.Microsoft.VisualBasic.ChrW(32)
            Me.uneHelp_Total.Size = New System.Drawing.Size(80, 23)
            Me.uneHelp_Total.SpinButtonAlignment = Infragistics.Win.ButtonAlignment.Left
            Me.uneHelp_Total.TabIndex = 48
            Me.uneHelp_Total.TabNavigation = Infragistics.Win.UltraWinMaskedEdit.MaskedEditTabNavigation.NextControl
            Me.uneHelp_Total.TabStop = False
            Me.uneHelp_Total.Value = Nothing
            '
            'uneMaint_Total
            '
            Appearance2.BackColor = System.Drawing.Color.Red
            Appearance2.BackColorDisabled = System.Drawing.Color.Red
            Appearance2.FontData.BoldAsString = "False"
            Appearance2.FontData.Name = "Courier New"
            Appearance2.ForeColorDisabled = System.Drawing.Color.White
            Me.uneMaint_Total.Appearance = Appearance2
            Me.uneMaint_Total.BackColor = System.Drawing.Color.Red
            Me.uneMaint_Total.Enabled = False
            Me.uneMaint_Total.Font = New System.Drawing.Font("Courier New", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
            Me.uneMaint_Total.FormatString = "#,##0;-#,##0"
            Me.uneMaint_Total.Location = New System.Drawing.Point(629, 2084)
            Me.uneMaint_Total.MaskInput = "-nnn,nnn,nnn"
            Me.uneMaint_Total.Name = "uneMaint_Total"
            Me.uneMaint_Total.Nullable = True
            Me.uneMaint_Total.PromptChar = Global.Microsoft.VisualBasic.ChrW(32)
            Me.uneMaint_Total.Size = New System.Drawing.Size(80, 23)
            Me.uneMaint_Total.SpinButtonAlignment = Infragistics.Win.ButtonAlignment.Left
            Me.uneMaint_Total.TabIndex = 43
            Me.uneMaint_Total.TabNavigation = Infragistics.Win.UltraWinMaskedEdit.MaskedEditTabNavigation.NextControl
            Me.uneMaint_Total.TabStop = False
            Me.uneMaint_Total.Value = Nothing
            '
            'uneUnReimb_Total
            '
            Appearance3.BackColor = System.Drawing.Color.Red
            Appearance3.BackColorDisabled = System.Drawing.Color.Red
            Appearance3.FontData.BoldAsString = "False"
            Appearance3.FontData.Name = "Courier New"
            Appearance3.ForeColorDisabled = System.Drawing.Color.White
            Me.uneUnReimb_Total.Appearance = Appearance3
            Me.uneUnReimb_Total.BackColor = System.Drawing.Color.Red
            Me.uneUnReimb_Total.Enabled = False
            Me.uneUnReimb_Total.Font = New System.Drawing.Font("Courier New", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
            Me.uneUnReimb_Total.FormatString = "#,##0;-#,##0"
            Me.uneUnReimb_Total.Location = New System.Drawing.Point(629, 1724)
            Me.uneUnReimb_Total.MaskInput = "-nnn,nnn,nnn"
            Me.uneUnReimb_Total.Name = "uneUnReimb_Total"
            Me.uneUnReimb_Total.Nullable = True
            Me.uneUnReimb_Total.PromptChar = Global.Microsoft.VisualBasic.ChrW(32)
            Me.uneUnReimb_Total.Size = New System.Drawing.Size(80, 23)
            Me.uneUnReimb_Total.SpinButtonAlignment = Infragistics.Win.ButtonAlignment.Left
            Me.uneUnReimb_Total.TabIndex = 38
            Me.uneUnReimb_Total.TabNavigation = Infragistics.Win.UltraWinMaskedEdit.MaskedEditTabNavigation.NextControl
            Me.uneUnReimb_Total.TabStop = False
            Me.uneUnReimb_Total.Value = Nothing
            '
            'Label77
            '
            Me.Label77.AutoSize = True
            Me.Label77.Location = New System.Drawing.Point(398, 2277)
            Me.Label77.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
            Me.Label77.Name = "Label77"
            Me.Label77.Size = New System.Drawing.Size(173, 15)
            Me.Label77.TabIndex = 45
            Me.Label77.Text = "Household Help Monthly Total"
            '
            'uneIns_Total
            '
            Appearance5.BackColor = System.Drawing.Color.Red
            Appearance5.BackColorDisabled = System.Drawing.Color.Red
            Appearance5.FontData.BoldAsString = "False"
            Appearance5.FontData.Name = "Courier New"
            Appearance5.ForeColorDisabled = System.Drawing.Color.White
            Me.uneIns_Total.Appearance = Appearance5
            Me.uneIns_Total.BackColor = System.Drawing.Color.Red
            Me.uneIns_Total.Enabled = False
            Me.uneIns_Total.Font = New System.Drawing.Font("Courier New", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
            Me.uneIns_Total.FormatString = "#,##0;-#,##0"
            Me.uneIns_Total.Location = New System.Drawing.Point(629, 1479)
            Me.uneIns_Total.MaskInput = "-nnn,nnn,nnn"
            Me.uneIns_Total.Name = "uneIns_Total"
            Me.uneIns_Total.Nullable = True
            Me.uneIns_Total.PromptChar = Global.Microsoft.VisualBasic.ChrW(32)
            Me.uneIns_Total.Size = New System.Drawing.Size(80, 23)
            Me.uneIns_Total.SpinButtonAlignment = Infragistics.Win.ButtonAlignment.Left
            Me.uneIns_Total.TabIndex = 33
            Me.uneIns_Total.TabNavigation = Infragistics.Win.UltraWinMaskedEdit.MaskedEditTabNavigation.NextControl
            Me.uneIns_Total.TabStop = False
            Me.uneIns_Total.Value = Nothing
            '
            'Label60
            '
            Me.Label60.AutoSize = True
            Me.Label60.Location = New System.Drawing.Point(350, 2087)
            Me.Label60.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
            Me.Label60.Name = "Label60"
            Me.Label60.Size = New System.Drawing.Size(221, 15)
            Me.Label60.TabIndex = 40
            Me.Label60.Text = "Household Maintenance Monthly Total"
            '
            'Label59
            '
            Me.Label59.AutoSize = True
            Me.Label59.Location = New System.Drawing.Point(357, 1726)
            Me.Label59.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
            Me.Label59.Name = "Label59"
            Me.Label59.Size = New System.Drawing.Size(213, 15)
            Me.Label59.TabIndex = 35
            Me.Label59.Text = "Unreimbursed Medical Monthly Total"
            '
            'Fin_HHelpExp_Total_EN
            '
            Me.Fin_HHelpExp_Total_EN.Location = New System.Drawing.Point(573, 2274)
            Me.Fin_HHelpExp_Total_EN.Name = "Fin_HHelpExp_Total_EN"
            Me.Fin_HHelpExp_Total_EN.Size = New System.Drawing.Size(20, 21)
            Me.Fin_HHelpExp_Total_EN.TabIndex = 47
            Me.Fin_HHelpExp_Total_EN.TabStop = False
            Me.Fin_HHelpExp_Total_EN.UseVisualStyleBackColor = True
            '
            'Fin_MaintExp_Total_EN
            '
            Me.Fin_MaintExp_Total_EN.Location = New System.Drawing.Point(573, 2084)
            Me.Fin_MaintExp_Total_EN.Name = "Fin_MaintExp_Total_EN"
            Me.Fin_MaintExp_Total_EN.Size = New System.Drawing.Size(20, 21)
            Me.Fin_MaintExp_Total_EN.TabIndex = 42
            Me.Fin_MaintExp_Total_EN.TabStop = False
            Me.Fin_MaintExp_Total_EN.UseVisualStyleBackColor = True
            '
            'Label39
            '
            Me.Label39.AutoSize = True
            Me.Label39.Location = New System.Drawing.Point(429, 1482)
            Me.Label39.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
            Me.Label39.Name = "Label39"
            Me.Label39.Size = New System.Drawing.Size(142, 15)
            Me.Label39.TabIndex = 30
            Me.Label39.Text = "Insurance Monthly Total"
            '
            'Fin_UnReimbExp_Total_EN
            '
            Me.Fin_UnReimbExp_Total_EN.Location = New System.Drawing.Point(573, 1724)
            Me.Fin_UnReimbExp_Total_EN.Name = "Fin_UnReimbExp_Total_EN"
            Me.Fin_UnReimbExp_Total_EN.Size = New System.Drawing.Size(20, 21)
            Me.Fin_UnReimbExp_Total_EN.TabIndex = 37
            Me.Fin_UnReimbExp_Total_EN.TabStop = False
            Me.Fin_UnReimbExp_Total_EN.UseVisualStyleBackColor = True
            '
            'GroupBox6
            '
            Me.GroupBox6.Controls.Add(Me.uccIns_Other3_Amt)
            Me.GroupBox6.Controls.Add(Me.uccIns_Other2_Amt)
            Me.GroupBox6.Controls.Add(Me.uccIns_Other1_Amt)
            Me.GroupBox6.Controls.Add(Me.uccIns_WorkComp_Amt)
            Me.GroupBox6.Controls.Add(Me.uccIns_Disability_Amt)
            Me.GroupBox6.Controls.Add(Me.uccIns_Optical_Amt)
            Me.GroupBox6.Controls.Add(Me.uccIns_Dental_Amt)
            Me.GroupBox6.Controls.Add(Me.uccIns_Med_Amt)
            Me.GroupBox6.Controls.Add(Me.uccIns_Umbrella_Amt)
            Me.GroupBox6.Controls.Add(Me.uccIns_Fire_Amt)
            Me.GroupBox6.Controls.Add(Me.txtIns_WorkComp_Notes)
            Me.GroupBox6.Controls.Add(Me.uccIns_Home_Amt)
            Me.GroupBox6.Controls.Add(Me.txtIns_Other3_Notes)
            Me.GroupBox6.Controls.Add(Me.txtIns_Disability_Notes)
            Me.GroupBox6.Controls.Add(Me.txtIns_Other2_Notes)
            Me.GroupBox6.Controls.Add(Me.txtIns_Optical_Notes)
            Me.GroupBox6.Controls.Add(Me.uccIns_Life_Amt)
            Me.GroupBox6.Controls.Add(Me.txtIns_Dental_Notes)
            Me.GroupBox6.Controls.Add(Me.txtIns_Other1_Notes)
            Me.GroupBox6.Controls.Add(Me.txtIns_Med_Notes)
            Me.GroupBox6.Controls.Add(Me.txtIns_Umbrella_Notes)
            Me.GroupBox6.Controls.Add(Me.txtIns_Fire_Notes)
            Me.GroupBox6.Controls.Add(Me.txtIns_Home_Notes)
            Me.GroupBox6.Controls.Add(Me.Label50)
            Me.GroupBox6.Controls.Add(Me.txtIns_Life_Notes)
            Me.GroupBox6.Controls.Add(Me.Label51)
            Me.GroupBox6.Controls.Add(Me.Label49)
            Me.GroupBox6.Controls.Add(Me.Label40)
            Me.GroupBox6.Controls.Add(Me.Label48)
            Me.GroupBox6.Controls.Add(Me.Label47)
            Me.GroupBox6.Controls.Add(Me.Label41)
            Me.GroupBox6.Controls.Add(Me.Label42)
            Me.GroupBox6.Controls.Add(Me.Fin_InsExp_Other3_EN)
            Me.GroupBox6.Controls.Add(Me.Fin_InsExp_WorkComp_EN)
            Me.GroupBox6.Controls.Add(Me.Fin_InsExp_Other2_EN)
            Me.GroupBox6.Controls.Add(Me.Fin_InsExp_Disability_EN)
            Me.GroupBox6.Controls.Add(Me.Label43)
            Me.GroupBox6.Controls.Add(Me.Fin_InsExp_Optical_EN)
            Me.GroupBox6.Controls.Add(Me.Fin_InsExp_Other1_EN)
            Me.GroupBox6.Controls.Add(Me.Fin_InsExp_Dental_EN)
            Me.GroupBox6.Controls.Add(Me.Label44)
            Me.GroupBox6.Controls.Add(Me.Fin_InsExp_Med_EN)
            Me.GroupBox6.Controls.Add(Me.Fin_InsExp_Umbrella_EN)
            Me.GroupBox6.Controls.Add(Me.Label45)
            Me.GroupBox6.Controls.Add(Me.Fin_InsExp_Fire_EN)
            Me.GroupBox6.Controls.Add(Me.Fin_InsExp_Home_EN)
            Me.GroupBox6.Controls.Add(Me.Label46)
            Me.GroupBox6.Controls.Add(Me.Fin_InsExp_Life_EN)
            Me.GroupBox6.Location = New System.Drawing.Point(5, 1116)
            Me.GroupBox6.Name = "GroupBox6"
            Me.GroupBox6.Size = New System.Drawing.Size(730, 358)
            Me.GroupBox6.TabIndex = 29
            Me.GroupBox6.TabStop = False
            Me.GroupBox6.Text = "(f) Insurance"
            '
            'txtIns_WorkComp_Notes
            '
            Me.txtIns_WorkComp_Notes.Font = New System.Drawing.Font("Courier New", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
            Me.txtIns_WorkComp_Notes.Location = New System.Drawing.Point(233, 241)
            Me.txtIns_WorkComp_Notes.MaxLength = 40
            Me.txtIns_WorkComp_Notes.Name = "txtIns_WorkComp_Notes"
            Me.txtIns_WorkComp_Notes.Size = New System.Drawing.Size(329, 21)
            Me.txtIns_WorkComp_Notes.TabIndex = 33
            '
            'txtIns_Other3_Notes
            '
            Me.txtIns_Other3_Notes.Font = New System.Drawing.Font("Courier New", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
            Me.txtIns_Other3_Notes.Location = New System.Drawing.Point(233, 329)
            Me.txtIns_Other3_Notes.MaxLength = 40
            Me.txtIns_Other3_Notes.Name = "txtIns_Other3_Notes"
            Me.txtIns_Other3_Notes.Size = New System.Drawing.Size(329, 21)
            Me.txtIns_Other3_Notes.TabIndex = 48
            '
            'txtIns_Disability_Notes
            '
            Me.txtIns_Disability_Notes.Font = New System.Drawing.Font("Courier New", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
            Me.txtIns_Disability_Notes.Location = New System.Drawing.Point(233, 212)
            Me.txtIns_Disability_Notes.MaxLength = 40
            Me.txtIns_Disability_Notes.Name = "txtIns_Disability_Notes"
            Me.txtIns_Disability_Notes.Size = New System.Drawing.Size(329, 21)
            Me.txtIns_Disability_Notes.TabIndex = 29
            '
            'txtIns_Other2_Notes
            '
            Me.txtIns_Other2_Notes.Font = New System.Drawing.Font("Courier New", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
            Me.txtIns_Other2_Notes.Location = New System.Drawing.Point(233, 299)
            Me.txtIns_Other2_Notes.MaxLength = 40
            Me.txtIns_Other2_Notes.Name = "txtIns_Other2_Notes"
            Me.txtIns_Other2_Notes.Size = New System.Drawing.Size(329, 21)
            Me.txtIns_Other2_Notes.TabIndex = 43
            '
            'txtIns_Optical_Notes
            '
            Me.txtIns_Optical_Notes.Font = New System.Drawing.Font("Courier New", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
            Me.txtIns_Optical_Notes.Location = New System.Drawing.Point(233, 184)
            Me.txtIns_Optical_Notes.MaxLength = 40
            Me.txtIns_Optical_Notes.Name = "txtIns_Optical_Notes"
            Me.txtIns_Optical_Notes.Size = New System.Drawing.Size(329, 21)
            Me.txtIns_Optical_Notes.TabIndex = 25
            '
            'txtIns_Dental_Notes
            '
            Me.txtIns_Dental_Notes.Font = New System.Drawing.Font("Courier New", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
            Me.txtIns_Dental_Notes.Location = New System.Drawing.Point(233, 156)
            Me.txtIns_Dental_Notes.MaxLength = 40
            Me.txtIns_Dental_Notes.Name = "txtIns_Dental_Notes"
            Me.txtIns_Dental_Notes.Size = New System.Drawing.Size(329, 21)
            Me.txtIns_Dental_Notes.TabIndex = 21
            '
            'txtIns_Other1_Notes
            '
            Me.txtIns_Other1_Notes.Font = New System.Drawing.Font("Courier New", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
            Me.txtIns_Other1_Notes.Location = New System.Drawing.Point(233, 270)
            Me.txtIns_Other1_Notes.MaxLength = 40
            Me.txtIns_Other1_Notes.Name = "txtIns_Other1_Notes"
            Me.txtIns_Other1_Notes.Size = New System.Drawing.Size(329, 21)
            Me.txtIns_Other1_Notes.TabIndex = 38
            '
            'txtIns_Med_Notes
            '
            Me.txtIns_Med_Notes.Font = New System.Drawing.Font("Courier New", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
            Me.txtIns_Med_Notes.Location = New System.Drawing.Point(233, 128)
            Me.txtIns_Med_Notes.MaxLength = 40
            Me.txtIns_Med_Notes.Name = "txtIns_Med_Notes"
            Me.txtIns_Med_Notes.Size = New System.Drawing.Size(329, 21)
            Me.txtIns_Med_Notes.TabIndex = 17
            '
            'txtIns_Umbrella_Notes
            '
            Me.txtIns_Umbrella_Notes.Font = New System.Drawing.Font("Courier New", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
            Me.txtIns_Umbrella_Notes.Location = New System.Drawing.Point(233, 99)
            Me.txtIns_Umbrella_Notes.MaxLength = 40
            Me.txtIns_Umbrella_Notes.Name = "txtIns_Umbrella_Notes"
            Me.txtIns_Umbrella_Notes.Size = New System.Drawing.Size(329, 21)
            Me.txtIns_Umbrella_Notes.TabIndex = 13
            '
            'txtIns_Fire_Notes
            '
            Me.txtIns_Fire_Notes.Font = New System.Drawing.Font("Courier New", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
            Me.txtIns_Fire_Notes.Location = New System.Drawing.Point(233, 71)
            Me.txtIns_Fire_Notes.MaxLength = 40
            Me.txtIns_Fire_Notes.Name = "txtIns_Fire_Notes"
            Me.txtIns_Fire_Notes.Size = New System.Drawing.Size(329, 21)
            Me.txtIns_Fire_Notes.TabIndex = 9
            '
            'txtIns_Home_Notes
            '
            Me.txtIns_Home_Notes.Font = New System.Drawing.Font("Courier New", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
            Me.txtIns_Home_Notes.Location = New System.Drawing.Point(233, 41)
            Me.txtIns_Home_Notes.MaxLength = 40
            Me.txtIns_Home_Notes.Name = "txtIns_Home_Notes"
            Me.txtIns_Home_Notes.Size = New System.Drawing.Size(329, 21)
            Me.txtIns_Home_Notes.TabIndex = 5
            '
            'Label50
            '
            Me.Label50.AutoSize = True
            Me.Label50.Location = New System.Drawing.Point(85, 243)
            Me.Label50.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
            Me.Label50.Name = "Label50"
            Me.Label50.Size = New System.Drawing.Size(145, 15)
            Me.Label50.TabIndex = 32
            Me.Label50.Text = "Workers’ Compensation"
            '
            'txtIns_Life_Notes
            '
            Me.txtIns_Life_Notes.Font = New System.Drawing.Font("Courier New", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
            Me.txtIns_Life_Notes.Location = New System.Drawing.Point(233, 14)
            Me.txtIns_Life_Notes.MaxLength = 40
            Me.txtIns_Life_Notes.Name = "txtIns_Life_Notes"
            Me.txtIns_Life_Notes.Size = New System.Drawing.Size(329, 21)
            Me.txtIns_Life_Notes.TabIndex = 1
            '
            'Label51
            '
            Me.Label51.AutoSize = True
            Me.Label51.Location = New System.Drawing.Point(180, 331)
            Me.Label51.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
            Me.Label51.Name = "Label51"
            Me.Label51.Size = New System.Drawing.Size(50, 15)
            Me.Label51.TabIndex = 46
            Me.Label51.Text = "Other-3"
            '
            'Label49
            '
            Me.Label49.AutoSize = True
            Me.Label49.Location = New System.Drawing.Point(172, 214)
            Me.Label49.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
            Me.Label49.Name = "Label49"
            Me.Label49.Size = New System.Drawing.Size(58, 15)
            Me.Label49.TabIndex = 28
            Me.Label49.Text = "Disability"
            '
            'Label40
            '
            Me.Label40.AutoSize = True
            Me.Label40.Location = New System.Drawing.Point(180, 301)
            Me.Label40.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
            Me.Label40.Name = "Label40"
            Me.Label40.Size = New System.Drawing.Size(50, 15)
            Me.Label40.TabIndex = 41
            Me.Label40.Text = "Other-2"
            '
            'Label48
            '
            Me.Label48.AutoSize = True
            Me.Label48.Location = New System.Drawing.Point(156, 186)
            Me.Label48.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
            Me.Label48.Name = "Label48"
            Me.Label48.Size = New System.Drawing.Size(74, 15)
            Me.Label48.TabIndex = 24
            Me.Label48.Text = "Optical plan"
            '
            'Label47
            '
            Me.Label47.AutoSize = True
            Me.Label47.Location = New System.Drawing.Point(160, 158)
            Me.Label47.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
            Me.Label47.Name = "Label47"
            Me.Label47.Size = New System.Drawing.Size(70, 15)
            Me.Label47.TabIndex = 20
            Me.Label47.Text = "Dental plan"
            '
            'Label41
            '
            Me.Label41.AutoSize = True
            Me.Label41.Location = New System.Drawing.Point(180, 272)
            Me.Label41.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
            Me.Label41.Name = "Label41"
            Me.Label41.Size = New System.Drawing.Size(50, 15)
            Me.Label41.TabIndex = 36
            Me.Label41.Text = "Other-1"
            '
            'Label42
            '
            Me.Label42.AutoSize = True
            Me.Label42.Location = New System.Drawing.Point(152, 130)
            Me.Label42.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
            Me.Label42.Name = "Label42"
            Me.Label42.Size = New System.Drawing.Size(78, 15)
            Me.Label42.TabIndex = 16
            Me.Label42.Text = "Medical plan"
            '
            'Fin_InsExp_Other3_EN
            '
            Me.Fin_InsExp_Other3_EN.Location = New System.Drawing.Point(568, 329)
            Me.Fin_InsExp_Other3_EN.Name = "Fin_InsExp_Other3_EN"
            Me.Fin_InsExp_Other3_EN.Size = New System.Drawing.Size(20, 21)
            Me.Fin_InsExp_Other3_EN.TabIndex = 49
            Me.Fin_InsExp_Other3_EN.TabStop = False
            Me.Fin_InsExp_Other3_EN.UseVisualStyleBackColor = True
            '
            'Fin_InsExp_WorkComp_EN
            '
            Me.Fin_InsExp_WorkComp_EN.Location = New System.Drawing.Point(568, 241)
            Me.Fin_InsExp_WorkComp_EN.Name = "Fin_InsExp_WorkComp_EN"
            Me.Fin_InsExp_WorkComp_EN.Size = New System.Drawing.Size(20, 21)
            Me.Fin_InsExp_WorkComp_EN.TabIndex = 34
            Me.Fin_InsExp_WorkComp_EN.TabStop = False
            Me.Fin_InsExp_WorkComp_EN.UseVisualStyleBackColor = True
            '
            'Fin_InsExp_Other2_EN
            '
            Me.Fin_InsExp_Other2_EN.Location = New System.Drawing.Point(568, 299)
            Me.Fin_InsExp_Other2_EN.Name = "Fin_InsExp_Other2_EN"
            Me.Fin_InsExp_Other2_EN.Size = New System.Drawing.Size(20, 21)
            Me.Fin_InsExp_Other2_EN.TabIndex = 44
            Me.Fin_InsExp_Other2_EN.TabStop = False
            Me.Fin_InsExp_Other2_EN.UseVisualStyleBackColor = True
            '
            'Fin_InsExp_Disability_EN
            '
            Me.Fin_InsExp_Disability_EN.Location = New System.Drawing.Point(568, 212)
            Me.Fin_InsExp_Disability_EN.Name = "Fin_InsExp_Disability_EN"
            Me.Fin_InsExp_Disability_EN.Size = New System.Drawing.Size(20, 21)
            Me.Fin_InsExp_Disability_EN.TabIndex = 30
            Me.Fin_InsExp_Disability_EN.TabStop = False
            Me.Fin_InsExp_Disability_EN.UseVisualStyleBackColor = True
            '
            'Label43
            '
            Me.Label43.AutoSize = True
            Me.Label43.Location = New System.Drawing.Point(136, 102)
            Me.Label43.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
            Me.Label43.Name = "Label43"
            Me.Label43.Size = New System.Drawing.Size(94, 15)
            Me.Label43.TabIndex = 12
            Me.Label43.Text = "Umbrella policy"
            '
            'Fin_InsExp_Optical_EN
            '
            Me.Fin_InsExp_Optical_EN.Location = New System.Drawing.Point(568, 184)
            Me.Fin_InsExp_Optical_EN.Name = "Fin_InsExp_Optical_EN"
            Me.Fin_InsExp_Optical_EN.Size = New System.Drawing.Size(20, 21)
            Me.Fin_InsExp_Optical_EN.TabIndex = 26
            Me.Fin_InsExp_Optical_EN.TabStop = False
            Me.Fin_InsExp_Optical_EN.UseVisualStyleBackColor = True
            '
            'Fin_InsExp_Other1_EN
            '
            Me.Fin_InsExp_Other1_EN.Location = New System.Drawing.Point(568, 270)
            Me.Fin_InsExp_Other1_EN.Name = "Fin_InsExp_Other1_EN"
            Me.Fin_InsExp_Other1_EN.Size = New System.Drawing.Size(20, 21)
            Me.Fin_InsExp_Other1_EN.TabIndex = 39
            Me.Fin_InsExp_Other1_EN.TabStop = False
            Me.Fin_InsExp_Other1_EN.UseVisualStyleBackColor = True
            '
            'Fin_InsExp_Dental_EN
            '
            Me.Fin_InsExp_Dental_EN.Location = New System.Drawing.Point(568, 156)
            Me.Fin_InsExp_Dental_EN.Name = "Fin_InsExp_Dental_EN"
            Me.Fin_InsExp_Dental_EN.Size = New System.Drawing.Size(20, 21)
            Me.Fin_InsExp_Dental_EN.TabIndex = 22
            Me.Fin_InsExp_Dental_EN.TabStop = False
            Me.Fin_InsExp_Dental_EN.UseVisualStyleBackColor = True
            '
            'Label44
            '
            Me.Label44.AutoSize = True
            Me.Label44.Location = New System.Drawing.Point(104, 74)
            Me.Label44.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
            Me.Label44.Name = "Label44"
            Me.Label44.Size = New System.Drawing.Size(126, 15)
            Me.Label44.TabIndex = 8
            Me.Label44.Text = "Fire, theft and liability"
            '
            'Fin_InsExp_Med_EN
            '
            Me.Fin_InsExp_Med_EN.Location = New System.Drawing.Point(568, 128)
            Me.Fin_InsExp_Med_EN.Name = "Fin_InsExp_Med_EN"
            Me.Fin_InsExp_Med_EN.Size = New System.Drawing.Size(20, 21)
            Me.Fin_InsExp_Med_EN.TabIndex = 18
            Me.Fin_InsExp_Med_EN.TabStop = False
            Me.Fin_InsExp_Med_EN.UseVisualStyleBackColor = True
            '
            'Fin_InsExp_Umbrella_EN
            '
            Me.Fin_InsExp_Umbrella_EN.Location = New System.Drawing.Point(568, 99)
            Me.Fin_InsExp_Umbrella_EN.Name = "Fin_InsExp_Umbrella_EN"
            Me.Fin_InsExp_Umbrella_EN.Size = New System.Drawing.Size(20, 21)
            Me.Fin_InsExp_Umbrella_EN.TabIndex = 14
            Me.Fin_InsExp_Umbrella_EN.TabStop = False
            Me.Fin_InsExp_Umbrella_EN.UseVisualStyleBackColor = True
            '
            'Label45
            '
            Me.Label45.AutoSize = True
            Me.Label45.Location = New System.Drawing.Point(95, 45)
            Me.Label45.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
            Me.Label45.Name = "Label45"
            Me.Label45.Size = New System.Drawing.Size(135, 15)
            Me.Label45.TabIndex = 4
            Me.Label45.Text = "Homeowner’s/tenant’s"
            '
            'Fin_InsExp_Fire_EN
            '
            Me.Fin_InsExp_Fire_EN.Location = New System.Drawing.Point(568, 71)
            Me.Fin_InsExp_Fire_EN.Name = "Fin_InsExp_Fire_EN"
            Me.Fin_InsExp_Fire_EN.Size = New System.Drawing.Size(20, 21)
            Me.Fin_InsExp_Fire_EN.TabIndex = 10
            Me.Fin_InsExp_Fire_EN.TabStop = False
            Me.Fin_InsExp_Fire_EN.UseVisualStyleBackColor = True
            '
            'Fin_InsExp_Home_EN
            '
            Me.Fin_InsExp_Home_EN.Location = New System.Drawing.Point(568, 42)
            Me.Fin_InsExp_Home_EN.Name = "Fin_InsExp_Home_EN"
            Me.Fin_InsExp_Home_EN.Size = New System.Drawing.Size(20, 21)
            Me.Fin_InsExp_Home_EN.TabIndex = 6
            Me.Fin_InsExp_Home_EN.TabStop = False
            Me.Fin_InsExp_Home_EN.UseVisualStyleBackColor = True
            '
            'Label46
            '
            Me.Label46.AutoSize = True
            Me.Label46.Location = New System.Drawing.Point(202, 17)
            Me.Label46.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
            Me.Label46.Name = "Label46"
            Me.Label46.Size = New System.Drawing.Size(28, 15)
            Me.Label46.TabIndex = 0
            Me.Label46.Text = "Life"
            '
            'Fin_InsExp_Life_EN
            '
            Me.Fin_InsExp_Life_EN.Location = New System.Drawing.Point(568, 14)
            Me.Fin_InsExp_Life_EN.Name = "Fin_InsExp_Life_EN"
            Me.Fin_InsExp_Life_EN.Size = New System.Drawing.Size(20, 21)
            Me.Fin_InsExp_Life_EN.TabIndex = 2
            Me.Fin_InsExp_Life_EN.TabStop = False
            Me.Fin_InsExp_Life_EN.UseVisualStyleBackColor = True
            '
            'Fin_InsExp_Total_EN
            '
            Me.Fin_InsExp_Total_EN.Location = New System.Drawing.Point(573, 1479)
            Me.Fin_InsExp_Total_EN.Name = "Fin_InsExp_Total_EN"
            Me.Fin_InsExp_Total_EN.Size = New System.Drawing.Size(20, 21)
            Me.Fin_InsExp_Total_EN.TabIndex = 32
            Me.Fin_InsExp_Total_EN.TabStop = False
            Me.Fin_InsExp_Total_EN.UseVisualStyleBackColor = True
            '
            'uneLaundry_Total
            '
            Appearance4.BackColor = System.Drawing.Color.Red
            Appearance4.BackColorDisabled = System.Drawing.Color.Red
            Appearance4.FontData.BoldAsString = "False"
            Appearance4.FontData.Name = "Courier New"
            Appearance4.ForeColorDisabled = System.Drawing.Color.White
            Me.uneLaundry_Total.Appearance = Appearance4
            Me.uneLaundry_Total.BackColor = System.Drawing.Color.Red
            Me.uneLaundry_Total.Enabled = False
            Me.uneLaundry_Total.Font = New System.Drawing.Font("Courier New", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
            Me.uneLaundry_Total.FormatString = "#,##0;-#,##0"
            Me.uneLaundry_Total.Location = New System.Drawing.Point(629, 1095)
            Me.uneLaundry_Total.MaskInput = "-nnn,nnn,nnn"
            Me.uneLaundry_Total.Name = "uneLaundry_Total"
            Me.uneLaundry_Total.Nullable = True
            Me.uneLaundry_Total.PromptChar = Global.Microsoft.VisualBasic.ChrW(32)
            Me.uneLaundry_Total.Size = New System.Drawing.Size(80, 23)
            Me.uneLaundry_Total.SpinButtonAlignment = Infragistics.Win.ButtonAlignment.Left
            Me.uneLaundry_Total.TabIndex = 28
            Me.uneLaundry_Total.TabNavigation = Infragistics.Win.UltraWinMaskedEdit.MaskedEditTabNavigation.NextControl
            Me.uneLaundry_Total.TabStop = False
            Me.uneLaundry_Total.Value = Nothing
            '
            'uneClothing_Total
            '
            Appearance6.BackColor = System.Drawing.Color.Red
            Appearance6.BackColorDisabled = System.Drawing.Color.Red
            Appearance6.FontData.BoldAsString = "False"
            Appearance6.FontData.Name = "Courier New"
            Appearance6.ForeColorDisabled = System.Drawing.Color.White
            Me.uneClothing_Total.Appearance = Appearance6
            Me.uneClothing_Total.BackColor = System.Drawing.Color.Red
            Me.uneClothing_Total.Enabled = False
            Me.uneClothing_Total.Font = New System.Drawing.Font("Courier New", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
            Me.uneClothing_Total.FormatString = "#,##0;-#,##0"
            Me.uneClothing_Total.Location = New System.Drawing.Point(629, 935)
            Me.uneClothing_Total.MaskInput = "-nnn,nnn,nnn"
            Me.uneClothing_Total.Name = "uneClothing_Total"
            Me.uneClothing_Total.Nullable = True
            Me.uneClothing_Total.PromptChar = Global.Microsoft.VisualBasic.ChrW(32)
            Me.uneClothing_Total.Size = New System.Drawing.Size(80, 23)
            Me.uneClothing_Total.SpinButtonAlignment = Infragistics.Win.ButtonAlignment.Left
            Me.uneClothing_Total.TabIndex = 23
            Me.uneClothing_Total.TabNavigation = Infragistics.Win.UltraWinMaskedEdit.MaskedEditTabNavigation.NextControl
            Me.uneClothing_Total.TabStop = False
            Me.uneClothing_Total.Value = Nothing
            '
            'uneFood_Total
            '
            Appearance7.BackColor = System.Drawing.Color.Red
            Appearance7.BackColorDisabled = System.Drawing.Color.Red
            Appearance7.FontData.BoldAsString = "False"
            Appearance7.FontData.Name = "Courier New"
            Appearance7.ForeColorDisabled = System.Drawing.Color.White
            Me.uneFood_Total.Appearance = Appearance7
            Me.uneFood_Total.BackColor = System.Drawing.Color.Red
            Me.uneFood_Total.Enabled = False
            Me.uneFood_Total.Font = New System.Drawing.Font("Courier New", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
            Me.uneFood_Total.FormatString = "#,##0;-#,##0"
            Me.uneFood_Total.Location = New System.Drawing.Point(629, 745)
            Me.uneFood_Total.MaskInput = "-nnn,nnn,nnn"
            Me.uneFood_Total.Name = "uneFood_Total"
            Me.uneFood_Total.Nullable = True
            Me.uneFood_Total.PromptChar = Global.Microsoft.VisualBasic.ChrW(32)
            Me.uneFood_Total.Size = New System.Drawing.Size(80, 23)
            Me.uneFood_Total.SpinButtonAlignment = Infragistics.Win.ButtonAlignment.Left
            Me.uneFood_Total.TabIndex = 18
            Me.uneFood_Total.TabNavigation = Infragistics.Win.UltraWinMaskedEdit.MaskedEditTabNavigation.NextControl
            Me.uneFood_Total.TabStop = False
            Me.uneFood_Total.Value = Nothing
            '
            'uneUtil_Total
            '
            Appearance8.BackColor = System.Drawing.Color.Red
            Appearance8.BackColorDisabled = System.Drawing.Color.Red
            Appearance8.FontData.BoldAsString = "False"
            Appearance8.FontData.Name = "Courier New"
            Appearance8.ForeColorDisabled = System.Drawing.Color.White
            Me.uneUtil_Total.Appearance = Appearance8
            Me.uneUtil_Total.BackColor = System.Drawing.Color.Red
            Me.uneUtil_Total.Enabled = False
        End Sub

    End Class
End Namespace
