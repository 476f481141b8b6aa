Namespace Controls
Partial Class Sole
    Inherits System.Windows.Forms.UserControl

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponentPart2()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(Sole))
        Dim Appearance40 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim Appearance37 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim Appearance49 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim Appearance50 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim Appearance51 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim Appearance52 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim Appearance39 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim Appearance43 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim Appearance1 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim Appearance12 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim Appearance53 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim Appearance54 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim Appearance55 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim Appearance2 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim Appearance38 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Me.GroupBox1.Size = New System.Drawing.Size(230, 84)
        Me.GroupBox1.TabIndex = 20
        Me.GroupBox1.TabStop = False
        Me.PictureBox2.Image = CType(resources.GetObject("PictureBox2.Image"), System.Drawing.Image)
        Me.PictureBox2.Location = New System.Drawing.Point(2, 12)
        Me.PictureBox2.Name = "PictureBox2"
        Me.PictureBox2.Size = New System.Drawing.Size(16, 18)
        Me.PictureBox2.TabIndex = 21
        Me.PictureBox2.TabStop = False
        Me.PictureBox1.Image = CType(resources.GetObject("PictureBox1.Image"), System.Drawing.Image)
        Me.PictureBox1.Location = New System.Drawing.Point(2, 46)
        Me.PictureBox1.Name = "PictureBox1"
        Me.PictureBox1.Size = New System.Drawing.Size(16, 18)
        Me.PictureBox1.TabIndex = 21
        Me.PictureBox1.TabStop = False
        Me.Label30.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label30.Location = New System.Drawing.Point(18, 11)
        Me.Label30.Name = "Label30"
        Me.Label30.Size = New System.Drawing.Size(211, 34)
        Me.Label30.TabIndex = 19
        Me.Label30.Text = "Use #8 ""WKS"" to enter amounts for Line 8 and 15."
        Me.Label31.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label31.Location = New System.Drawing.Point(19, 45)
        Me.Label31.Name = "Label31"
        Me.Label31.Size = New System.Drawing.Size(199, 32)
        Me.Label31.TabIndex = 19
        Me.Label31.Text = "Use #9 ""WKS"" to enter amounts for Line 9, 10, 11, 12, 16, 17 and 18."
        Appearance40.BackColor = System.Drawing.Color.Red
        Appearance40.BackColorDisabled = System.Drawing.Color.Red
        Appearance40.FontData.BoldAsString = "False"
        Appearance40.FontData.Name = "Courier New"
        Appearance40.ForeColorDisabled = System.Drawing.Color.White
        Me.uneGovtBenefits_Comb.Appearance = Appearance40
        Me.uneGovtBenefits_Comb.BackColor = System.Drawing.Color.Red
        Me.uneGovtBenefits_Comb.Enabled = False
        Me.uneGovtBenefits_Comb.Font = New System.Drawing.Font("Courier New", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.uneGovtBenefits_Comb.FormatString = "#,##0;-#,##0"
        Me.uneGovtBenefits_Comb.Location = New System.Drawing.Point(670, 116)
        Me.uneGovtBenefits_Comb.MaskInput = "-nnn,nnn,nnn"
        Me.uneGovtBenefits_Comb.Name = "uneGovtBenefits_Comb"
        Me.uneGovtBenefits_Comb.Nullable = True
        Me.uneGovtBenefits_Comb.PromptChar = Global.Microsoft.VisualBasic.ChrW(32)
        Me.uneGovtBenefits_Comb.Size = New System.Drawing.Size(80, 23)
        Me.uneGovtBenefits_Comb.SpinButtonAlignment = Infragistics.Win.ButtonAlignment.Right
        Me.uneGovtBenefits_Comb.TabIndex = 16
        Me.uneGovtBenefits_Comb.TabNavigation = Infragistics.Win.UltraWinMaskedEdit.MaskedEditTabNavigation.NextControl
        Me.uneGovtBenefits_Comb.Value = Nothing
        Appearance37.BackColor = System.Drawing.Color.Red
        Appearance37.BackColorDisabled = System.Drawing.Color.Red
        Appearance37.FontData.BoldAsString = "False"
        Appearance37.FontData.Name = "Courier New"
        Appearance37.ForeColorDisabled = System.Drawing.Color.White
        Me.uneCourtApprovedExp_Comb.Appearance = Appearance37
        Me.uneCourtApprovedExp_Comb.BackColor = System.Drawing.Color.Red
        Me.uneCourtApprovedExp_Comb.Enabled = False
        Me.uneCourtApprovedExp_Comb.Font = New System.Drawing.Font("Courier New", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.uneCourtApprovedExp_Comb.FormatString = "#,##0;-#,##0"
        Me.uneCourtApprovedExp_Comb.Location = New System.Drawing.Point(670, 88)
        Me.uneCourtApprovedExp_Comb.MaskInput = "-nnn,nnn,nnn"
        Me.uneCourtApprovedExp_Comb.Name = "uneCourtApprovedExp_Comb"
        Me.uneCourtApprovedExp_Comb.Nullable = True
        Me.uneCourtApprovedExp_Comb.PromptChar = Global.Microsoft.VisualBasic.ChrW(32)
        Me.uneCourtApprovedExp_Comb.Size = New System.Drawing.Size(80, 23)
        Me.uneCourtApprovedExp_Comb.SpinButtonAlignment = Infragistics.Win.ButtonAlignment.Right
        Me.uneCourtApprovedExp_Comb.TabIndex = 13
        Me.uneCourtApprovedExp_Comb.TabNavigation = Infragistics.Win.UltraWinMaskedEdit.MaskedEditTabNavigation.NextControl
        Me.uneCourtApprovedExp_Comb.Value = Nothing
        Appearance49.BackColor = System.Drawing.Color.Red
        Appearance49.BackColorDisabled = System.Drawing.Color.Red
        Appearance49.FontData.BoldAsString = "False"
        Appearance49.FontData.Name = "Courier New"
        Appearance49.ForeColorDisabled = System.Drawing.Color.White
        Me.uneUnReimbursedExp_Comb.Appearance = Appearance49
        Me.uneUnReimbursedExp_Comb.BackColor = System.Drawing.Color.Red
        Me.uneUnReimbursedExp_Comb.Enabled = False
        Me.uneUnReimbursedExp_Comb.Font = New System.Drawing.Font("Courier New", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.uneUnReimbursedExp_Comb.FormatString = "#,##0;-#,##0"
        Me.uneUnReimbursedExp_Comb.Location = New System.Drawing.Point(670, 60)
        Me.uneUnReimbursedExp_Comb.MaskInput = "-nnn,nnn,nnn"
        Me.uneUnReimbursedExp_Comb.Name = "uneUnReimbursedExp_Comb"
        Me.uneUnReimbursedExp_Comb.Nullable = True
        Me.uneUnReimbursedExp_Comb.PromptChar = Global.Microsoft.VisualBasic.ChrW(32)
        Me.uneUnReimbursedExp_Comb.Size = New System.Drawing.Size(80, 23)
        Me.uneUnReimbursedExp_Comb.SpinButtonAlignment = Infragistics.Win.ButtonAlignment.Right
        Me.uneUnReimbursedExp_Comb.TabIndex = 10
        Me.uneUnReimbursedExp_Comb.TabNavigation = Infragistics.Win.UltraWinMaskedEdit.MaskedEditTabNavigation.NextControl
        Me.uneUnReimbursedExp_Comb.Value = Nothing
        Appearance50.BackColor = System.Drawing.Color.Red
        Appearance50.BackColorDisabled = System.Drawing.Color.Red
        Appearance50.FontData.BoldAsString = "False"
        Appearance50.FontData.Name = "Courier New"
        Appearance50.ForeColorDisabled = System.Drawing.Color.White
        Me.uneChildShareInsPremium_Comb.Appearance = Appearance50
        Me.uneChildShareInsPremium_Comb.BackColor = System.Drawing.Color.Red
        Me.uneChildShareInsPremium_Comb.Enabled = False
        Me.uneChildShareInsPremium_Comb.Font = New System.Drawing.Font("Courier New", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.uneChildShareInsPremium_Comb.FormatString = "#,##0;-#,##0"
        Me.uneChildShareInsPremium_Comb.Location = New System.Drawing.Point(670, 33)
        Me.uneChildShareInsPremium_Comb.MaskInput = "-nnn,nnn,nnn"
        Me.uneChildShareInsPremium_Comb.Name = "uneChildShareInsPremium_Comb"
        Me.uneChildShareInsPremium_Comb.Nullable = True
        Me.uneChildShareInsPremium_Comb.PromptChar = Global.Microsoft.VisualBasic.ChrW(32)
        Me.uneChildShareInsPremium_Comb.Size = New System.Drawing.Size(80, 23)
        Me.uneChildShareInsPremium_Comb.SpinButtonAlignment = Infragistics.Win.ButtonAlignment.Right
        Me.uneChildShareInsPremium_Comb.TabIndex = 7
        Me.uneChildShareInsPremium_Comb.TabNavigation = Infragistics.Win.UltraWinMaskedEdit.MaskedEditTabNavigation.NextControl
        Me.uneChildShareInsPremium_Comb.Value = Nothing
        Appearance51.BackColor = System.Drawing.Color.Red
        Appearance51.BackColorDisabled = System.Drawing.Color.Red
        Appearance51.FontData.BoldAsString = "False"
        Appearance51.FontData.Name = "Courier New"
        Appearance51.ForeColorDisabled = System.Drawing.Color.White
        Me.uneWorkRelatedChildCare_Comb.Appearance = Appearance51
        Me.uneWorkRelatedChildCare_Comb.BackColor = System.Drawing.Color.Red
        Me.uneWorkRelatedChildCare_Comb.Enabled = False
        Me.uneWorkRelatedChildCare_Comb.Font = New System.Drawing.Font("Courier New", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.uneWorkRelatedChildCare_Comb.FormatString = "#,##0;-#,##0"
        Me.uneWorkRelatedChildCare_Comb.Location = New System.Drawing.Point(670, 5)
        Me.uneWorkRelatedChildCare_Comb.MaskInput = "-nnn,nnn,nnn"
        Me.uneWorkRelatedChildCare_Comb.Name = "uneWorkRelatedChildCare_Comb"
        Me.uneWorkRelatedChildCare_Comb.Nullable = True
        Me.uneWorkRelatedChildCare_Comb.PromptChar = Global.Microsoft.VisualBasic.ChrW(32)
        Me.uneWorkRelatedChildCare_Comb.Size = New System.Drawing.Size(80, 23)
        Me.uneWorkRelatedChildCare_Comb.SpinButtonAlignment = Infragistics.Win.ButtonAlignment.Right
        Me.uneWorkRelatedChildCare_Comb.TabIndex = 3
        Me.uneWorkRelatedChildCare_Comb.TabNavigation = Infragistics.Win.UltraWinMaskedEdit.MaskedEditTabNavigation.NextControl
        Me.uneWorkRelatedChildCare_Comb.Value = Nothing
        Me.Label17.AutoSize = True
        Me.Label17.Location = New System.Drawing.Point(347, 116)
        Me.Label17.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label17.Name = "Label17"
        Me.Label17.Size = New System.Drawing.Size(19, 15)
        Me.Label17.TabIndex = 15
        Me.Label17.Text = "(-)"
        Me.Label16.AutoSize = True
        Me.Label16.Location = New System.Drawing.Point(344, 88)
        Me.Label16.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label16.Name = "Label16"
        Me.Label16.Size = New System.Drawing.Size(22, 15)
        Me.Label16.TabIndex = 12
        Me.Label16.Text = "(+)"
        Me.Label15.AutoSize = True
        Me.Label15.Location = New System.Drawing.Point(344, 60)
        Me.Label15.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label15.Name = "Label15"
        Me.Label15.Size = New System.Drawing.Size(22, 15)
        Me.Label15.TabIndex = 9
        Me.Label15.Text = "(+)"
        Me.Label14.AutoSize = True
        Me.Label14.Location = New System.Drawing.Point(344, 33)
        Me.Label14.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label14.Name = "Label14"
        Me.Label14.Size = New System.Drawing.Size(22, 15)
        Me.Label14.TabIndex = 6
        Me.Label14.Text = "(+)"
        Me.Label13.AutoSize = True
        Me.Label13.Location = New System.Drawing.Point(344, 6)
        Me.Label13.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label13.Name = "Label13"
        Me.Label13.Size = New System.Drawing.Size(22, 15)
        Me.Label13.TabIndex = 2
        Me.Label13.Text = "(+)"
        Me.btnHealthCare.BackColor = System.Drawing.Color.LightSkyBlue
        Me.btnHealthCare.Font = New System.Drawing.Font("Arial", 9.0!, CType((System.Drawing.FontStyle.Bold Or System.Drawing.FontStyle.Italic), System.Drawing.FontStyle), System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnHealthCare.Location = New System.Drawing.Point(264, 32)
        Me.btnHealthCare.Name = "btnHealthCare"
        Me.btnHealthCare.Size = New System.Drawing.Size(61, 23)
        Me.btnHealthCare.TabIndex = 5
        Me.btnHealthCare.Text = "WKS"
        Me.btnHealthCare.UseVisualStyleBackColor = False
        Me.btnLine8.BackColor = System.Drawing.Color.LightSkyBlue
        Me.btnLine8.Font = New System.Drawing.Font("Arial", 9.0!, CType((System.Drawing.FontStyle.Bold Or System.Drawing.FontStyle.Italic), System.Drawing.FontStyle), System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnLine8.Location = New System.Drawing.Point(183, 5)
        Me.btnLine8.Name = "btnLine8"
        Me.btnLine8.Size = New System.Drawing.Size(65, 23)
        Me.btnLine8.TabIndex = 1
        Me.btnLine8.Text = "WKS"
        Me.btnLine8.UseVisualStyleBackColor = False
        Me.lbl13.AutoSize = True
        Me.lbl13.Location = New System.Drawing.Point(1, 149)
        Me.lbl13.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.lbl13.Name = "lbl13"
        Me.lbl13.Size = New System.Drawing.Size(181, 15)
        Me.lbl13.TabIndex = 17
        Me.lbl13.Text = "13. Total Child Support Amount"
        Me.lbl12.AutoSize = True
        Me.lbl12.Location = New System.Drawing.Point(2, 119)
        Me.lbl12.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.lbl12.Name = "lbl12"
        Me.lbl12.Size = New System.Drawing.Size(217, 15)
        Me.lbl12.TabIndex = 14
        Me.lbl12.Text = "12. Government Benefits for the Child"
        Me.lbl11.AutoSize = True
        Me.lbl11.Location = New System.Drawing.Point(2, 91)
        Me.lbl11.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.lbl11.Name = "lbl11"
        Me.lbl11.Size = New System.Drawing.Size(258, 15)
        Me.lbl11.TabIndex = 11
        Me.lbl11.Text = "11. Court-Approved  Extraordinary Expenses"
        Me.lbl10.AutoSize = True
        Me.lbl10.Location = New System.Drawing.Point(2, 63)
        Me.lbl10.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.lbl10.Name = "lbl10"
        Me.lbl10.Size = New System.Drawing.Size(236, 15)
        Me.lbl10.TabIndex = 8
        Me.lbl10.Text = "10. Unreimbursed Health Care Expenses"
        Me.lbl9.AutoSize = True
        Me.lbl9.Location = New System.Drawing.Point(2, 36)
        Me.lbl9.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.lbl9.Name = "lbl9"
        Me.lbl9.Size = New System.Drawing.Size(263, 15)
        Me.lbl9.TabIndex = 4
        Me.lbl9.Text = "9. Child's Share of Health Insurance Premium"
        Me.lbl8.AutoSize = True
        Me.lbl8.Location = New System.Drawing.Point(2, 9)
        Me.lbl8.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.lbl8.Name = "lbl8"
        Me.lbl8.Size = New System.Drawing.Size(181, 15)
        Me.lbl8.TabIndex = 0
        Me.lbl8.Text = "8. Net Work-Related Child Care"
        Me.lbl6.AutoSize = True
        Me.lbl6.Location = New System.Drawing.Point(3, 9)
        Me.lbl6.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.lbl6.Name = "lbl6"
        Me.lbl6.Size = New System.Drawing.Size(182, 15)
        Me.lbl6.TabIndex = 0
        Me.lbl6.Text = "6. Percentage Share of Income"
        Me.lbl7.AutoSize = True
        Me.lbl7.Location = New System.Drawing.Point(3, 37)
        Me.lbl7.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.lbl7.Name = "lbl7"
        Me.lbl7.Size = New System.Drawing.Size(178, 15)
        Me.lbl7.TabIndex = 4
        Me.lbl7.Text = "7. Basic Child Support Amount"
        Me.pnlN13Notes.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.pnlN13Notes.Controls.Add(Me.lbl13Notes)
        Me.pnlN13Notes.Location = New System.Drawing.Point(0, 958)
        Me.pnlN13Notes.Name = "pnlN13Notes"
        Me.pnlN13Notes.Size = New System.Drawing.Size(777, 34)
        Me.pnlN13Notes.TabIndex = 8
        Me.lbl13Notes.AutoSize = True
        Me.lbl13Notes.Location = New System.Drawing.Point(103, 9)
        Me.lbl13Notes.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.lbl13Notes.Name = "lbl13Notes"
        Me.lbl13Notes.Size = New System.Drawing.Size(569, 15)
        Me.lbl13Notes.TabIndex = 0
        Me.lbl13Notes.Text = "If line 13 total support amount is zero, STOP - benefit apportionment is substitu" & _
            "ted for support order"
        Me.Label2.AutoSize = True
        Me.Label2.Location = New System.Drawing.Point(4, 34)
        Me.Label2.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(171, 15)
        Me.Label2.TabIndex = 4
        Me.Label2.Text = "Percent of Overnights w/NCP"
        Me.pnlN19_N20.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.pnlN19_N20.Controls.Add(Me.unePerOvernight_NC)
        Me.pnlN19_N20.Controls.Add(Me.Label28)
        Me.pnlN19_N20.Controls.Add(Me.uneNetChildSupportObligations_NC)
        Me.pnlN19_N20.Controls.Add(Me.uneAdjParentingTimeExp_NC)
        Me.pnlN19_N20.Controls.Add(Me.Label2)
        Me.pnlN19_N20.Controls.Add(Me.Label3)
        Me.pnlN19_N20.Controls.Add(Me.uneNumOvernights_Comb)
        Me.pnlN19_N20.Controls.Add(Me.uneNumOvernights_NC)
        Me.pnlN19_N20.Controls.Add(Me.uneNumOvernights_C)
        Me.pnlN19_N20.Controls.Add(Me.Label22)
        Me.pnlN19_N20.Controls.Add(Me.lbl20)
        Me.pnlN19_N20.Controls.Add(Me.lbl19)
        Me.pnlN19_N20.Location = New System.Drawing.Point(0, 1142)
        Me.pnlN19_N20.Name = "pnlN19_N20"
        Me.pnlN19_N20.Size = New System.Drawing.Size(777, 123)
        Me.pnlN19_N20.TabIndex = 10
        Appearance38.BackColor = System.Drawing.Color.Red
        Appearance38.BackColorDisabled = System.Drawing.Color.Red
        Appearance38.FontData.BoldAsString = "False"
        Appearance38.FontData.Name = "Courier New"
        Appearance38.ForeColorDisabled = System.Drawing.Color.White
        Me.unePerOvernight_NC.Appearance = Appearance38
        Me.unePerOvernight_NC.BackColor = System.Drawing.Color.Red
        Me.unePerOvernight_NC.Enabled = False
        Me.unePerOvernight_NC.Font = New System.Drawing.Font("Courier New", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.unePerOvernight_NC.FormatString = "#,##0.00;-#,##0.00"
        Me.unePerOvernight_NC.Location = New System.Drawing.Point(538, 33)
        Me.unePerOvernight_NC.MaskInput = "-nnn,nnn,nnn.nn"
        Me.unePerOvernight_NC.Name = "unePerOvernight_NC"
        Me.unePerOvernight_NC.PromptChar = Global.Microsoft.VisualBasic.ChrW(32)
        Me.unePerOvernight_NC.Size = New System.Drawing.Size(58, 23)
        Me.unePerOvernight_NC.TabIndex = 50
        Me.unePerOvernight_NC.TabNavigation = Infragistics.Win.UltraWinMaskedEdit.MaskedEditTabNavigation.NextControl
        Me.unePerOvernight_NC.TabStop = False
        Me.Label28.AutoSize = True
        Me.Label28.Location = New System.Drawing.Point(603, 34)
        Me.Label28.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label28.Name = "Label28"
        Me.Label28.Size = New System.Drawing.Size(16, 15)
        Me.Label28.TabIndex = 11
        Me.Label28.Text = "%"
        Appearance53.BackColor = System.Drawing.Color.Red
        Appearance53.BackColorDisabled = System.Drawing.Color.Red
        Appearance53.FontData.BoldAsString = "False"
        Appearance53.FontData.Name = "Courier New"
        Appearance53.ForeColorDisabled = System.Drawing.Color.White
        Me.uneNetChildSupportObligations_NC.Appearance = Appearance53
        Me.uneNetChildSupportObligations_NC.BackColor = System.Drawing.Color.Red
        Me.uneNetChildSupportObligations_NC.Enabled = False
        Me.uneNetChildSupportObligations_NC.Font = New System.Drawing.Font("Courier New", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.uneNetChildSupportObligations_NC.FormatString = "#,##0;-#,##0"
        Me.uneNetChildSupportObligations_NC.Location = New System.Drawing.Point(538, 91)
        Me.uneNetChildSupportObligations_NC.MaskInput = "-nnn,nnn,nnn"
        Me.uneNetChildSupportObligations_NC.Name = "uneNetChildSupportObligations_NC"
        Me.uneNetChildSupportObligations_NC.Nullable = True
        Me.uneNetChildSupportObligations_NC.PromptChar = Global.Microsoft.VisualBasic.ChrW(32)
        Me.uneNetChildSupportObligations_NC.Size = New System.Drawing.Size(80, 23)
        Me.uneNetChildSupportObligations_NC.SpinButtonAlignment = Infragistics.Win.ButtonAlignment.Right
        Me.uneNetChildSupportObligations_NC.TabIndex = 10
        Me.uneNetChildSupportObligations_NC.TabNavigation = Infragistics.Win.UltraWinMaskedEdit.MaskedEditTabNavigation.NextControl
        Me.uneNetChildSupportObligations_NC.Value = Nothing
        Appearance39.BackColor = System.Drawing.Color.Red
        Appearance39.BackColorDisabled = System.Drawing.Color.Red
        Appearance39.FontData.BoldAsString = "False"
        Appearance39.FontData.Name = "Courier New"
        Appearance39.ForeColorDisabled = System.Drawing.Color.White
        Me.uneAdjParentingTimeExp_NC.Appearance = Appearance39
        Me.uneAdjParentingTimeExp_NC.BackColor = System.Drawing.Color.Red
        Me.uneAdjParentingTimeExp_NC.Enabled = False
        Me.uneAdjParentingTimeExp_NC.Font = New System.Drawing.Font("Courier New", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.uneAdjParentingTimeExp_NC.FormatString = "#,##0;-#,##0"
        Me.uneAdjParentingTimeExp_NC.Location = New System.Drawing.Point(538, 62)
        Me.uneAdjParentingTimeExp_NC.MaskInput = "-nnn,nnn,nnn"
        Me.uneAdjParentingTimeExp_NC.Name = "uneAdjParentingTimeExp_NC"
        Me.uneAdjParentingTimeExp_NC.Nullable = True
        Me.uneAdjParentingTimeExp_NC.PromptChar = Global.Microsoft.VisualBasic.ChrW(32)
        Me.uneAdjParentingTimeExp_NC.Size = New System.Drawing.Size(80, 23)
        Me.uneAdjParentingTimeExp_NC.SpinButtonAlignment = Infragistics.Win.ButtonAlignment.Right
        Me.uneAdjParentingTimeExp_NC.TabIndex = 8
        Me.uneAdjParentingTimeExp_NC.TabNavigation = Infragistics.Win.UltraWinMaskedEdit.MaskedEditTabNavigation.NextControl
        Me.uneAdjParentingTimeExp_NC.Value = Nothing
        Me.Label3.AutoSize = True
        Me.Label3.Location = New System.Drawing.Point(5, 6)
        Me.Label3.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(278, 15)
        Me.Label3.TabIndex = 0
        Me.Label3.Text = "Number of Overnights PER YEAR w/ Each Parent"
        Appearance1.BackColor = System.Drawing.Color.Blue
        Appearance1.ForeColor = System.Drawing.Color.White
        Me.uneNumOvernights_Comb.Appearance = Appearance1
        Me.uneNumOvernights_Comb.BackColor = System.Drawing.Color.Blue
        Me.uneNumOvernights_Comb.Font = New System.Drawing.Font("Courier New", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.uneNumOvernights_Comb.FormatString = "#,##0;-#,##0"
        Me.uneNumOvernights_Comb.Location = New System.Drawing.Point(673, 5)
        Me.uneNumOvernights_Comb.MaskInput = "nnn"
        Me.uneNumOvernights_Comb.Name = "uneNumOvernights_Comb"
        Me.uneNumOvernights_Comb.Nullable = True
        Me.uneNumOvernights_Comb.PromptChar = Global.Microsoft.VisualBasic.ChrW(32)
        Me.uneNumOvernights_Comb.Size = New System.Drawing.Size(38, 23)
        Me.uneNumOvernights_Comb.SpinButtonAlignment = Infragistics.Win.ButtonAlignment.Right
        Me.uneNumOvernights_Comb.TabIndex = 3
        Me.uneNumOvernights_Comb.TabNavigation = Infragistics.Win.UltraWinMaskedEdit.MaskedEditTabNavigation.NextControl
        Me.uneNumOvernights_Comb.TabStop = False
        Me.uneNumOvernights_Comb.Value = Nothing
        Me.uneNumOvernights_NC.Font = New System.Drawing.Font("Courier New", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.uneNumOvernights_NC.FormatString = "#,##0;-#,##0"
        Me.uneNumOvernights_NC.Location = New System.Drawing.Point(557, 5)
        Me.uneNumOvernights_NC.MaskInput = "nnn"
        Me.uneNumOvernights_NC.Name = "uneNumOvernights_NC"
        Me.uneNumOvernights_NC.Nullable = True
        Me.uneNumOvernights_NC.PromptChar = Global.Microsoft.VisualBasic.ChrW(32)
        Me.uneNumOvernights_NC.Size = New System.Drawing.Size(38, 23)
        Me.uneNumOvernights_NC.SpinButtonAlignment = Infragistics.Win.ButtonAlignment.Right
        Me.uneNumOvernights_NC.TabIndex = 2
        Me.uneNumOvernights_NC.TabNavigation = Infragistics.Win.UltraWinMaskedEdit.MaskedEditTabNavigation.NextControl
        Me.uneNumOvernights_NC.Value = Nothing
        Me.lbl15.AutoSize = True
        Me.lbl15.Location = New System.Drawing.Point(3, 36)
        Me.lbl15.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.lbl15.Name = "lbl15"
        Me.lbl15.Size = New System.Drawing.Size(216, 15)
        Me.lbl15.TabIndex = 3
        Me.lbl15.Text = "15. Net Work-Related Child Care Paid"
        Me.pnlN14_N18.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.pnlN14_N18.Controls.Add(Me.uneExtraordinaryExpPaid_NC)
        Me.pnlN14_N18.Controls.Add(Me.uneUnreimbursedHealthcarePaid_NC)
        Me.pnlN14_N18.Controls.Add(Me.uneHealthInsChildPaid_NC)
        Me.pnlN14_N18.Controls.Add(Me.uneChildCarePaid_NC)
        Me.pnlN14_N18.Controls.Add(Me.uneParShareOfObligation_NC)
        Me.pnlN14_N18.Controls.Add(Me.Label21)
        Me.pnlN14_N18.Controls.Add(Me.Label20)
        Me.pnlN14_N18.Controls.Add(Me.Label19)
        Me.pnlN14_N18.Controls.Add(Me.Label18)
        Me.pnlN14_N18.Controls.Add(Me.uneParShareOfObligation_C)
        Me.pnlN14_N18.Controls.Add(Me.lbl14)
        Me.pnlN14_N18.Controls.Add(Me.lbl18)
        Me.pnlN14_N18.Controls.Add(Me.lbl17)
        Me.pnlN14_N18.Controls.Add(Me.lbl16)
        Me.pnlN14_N18.Controls.Add(Me.lbl15)
        Me.pnlN14_N18.Location = New System.Drawing.Point(0, 991)
        Me.pnlN14_N18.Name = "pnlN14_N18"
        Me.pnlN14_N18.Size = New System.Drawing.Size(777, 152)
        Me.pnlN14_N18.TabIndex = 9
        Appearance2.BackColor = System.Drawing.Color.Red
        Appearance2.BackColorDisabled = System.Drawing.Color.Red
        Appearance2.FontData.BoldAsString = "False"
        Appearance2.FontData.Name = "Courier New"
        Appearance2.ForeColorDisabled = System.Drawing.Color.White
        Me.uneExtraordinaryExpPaid_NC.Appearance = Appearance2
        Me.uneExtraordinaryExpPaid_NC.BackColor = System.Drawing.Color.Red
        Me.uneExtraordinaryExpPaid_NC.Enabled = False
        Me.uneExtraordinaryExpPaid_NC.Font = New System.Drawing.Font("Courier New", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.uneExtraordinaryExpPaid_NC.FormatString = "#,##0;-#,##0"
        Me.uneExtraordinaryExpPaid_NC.Location = New System.Drawing.Point(538, 118)
        Me.uneExtraordinaryExpPaid_NC.MaskInput = "-nnn,nnn,nnn"
        Me.uneExtraordinaryExpPaid_NC.Name = "uneExtraordinaryExpPaid_NC"
        Me.uneExtraordinaryExpPaid_NC.Nullable = True
        Me.uneExtraordinaryExpPaid_NC.PromptChar = Global.Microsoft.VisualBasic.ChrW(32)
        Me.uneExtraordinaryExpPaid_NC.Size = New System.Drawing.Size(80, 23)
        Me.uneExtraordinaryExpPaid_NC.SpinButtonAlignment = Infragistics.Win.ButtonAlignment.Right
        Me.uneExtraordinaryExpPaid_NC.TabIndex = 14
        Me.uneExtraordinaryExpPaid_NC.TabNavigation = Infragistics.Win.UltraWinMaskedEdit.MaskedEditTabNavigation.NextControl
        Me.uneExtraordinaryExpPaid_NC.Value = Nothing
        Appearance54.BackColor = System.Drawing.Color.Red
        Appearance54.BackColorDisabled = System.Drawing.Color.Red
        Appearance54.FontData.BoldAsString = "False"
        Appearance54.FontData.Name = "Courier New"
        Appearance54.ForeColorDisabled = System.Drawing.Color.White
        Me.uneUnreimbursedHealthcarePaid_NC.Appearance = Appearance54
        Me.uneUnreimbursedHealthcarePaid_NC.BackColor = System.Drawing.Color.Red
        Me.uneUnreimbursedHealthcarePaid_NC.Enabled = False
        Me.uneUnreimbursedHealthcarePaid_NC.Font = New System.Drawing.Font("Courier New", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.uneUnreimbursedHealthcarePaid_NC.FormatString = "#,##0;-#,##0"
        Me.uneUnreimbursedHealthcarePaid_NC.Location = New System.Drawing.Point(538, 90)
        Me.uneUnreimbursedHealthcarePaid_NC.MaskInput = "-nnn,nnn,nnn"
        Me.uneUnreimbursedHealthcarePaid_NC.Name = "uneUnreimbursedHealthcarePaid_NC"
        Me.uneUnreimbursedHealthcarePaid_NC.Nullable = True
        Me.uneUnreimbursedHealthcarePaid_NC.PromptChar = Global.Microsoft.VisualBasic.ChrW(32)
        Me.uneUnreimbursedHealthcarePaid_NC.Size = New System.Drawing.Size(80, 23)
        Me.uneUnreimbursedHealthcarePaid_NC.SpinButtonAlignment = Infragistics.Win.ButtonAlignment.Right
        Me.uneUnreimbursedHealthcarePaid_NC.TabIndex = 11
        Me.uneUnreimbursedHealthcarePaid_NC.TabNavigation = Infragistics.Win.UltraWinMaskedEdit.MaskedEditTabNavigation.NextControl
        Me.uneUnreimbursedHealthcarePaid_NC.Value = Nothing
        Appearance55.BackColor = System.Drawing.Color.Red
        Appearance55.BackColorDisabled = System.Drawing.Color.Red
        Appearance55.FontData.BoldAsString = "False"
        Appearance55.FontData.Name = "Courier New"
        Appearance55.ForeColorDisabled = System.Drawing.Color.White
        Me.uneHealthInsChildPaid_NC.Appearance = Appearance55
        Me.uneHealthInsChildPaid_NC.BackColor = System.Drawing.Color.Red
        Me.uneHealthInsChildPaid_NC.Enabled = False
        Me.uneHealthInsChildPaid_NC.Font = New System.Drawing.Font("Courier New", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.uneHealthInsChildPaid_NC.FormatString = "#,##0;-#,##0"
        Me.uneHealthInsChildPaid_NC.Location = New System.Drawing.Point(538, 62)
        Me.uneHealthInsChildPaid_NC.MaskInput = "-nnn,nnn,nnn"
        Me.uneHealthInsChildPaid_NC.Name = "uneHealthInsChildPaid_NC"
        Me.uneHealthInsChildPaid_NC.Nullable = True
        Me.uneHealthInsChildPaid_NC.PromptChar = Global.Microsoft.VisualBasic.ChrW(32)
        Me.uneHealthInsChildPaid_NC.Size = New System.Drawing.Size(80, 23)
        Me.uneHealthInsChildPaid_NC.SpinButtonAlignment = Infragistics.Win.ButtonAlignment.Right
        Me.uneHealthInsChildPaid_NC.TabIndex = 8
        Me.uneHealthInsChildPaid_NC.TabNavigation = Infragistics.Win.UltraWinMaskedEdit.MaskedEditTabNavigation.NextControl
        Me.uneHealthInsChildPaid_NC.Value = Nothing
        Appearance52.BackColor = System.Drawing.Color.Red
        Appearance52.BackColorDisabled = System.Drawing.Color.Red
        Appearance52.FontData.BoldAsString = "False"
        Appearance52.FontData.Name = "Courier New"
        Appearance52.ForeColorDisabled = System.Drawing.Color.White
        Me.uneChildCarePaid_NC.Appearance = Appearance52
        Me.uneChildCarePaid_NC.BackColor = System.Drawing.Color.Red
        Me.uneChildCarePaid_NC.Enabled = False
        Me.uneChildCarePaid_NC.Font = New System.Drawing.Font("Courier New", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.uneChildCarePaid_NC.FormatString = "#,##0;-#,##0"
        Me.uneChildCarePaid_NC.Location = New System.Drawing.Point(538, 34)
        Me.uneChildCarePaid_NC.MaskInput = "-nnn,nnn,nnn"
        Me.uneChildCarePaid_NC.Name = "uneChildCarePaid_NC"
        Me.uneChildCarePaid_NC.Nullable = True
        Me.uneChildCarePaid_NC.PromptChar = Global.Microsoft.VisualBasic.ChrW(32)
        Me.uneChildCarePaid_NC.Size = New System.Drawing.Size(80, 23)
        Me.uneChildCarePaid_NC.SpinButtonAlignment = Infragistics.Win.ButtonAlignment.Right
        Me.uneChildCarePaid_NC.TabIndex = 5
        Me.uneChildCarePaid_NC.TabNavigation = Infragistics.Win.UltraWinMaskedEdit.MaskedEditTabNavigation.NextControl
        Me.uneChildCarePaid_NC.Value = Nothing
        Me.optNonCustTaxesOther.AutoSize = True
        Me.optNonCustTaxesOther.Enabled = False
        Me.optNonCustTaxesOther.Location = New System.Drawing.Point(183, 21)
        Me.optNonCustTaxesOther.Margin = New System.Windows.Forms.Padding(4)
        Me.optNonCustTaxesOther.Name = "optNonCustTaxesOther"
        Me.optNonCustTaxesOther.Size = New System.Drawing.Size(57, 19)
        Me.optNonCustTaxesOther.TabIndex = 2
        Me.optNonCustTaxesOther.TabStop = True
        Me.optNonCustTaxesOther.Text = "Other"
        Me.optNonCustTaxesOther.UseVisualStyleBackColor = True
        Me.optNonCustTaxesCirce.AutoSize = True
        Me.optNonCustTaxesCirce.Enabled = False
        Me.optNonCustTaxesCirce.Location = New System.Drawing.Point(96, 21)
        Me.optNonCustTaxesCirce.Margin = New System.Windows.Forms.Padding(4)
        Me.optNonCustTaxesCirce.Name = "optNonCustTaxesCirce"
        Me.optNonCustTaxesCirce.Size = New System.Drawing.Size(61, 19)
        Me.optNonCustTaxesCirce.TabIndex = 1
        Me.optNonCustTaxesCirce.TabStop = True
        Me.optNonCustTaxesCirce.Text = "Circ. E"
        Me.optNonCustTaxesCirce.UseVisualStyleBackColor = True
        Me.grpNonCustTaxes.Controls.Add(Me.optNonCustTaxesOther)
        Me.grpNonCustTaxes.Controls.Add(Me.optNonCustTaxesCirce)
        Me.grpNonCustTaxes.Controls.Add(Me.optNonCustTaxesApp9H)
        Me.grpNonCustTaxes.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.grpNonCustTaxes.Location = New System.Drawing.Point(17, 404)
        Me.grpNonCustTaxes.Name = "grpNonCustTaxes"
        Me.grpNonCustTaxes.Size = New System.Drawing.Size(268, 46)
        Me.grpNonCustTaxes.TabIndex = 22
        Me.grpNonCustTaxes.TabStop = False
        Me.grpNonCustTaxes.Text = "Non-Custodial Taxes"
        Me.optNonCustTaxesApp9H.AutoSize = True
        Me.optNonCustTaxesApp9H.Enabled = False
        Me.optNonCustTaxesApp9H.Location = New System.Drawing.Point(7, 21)
        Me.optNonCustTaxesApp9H.Margin = New System.Windows.Forms.Padding(4)
        Me.optNonCustTaxesApp9H.Name = "optNonCustTaxesApp9H"
        Me.optNonCustTaxesApp9H.Size = New System.Drawing.Size(76, 19)
        Me.optNonCustTaxesApp9H.TabIndex = 0
        Me.optNonCustTaxesApp9H.TabStop = True
        Me.optNonCustTaxesApp9H.Text = "App. IX-H"
        Me.optNonCustTaxesApp9H.UseVisualStyleBackColor = True
        Me.pnlComments.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.pnlComments.Controls.Add(Me.chkAutoInsertOver12SAA)
        Me.pnlComments.Controls.Add(Me.uneParentTime_C)
        Me.pnlComments.Controls.Add(Me.uneParentTime_NC)
        Me.pnlComments.Controls.Add(Me.grpNonCustTaxes)
        Me.pnlComments.Controls.Add(Me.grpCustodialTaxes)
        Me.pnlComments.Controls.Add(Me.txtCourtApprovedExp)
        Me.pnlComments.Controls.Add(Me.txtChildSupOrderGuideAward_Reason)
        Me.pnlComments.Controls.Add(Me.uneChildSupportGuidelinesAward)
        Me.pnlComments.Controls.Add(Me.optChildSupportOrder_Was)
        Me.pnlComments.Controls.Add(Me.optChildSupportOrder_WasNot)
        Me.pnlComments.Controls.Add(Me.lblComments4)
        Me.pnlComments.Controls.Add(Me.uneNonCustNumAllowances)
        Me.pnlComments.Controls.Add(Me.uneCustNumAllowances)
        Me.pnlComments.Controls.Add(Me.lclComments1b)
        Me.pnlComments.Controls.Add(Me.lblComments3)
        Me.pnlComments.Controls.Add(Me.lblComments2)
        Me.pnlComments.Controls.Add(Me.lblComments1)
        Me.pnlComments.Controls.Add(Me.lblComments6NonCustMarital)
        Me.pnlComments.Controls.Add(Me.lblComments6NonCustNumAllowances)
        Me.pnlComments.Controls.Add(Me.lblComments5NonCust_Per)
        Me.pnlComments.Controls.Add(Me.lblComments6Marital)
        Me.pnlComments.Controls.Add(Me.lblComments6NumAllowances)
        Me.pnlComments.Controls.Add(Me.lblComments5Cust_Per)
        Me.pnlComments.Controls.Add(Me.lblComments5NonCust)
        Me.pnlComments.Controls.Add(Me.lblComments6)
        Me.pnlComments.Controls.Add(Me.lblComments5)
        Me.pnlComments.Controls.Add(Me.cboNonCustTaxMarital)
        Me.pnlComments.Controls.Add(Me.cboCustTaxMarital)
        Me.pnlComments.Location = New System.Drawing.Point(0, 1646)
        Me.pnlComments.Name = "pnlComments"
        Me.pnlComments.Size = New System.Drawing.Size(777, 456)
        Me.pnlComments.TabIndex = 17
        Me.chkAutoInsertOver12SAA.AutoSize = True
        Me.chkAutoInsertOver12SAA.Location = New System.Drawing.Point(20, 76)
        Me.chkAutoInsertOver12SAA.Name = "chkAutoInsertOver12SAA"
        Me.chkAutoInsertOver12SAA.Size = New System.Drawing.Size(427, 19)
        Me.chkAutoInsertOver12SAA.TabIndex = 7
        Me.chkAutoInsertOver12SAA.Text = "Auto Insert Support Adjustment Text Due to Age and/or Equal Parenting"
        Me.chkAutoInsertOver12SAA.UseVisualStyleBackColor = True
        Appearance43.BackColor = System.Drawing.Color.Red
        Appearance43.BackColorDisabled = System.Drawing.Color.Red
        Appearance43.FontData.BoldAsString = "False"
        Appearance43.FontData.Name = "Courier New"
        Appearance43.ForeColorDisabled = System.Drawing.Color.White
        Me.uneParentTime_C.Appearance = Appearance43
        Me.uneParentTime_C.BackColor = System.Drawing.Color.Red
        Me.uneParentTime_C.Enabled = False
        Me.uneParentTime_C.Font = New System.Drawing.Font("Courier New", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.uneParentTime_C.FormatString = "#,##0.00;-#,##0.00"
        Me.uneParentTime_C.Location = New System.Drawing.Point(209, 323)
        Me.uneParentTime_C.MaskInput = "-nnn,nnn,nnn.nn"
        Me.uneParentTime_C.Name = "uneParentTime_C"
        Me.uneParentTime_C.PromptChar = Global.Microsoft.VisualBasic.ChrW(32)
        Me.uneParentTime_C.Size = New System.Drawing.Size(58, 23)
        Me.uneParentTime_C.TabIndex = 12
        Me.uneParentTime_C.TabNavigation = Infragistics.Win.UltraWinMaskedEdit.MaskedEditTabNavigation.NextControl
        Me.uneParentTime_C.TabStop = False
        Appearance12.BackColor = System.Drawing.Color.Red
        Appearance12.BackColorDisabled = System.Drawing.Color.Red
        Appearance12.FontData.BoldAsString = "False"
        Appearance12.FontData.Name = "Courier New"
        Appearance12.ForeColorDisabled = System.Drawing.Color.White
        Me.uneParentTime_NC.Appearance = Appearance12
        Me.uneParentTime_NC.BackColor = System.Drawing.Color.Red
        Me.uneParentTime_NC.Enabled = False
        Me.uneParentTime_NC.Font = New System.Drawing.Font("Courier New", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.uneParentTime_NC.FormatString = "#,##0.00;-#,##0.00"
        Me.uneParentTime_NC.Location = New System.Drawing.Point(452, 323)
        Me.uneParentTime_NC.MaskInput = "-nnn,nnn,nnn.nn"
        Me.uneParentTime_NC.Name = "uneParentTime_NC"
        Me.uneParentTime_NC.PromptChar = Global.Microsoft.VisualBasic.ChrW(32)
        Me.uneParentTime_NC.Size = New System.Drawing.Size(58, 23)
        Me.uneParentTime_NC.TabIndex = 15
        Me.uneParentTime_NC.TabNavigation = Infragistics.Win.UltraWinMaskedEdit.MaskedEditTabNavigation.NextControl
        Me.uneParentTime_NC.TabStop = False
        Me.grpCustodialTaxes.Controls.Add(Me.optCustTaxesOther)
        Me.grpCustodialTaxes.Controls.Add(Me.optCustTaxesCirce)
        Me.grpCustodialTaxes.Controls.Add(Me.optCustTaxesApp9H)
        Me.grpCustodialTaxes.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.grpCustodialTaxes.Location = New System.Drawing.Point(17, 352)
        Me.grpCustodialTaxes.Name = "grpCustodialTaxes"
        Me.grpCustodialTaxes.Size = New System.Drawing.Size(268, 46)
        Me.grpCustodialTaxes.TabIndex = 17
        Me.grpCustodialTaxes.TabStop = False
        Me.grpCustodialTaxes.Text = "Custodial Taxes"
        Me.optCustTaxesOther.AutoSize = True
        Me.optCustTaxesOther.Enabled = False
        Me.optCustTaxesOther.Location = New System.Drawing.Point(183, 21)
        Me.optCustTaxesOther.Margin = New System.Windows.Forms.Padding(4)
        Me.optCustTaxesOther.Name = "optCustTaxesOther"
        Me.optCustTaxesOther.Size = New System.Drawing.Size(57, 19)
        Me.optCustTaxesOther.TabIndex = 2
    End Sub

End Class
End Namespace
