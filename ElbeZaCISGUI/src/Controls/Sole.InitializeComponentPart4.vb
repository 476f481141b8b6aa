#Region " Imports "

Imports ElbeZa.CIS.BO
Imports ElbeZa.CIS.BO.Enums
Imports ElbeZa.CIS.Common
Imports ElbeZa.CIS.Data

#End Region

Namespace Controls

    Partial Public Class Sole
        Inherits System.Windows.Forms.UserControl
        Implements ICISControl

#Region " VS generated part "

        <System.Diagnostics.DebuggerStepThrough()> Private Sub InitializeComponentPart4()
            Dim Appearance1 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
            Dim appearance2 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
            Dim appearance3 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
            Dim appearance4 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
            Dim appearance5 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
            Dim appearance6 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
            Dim appearance7 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
            Dim appearance8 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
            Dim appearance9 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
            Dim appearance10 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
            Me.uneNumWitholdingAllowances_NC.TabNavigation = Infragistics.Win.UltraWinMaskedEdit.MaskedEditTabNavigation.NextControl
            Me.uneNumWitholdingAllowances_NC.Value = Nothing
            Me.lbl1a.AutoSize = True
            Me.lbl1a.Location = New System.Drawing.Point(17, 165)
            Me.lbl1a.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
            Me.lbl1a.Name = "lbl1a"
            Me.lbl1a.Size = New System.Drawing.Size(286, 15)
            Me.lbl1a.TabIndex = 13
            Me.lbl1a.Text = "1a. Mandatory Retirement Contributions (non-tax)"
            Me.lbl1b.AutoSize = True
            Me.lbl1b.Location = New System.Drawing.Point(17, 195)
            Me.lbl1b.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
            Me.lbl1b.Name = "lbl1b"
            Me.lbl1b.Size = New System.Drawing.Size(302, 15)
            Me.lbl1b.TabIndex = 16
            Me.lbl1b.Text = "1b. Alimony Paid (Current and/or Past Relationships)"
            Me.lblDocketNo.AutoSize = True
            Me.lblDocketNo.Location = New System.Drawing.Point(460, 59)
            Me.lblDocketNo.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
            Me.lblDocketNo.Name = "lblDocketNo"
            Me.lblDocketNo.Size = New System.Drawing.Size(68, 15)
            Me.lblDocketNo.TabIndex = 19
            Me.lblDocketNo.Text = "Docket No:"
            Appearance1.BackColor = System.Drawing.Color.White
            Me.uneNumOfChildren.Appearance = Appearance1
            Me.uneNumOfChildren.BackColor = System.Drawing.Color.White
            Me.uneNumOfChildren.Font = New System.Drawing.Font("Courier New", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
            Me.uneNumOfChildren.FormatString = ""
            Me.uneNumOfChildren.Location = New System.Drawing.Point(704, 97)
            Me.uneNumOfChildren.MaskInput = "nnn"
            Me.uneNumOfChildren.Name = "uneNumOfChildren"
            Me.uneNumOfChildren.Nullable = True
            Me.uneNumOfChildren.PromptChar = Global.Microsoft.VisualBasic.ChrW(32)
            Me.uneNumOfChildren.Size = New System.Drawing.Size(38, 23)
            Me.uneNumOfChildren.SpinButtonAlignment = Infragistics.Win.ButtonAlignment.Left
            Me.uneNumOfChildren.TabIndex = 23
            Me.uneNumOfChildren.TabNavigation = Infragistics.Win.UltraWinMaskedEdit.MaskedEditTabNavigation.NextControl
            Me.uneNumOfChildren.Value = Nothing
            Me.cboMaritalFilingStatus_NC.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
            Me.cboMaritalFilingStatus_NC.Font = New System.Drawing.Font("Courier New", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
            Me.cboMaritalFilingStatus_NC.FormattingEnabled = True
            Me.cboMaritalFilingStatus_NC.Location = New System.Drawing.Point(512, 33)
            Me.cboMaritalFilingStatus_NC.Name = "cboMaritalFilingStatus_NC"
            Me.cboMaritalFilingStatus_NC.Size = New System.Drawing.Size(120, 23)
            Me.cboMaritalFilingStatus_NC.TabIndex = 7
            Me.lbl1c.AutoSize = True
            Me.lbl1c.Location = New System.Drawing.Point(17, 225)
            Me.lbl1c.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
            Me.lbl1c.Name = "lbl1c"
            Me.lbl1c.Size = New System.Drawing.Size(329, 15)
            Me.lbl1c.TabIndex = 19
            Me.lbl1c.Text = "1c. Alimony Received (Current and/or Past Relationships)"
            appearance2.BackColor = System.Drawing.Color.White
            Me.uneNumWitholdingAllowances_C.Appearance = appearance2
            Me.uneNumWitholdingAllowances_C.BackColor = System.Drawing.Color.White
            Me.uneNumWitholdingAllowances_C.Font = New System.Drawing.Font("Courier New", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
            Me.uneNumWitholdingAllowances_C.FormatString = "#,##0;-#,##0"
            Me.uneNumWitholdingAllowances_C.Location = New System.Drawing.Point(389, 4)
            Me.uneNumWitholdingAllowances_C.MaskInput = "nnn"
            Me.uneNumWitholdingAllowances_C.Name = "uneNumWitholdingAllowances_C"
            Me.uneNumWitholdingAllowances_C.Nullable = True
            Me.uneNumWitholdingAllowances_C.PromptChar = Global.Microsoft.VisualBasic.ChrW(32)
            Me.uneNumWitholdingAllowances_C.Size = New System.Drawing.Size(40, 23)
            Me.uneNumWitholdingAllowances_C.SpinButtonAlignment = Infragistics.Win.ButtonAlignment.Left
            Me.uneNumWitholdingAllowances_C.TabIndex = 1
            Me.uneNumWitholdingAllowances_C.TabNavigation = Infragistics.Win.UltraWinMaskedEdit.MaskedEditTabNavigation.NextControl
            Me.uneNumWitholdingAllowances_C.Value = Nothing
            Me.lblFather.AutoSize = True
            Me.lblFather.Location = New System.Drawing.Point(6, 64)
            Me.lblFather.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
            Me.lblFather.Name = "lblFather"
            Me.lblFather.Size = New System.Drawing.Size(65, 15)
            Me.lblFather.TabIndex = 8
            Me.lblFather.Text = "Defendant"
            Me.txtHusband_LastName.Font = New System.Drawing.Font("Courier New", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
            Me.txtHusband_LastName.Location = New System.Drawing.Point(303, 61)
            Me.txtHusband_LastName.Margin = New System.Windows.Forms.Padding(4)
            Me.txtHusband_LastName.MaxLength = 33
            Me.txtHusband_LastName.Name = "txtHusband_LastName"
            Me.txtHusband_LastName.ReadOnly = True
            Me.txtHusband_LastName.Size = New System.Drawing.Size(140, 21)
            Me.txtHusband_LastName.TabIndex = 11
            Me.txtHusband_MiddleName.Font = New System.Drawing.Font("Courier New", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
            Me.txtHusband_MiddleName.Location = New System.Drawing.Point(222, 61)
            Me.txtHusband_MiddleName.Margin = New System.Windows.Forms.Padding(4)
            Me.txtHusband_MiddleName.MaxLength = 33
            Me.txtHusband_MiddleName.Name = "txtHusband_MiddleName"
            Me.txtHusband_MiddleName.ReadOnly = True
            Me.txtHusband_MiddleName.Size = New System.Drawing.Size(76, 21)
            Me.txtHusband_MiddleName.TabIndex = 10
            Me.Label7.AutoSize = True
            Me.Label7.Location = New System.Drawing.Point(343, 225)
            Me.Label7.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
            Me.Label7.Name = "Label7"
            Me.Label7.Size = New System.Drawing.Size(22, 15)
            Me.Label7.TabIndex = 20
            Me.Label7.Text = "(+)"
            Me.txtWife_LastName.Font = New System.Drawing.Font("Courier New", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
            Me.txtWife_LastName.Location = New System.Drawing.Point(303, 22)
            Me.txtWife_LastName.Margin = New System.Windows.Forms.Padding(4)
            Me.txtWife_LastName.MaxLength = 33
            Me.txtWife_LastName.Name = "txtWife_LastName"
            Me.txtWife_LastName.ReadOnly = True
            Me.txtWife_LastName.Size = New System.Drawing.Size(140, 21)
            Me.txtWife_LastName.TabIndex = 6
            Me.txtDocketNo.Font = New System.Drawing.Font("Courier New", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
            Me.txtDocketNo.Location = New System.Drawing.Point(533, 56)
            Me.txtDocketNo.Margin = New System.Windows.Forms.Padding(4)
            Me.txtDocketNo.MaxLength = 10
            Me.txtDocketNo.Name = "txtDocketNo"
            Me.txtDocketNo.ReadOnly = True
            Me.txtDocketNo.Size = New System.Drawing.Size(156, 21)
            Me.txtDocketNo.TabIndex = 20
            Me.Label6.AutoSize = True
            Me.Label6.Location = New System.Drawing.Point(346, 195)
            Me.Label6.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
            Me.Label6.Name = "Label6"
            Me.Label6.Size = New System.Drawing.Size(19, 15)
            Me.Label6.TabIndex = 17
            Me.Label6.Text = "(-)"
            Me.Label5.AutoSize = True
            Me.Label5.Location = New System.Drawing.Point(346, 166)
            Me.Label5.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
            Me.Label5.Name = "Label5"
            Me.Label5.Size = New System.Drawing.Size(19, 15)
            Me.Label5.TabIndex = 14
            Me.Label5.Text = "(-)"
            Me.cboCounty.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
            Me.cboCounty.Enabled = False
            Me.cboCounty.Font = New System.Drawing.Font("Courier New", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
            Me.cboCounty.FormattingEnabled = True
            Me.cboCounty.Location = New System.Drawing.Point(533, 9)
            Me.cboCounty.Name = "cboCounty"
            Me.cboCounty.Size = New System.Drawing.Size(156, 23)
            Me.cboCounty.TabIndex = 17
            Me.lblCombinedHeading.AutoSize = True
            Me.lblCombinedHeading.Location = New System.Drawing.Point(663, 6)
            Me.lblCombinedHeading.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
            Me.lblCombinedHeading.Name = "lblCombinedHeading"
            Me.lblCombinedHeading.Size = New System.Drawing.Size(64, 15)
            Me.lblCombinedHeading.TabIndex = 6
            Me.lblCombinedHeading.Text = "Combined"
            Me.lnlNonCustodial.AutoSize = True
            Me.lnlNonCustodial.Location = New System.Drawing.Point(528, 6)
            Me.lnlNonCustodial.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
            Me.lnlNonCustodial.Name = "lnlNonCustodial"
            Me.lnlNonCustodial.Size = New System.Drawing.Size(86, 15)
            Me.lnlNonCustodial.TabIndex = 4
            Me.lnlNonCustodial.Text = "Non-Custodial"
            Me.pnlHeading.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
            Me.pnlHeading.Controls.Add(Me.lblCombinedHeading)
            Me.pnlHeading.Controls.Add(Me.lnlNonCustodial)
            Me.pnlHeading.Controls.Add(Me.lblCustodial)
            Me.pnlHeading.Controls.Add(Me.lblCustodialSep)
            Me.pnlHeading.Controls.Add(Me.lblNonCustodialSep)
            Me.pnlHeading.Controls.Add(Me.lblCombinedSep)
            Me.pnlHeading.Controls.Add(Me.Label1)
            Me.pnlHeading.Controls.Add(Me.lblAllAmountsMustbeWeekly)
            Me.pnlHeading.Location = New System.Drawing.Point(0, 190)
            Me.pnlHeading.Name = "pnlHeading"
            Me.pnlHeading.Size = New System.Drawing.Size(777, 40)
            Me.pnlHeading.TabIndex = 2
            Me.lblCustodial.AutoSize = True
            Me.lblCustodial.Location = New System.Drawing.Point(392, 6)
            Me.lblCustodial.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
            Me.lblCustodial.Name = "lblCustodial"
            Me.lblCustodial.Size = New System.Drawing.Size(60, 15)
            Me.lblCustodial.TabIndex = 3
            Me.lblCustodial.Text = "Custodial"
            Me.lblCustodialSep.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
            Me.lblCustodialSep.Location = New System.Drawing.Point(354, 0)
            Me.lblCustodialSep.Name = "lblCustodialSep"
            Me.lblCustodialSep.Size = New System.Drawing.Size(1, 46)
            Me.lblCustodialSep.TabIndex = 2
            Me.lblCustodialSep.Text = "Label9"
            Me.lblNonCustodialSep.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
            Me.lblNonCustodialSep.Location = New System.Drawing.Point(498, 0)
            Me.lblNonCustodialSep.Name = "lblNonCustodialSep"
            Me.lblNonCustodialSep.Size = New System.Drawing.Size(1, 47)
            Me.lblNonCustodialSep.TabIndex = 1
            Me.lblNonCustodialSep.Text = "Label7"
            Me.lblCombinedSep.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
            Me.lblCombinedSep.Location = New System.Drawing.Point(635, 0)
            Me.lblCombinedSep.Name = "lblCombinedSep"
            Me.lblCombinedSep.Size = New System.Drawing.Size(1, 47)
            Me.lblCombinedSep.TabIndex = 5
            Me.lblCombinedSep.Text = "Label6"
            Me.Label1.AutoSize = True
            Me.Label1.ForeColor = System.Drawing.Color.Red
            Me.Label1.Location = New System.Drawing.Point(3, 20)
            Me.Label1.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
            Me.Label1.Name = "Label1"
            Me.Label1.Size = New System.Drawing.Size(279, 15)
            Me.Label1.TabIndex = 1
            Me.Label1.Text = "(use CALC button to convert amounts to weekly)"
            Me.lblAllAmountsMustbeWeekly.AutoSize = True
            Me.lblAllAmountsMustbeWeekly.ForeColor = System.Drawing.Color.Red
            Me.lblAllAmountsMustbeWeekly.Location = New System.Drawing.Point(4, 4)
            Me.lblAllAmountsMustbeWeekly.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
            Me.lblAllAmountsMustbeWeekly.Name = "lblAllAmountsMustbeWeekly"
            Me.lblAllAmountsMustbeWeekly.Size = New System.Drawing.Size(195, 15)
            Me.lblAllAmountsMustbeWeekly.TabIndex = 0
            Me.lblAllAmountsMustbeWeekly.Text = "ALL AMOUNTS MUST BE WEEKLY"
            Me.btnN1.BackColor = System.Drawing.Color.LightSkyBlue
            Me.btnN1.Location = New System.Drawing.Point(3, 133)
            Me.btnN1.Name = "btnN1"
            Me.btnN1.Size = New System.Drawing.Size(25, 23)
            Me.btnN1.TabIndex = 9
            Me.btnN1.Text = "1."
            Me.btnN1.UseVisualStyleBackColor = False
            Me.pnlN1.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
            Me.pnlN1.Controls.Add(Me.btnHelp)
            Me.pnlN1.Controls.Add(Me.Label65)
            Me.pnlN1.Controls.Add(Me.chkCalc_NC)
            Me.pnlN1.Controls.Add(Me.chkCalc_C)
            Me.pnlN1.Controls.Add(Me.grpTaxMethod)
            Me.pnlN1.Controls.Add(Me.cboMaritalFilingStatus_C)
            Me.pnlN1.Controls.Add(Me.uneGrossTaxableIncome_NC)
            Me.pnlN1.Controls.Add(Me.uneGrossTaxableIncome_C)
            Me.pnlN1.Controls.Add(Me.lblNumWitholding)
            Me.pnlN1.Controls.Add(Me.lblMaritalFilingStatus)
            Me.pnlN1.Controls.Add(Me.lblGrossTaxableIncome)
            Me.pnlN1.Controls.Add(Me.uneNumWitholdingAllowances_NC)
            Me.pnlN1.Controls.Add(Me.lbl1a)
            Me.pnlN1.Controls.Add(Me.lbl1b)
            Me.pnlN1.Controls.Add(Me.cboMaritalFilingStatus_NC)
            Me.pnlN1.Controls.Add(Me.lbl1c)
            Me.pnlN1.Controls.Add(Me.uneNumWitholdingAllowances_C)
            Me.pnlN1.Controls.Add(Me.uccMandatoryRetContributions_C)
            Me.pnlN1.Controls.Add(Me.uccMandatoryRetContributions_NC)
            Me.pnlN1.Controls.Add(Me.uccAlimonyPaid_C)
            Me.pnlN1.Controls.Add(Me.uccAlimonyPaid_NC)
            Me.pnlN1.Controls.Add(Me.Label7)
            Me.pnlN1.Controls.Add(Me.Label6)
            Me.pnlN1.Controls.Add(Me.Label5)
            Me.pnlN1.Controls.Add(Me.uccAlimonyRecd_C)
            Me.pnlN1.Controls.Add(Me.uccAlimonyRecd_NC)
            Me.pnlN1.Controls.Add(Me.btnN1)
            Me.pnlN1.Location = New System.Drawing.Point(0, 229)
            Me.pnlN1.Name = "pnlN1"
            Me.pnlN1.Size = New System.Drawing.Size(777, 254)
            Me.pnlN1.TabIndex = 3
            Me.btnHelp.Location = New System.Drawing.Point(738, 24)
            Me.btnHelp.Name = "btnHelp"
            Me.btnHelp.Size = New System.Drawing.Size(20, 20)
            Me.btnHelp.TabIndex = 26
            Me.btnHelp.TabStop = False
            Me.btnHelp.Text = "?"
            Me.btnHelp.UseVisualStyleBackColor = True
            Me.Label65.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
            Me.Label65.ForeColor = System.Drawing.Color.Blue
            Me.Label65.Location = New System.Drawing.Point(641, 3)
            Me.Label65.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
            Me.Label65.Name = "Label65"
            Me.Label65.Size = New System.Drawing.Size(124, 32)
            Me.Label65.TabIndex = 25
            Me.Label65.Text = "To override allowances, uncheck Calc box."
            Me.chkCalc_NC.AutoSize = True
            Me.chkCalc_NC.Location = New System.Drawing.Point(581, 5)
            Me.chkCalc_NC.Name = "chkCalc_NC"
            Me.chkCalc_NC.Size = New System.Drawing.Size(51, 19)
            Me.chkCalc_NC.TabIndex = 4
            Me.chkCalc_NC.Text = "Calc"
            Me.chkCalc_NC.UseVisualStyleBackColor = True
            Me.chkCalc_C.AutoSize = True
            Me.chkCalc_C.Location = New System.Drawing.Point(435, 6)
            Me.chkCalc_C.Name = "chkCalc_C"
            Me.chkCalc_C.Size = New System.Drawing.Size(51, 19)
            Me.chkCalc_C.TabIndex = 2
            Me.chkCalc_C.Text = "Calc"
            Me.chkCalc_C.UseVisualStyleBackColor = True
            Me.grpTaxMethod.Controls.Add(Me.Panel5)
            Me.grpTaxMethod.Controls.Add(Me.Panel3)
            Me.grpTaxMethod.Location = New System.Drawing.Point(6, 56)
            Me.grpTaxMethod.Name = "grpTaxMethod"
            Me.grpTaxMethod.Size = New System.Drawing.Size(630, 73)
            Me.grpTaxMethod.TabIndex = 8
            Me.grpTaxMethod.TabStop = False
            Me.grpTaxMethod.Text = "Tax Method"
            Me.Panel5.Controls.Add(Me.optTaxMethod_App9H_NC)
            Me.Panel5.Controls.Add(Me.optTaxMethod_Circe_NC)
            Me.Panel5.Controls.Add(Me.optTaxMethod_Other_NC)
            Me.Panel5.Location = New System.Drawing.Point(520, 6)
            Me.Panel5.Name = "Panel5"
            Me.Panel5.Size = New System.Drawing.Size(104, 67)
            Me.Panel5.TabIndex = 1
            Me.Panel3.Controls.Add(Me.optTaxMethod_App9H_C)
            Me.Panel3.Controls.Add(Me.optTaxMethod_Circe_C)
            Me.Panel3.Controls.Add(Me.optTaxMethod_Other_C)
            Me.Panel3.Location = New System.Drawing.Point(360, 6)
            Me.Panel3.Name = "Panel3"
            Me.Panel3.Size = New System.Drawing.Size(107, 67)
            Me.Panel3.TabIndex = 0
            appearance3.BackColor = System.Drawing.Color.Red
            appearance3.BackColorDisabled = System.Drawing.Color.Red
            appearance3.FontData.BoldAsString = "False"
            appearance3.FontData.Name = "Courier New"
            appearance3.ForeColorDisabled = System.Drawing.Color.White
            Me.uneGrossTaxableIncome_NC.Appearance = appearance3
            Me.uneGrossTaxableIncome_NC.BackColor = System.Drawing.Color.Red
            Me.uneGrossTaxableIncome_NC.Enabled = False
            Me.uneGrossTaxableIncome_NC.Font = New System.Drawing.Font("Courier New", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
            Me.uneGrossTaxableIncome_NC.FormatString = "#,##0;-#,##0"
            Me.uneGrossTaxableIncome_NC.Location = New System.Drawing.Point(538, 133)
            Me.uneGrossTaxableIncome_NC.MaskInput = "-nnn,nnn,nnn"
            Me.uneGrossTaxableIncome_NC.Name = "uneGrossTaxableIncome_NC"
            Me.uneGrossTaxableIncome_NC.Nullable = True
            Me.uneGrossTaxableIncome_NC.PromptChar = Global.Microsoft.VisualBasic.ChrW(32)
            Me.uneGrossTaxableIncome_NC.Size = New System.Drawing.Size(80, 23)
            Me.uneGrossTaxableIncome_NC.SpinButtonAlignment = Infragistics.Win.ButtonAlignment.Left
            Me.uneGrossTaxableIncome_NC.TabIndex = 12
            Me.uneGrossTaxableIncome_NC.TabNavigation = Infragistics.Win.UltraWinMaskedEdit.MaskedEditTabNavigation.NextControl
            Me.uneGrossTaxableIncome_NC.Value = Nothing
            appearance4.BackColor = System.Drawing.Color.Red
            appearance4.BackColorDisabled = System.Drawing.Color.Red
            appearance4.FontData.BoldAsString = "False"
            appearance4.FontData.Name = "Courier New"
            appearance4.ForeColorDisabled = System.Drawing.Color.White
            Me.uneGrossTaxableIncome_C.Appearance = appearance4
            Me.uneGrossTaxableIncome_C.BackColor = System.Drawing.Color.Red
            Me.uneGrossTaxableIncome_C.Enabled = False
            Me.uneGrossTaxableIncome_C.Font = New System.Drawing.Font("Courier New", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
            Me.uneGrossTaxableIncome_C.FormatString = "#,##0;-#,##0"
            Me.uneGrossTaxableIncome_C.Location = New System.Drawing.Point(389, 133)
            Me.uneGrossTaxableIncome_C.MaskInput = "-nnn,nnn,nnn"
            Me.uneGrossTaxableIncome_C.Name = "uneGrossTaxableIncome_C"
            Me.uneGrossTaxableIncome_C.Nullable = True
            Me.uneGrossTaxableIncome_C.PromptChar = Global.Microsoft.VisualBasic.ChrW(32)
            Me.uneGrossTaxableIncome_C.Size = New System.Drawing.Size(80, 23)
            Me.uneGrossTaxableIncome_C.SpinButtonAlignment = Infragistics.Win.ButtonAlignment.Left
            Me.uneGrossTaxableIncome_C.TabIndex = 11
            Me.uneGrossTaxableIncome_C.TabNavigation = Infragistics.Win.UltraWinMaskedEdit.MaskedEditTabNavigation.NextControl
            Me.uneGrossTaxableIncome_C.Value = Nothing
            Me.uccMandatoryRetContributions_C.BackColor = System.Drawing.Color.Transparent
            Me.uccMandatoryRetContributions_C.Location = New System.Drawing.Point(364, 160)
            Me.uccMandatoryRetContributions_C.Name = "uccMandatoryRetContributions_C"
            Me.uccMandatoryRetContributions_C.ShowCalc = True
            Me.uccMandatoryRetContributions_C.ShowHelp = True
            Me.uccMandatoryRetContributions_C.Size = New System.Drawing.Size(128, 32)
            Me.uccMandatoryRetContributions_C.TabIndex = 15
            Me.uccMandatoryRetContributions_NC.BackColor = System.Drawing.Color.Transparent
            Me.uccMandatoryRetContributions_NC.Location = New System.Drawing.Point(512, 160)
            Me.uccMandatoryRetContributions_NC.Name = "uccMandatoryRetContributions_NC"
            Me.uccMandatoryRetContributions_NC.ShowCalc = True
            Me.uccMandatoryRetContributions_NC.ShowHelp = True
            Me.uccMandatoryRetContributions_NC.Size = New System.Drawing.Size(128, 32)
            Me.uccMandatoryRetContributions_NC.TabIndex = 22
            Me.uccAlimonyPaid_C.BackColor = System.Drawing.Color.Transparent
            Me.uccAlimonyPaid_C.Location = New System.Drawing.Point(364, 190)
            Me.uccAlimonyPaid_C.Name = "uccAlimonyPaid_C"
            Me.uccAlimonyPaid_C.ShowCalc = True
            Me.uccAlimonyPaid_C.ShowHelp = True
            Me.uccAlimonyPaid_C.Size = New System.Drawing.Size(128, 32)
            Me.uccAlimonyPaid_C.TabIndex = 18
            Me.uccAlimonyPaid_NC.BackColor = System.Drawing.Color.Transparent
            Me.uccAlimonyPaid_NC.Location = New System.Drawing.Point(512, 190)
            Me.uccAlimonyPaid_NC.Name = "uccAlimonyPaid_NC"
            Me.uccAlimonyPaid_NC.ShowCalc = True
            Me.uccAlimonyPaid_NC.ShowHelp = True
            Me.uccAlimonyPaid_NC.Size = New System.Drawing.Size(128, 32)
            Me.uccAlimonyPaid_NC.TabIndex = 23
            Me.uccAlimonyRecd_C.BackColor = System.Drawing.Color.Transparent
            Me.uccAlimonyRecd_C.Location = New System.Drawing.Point(364, 220)
            Me.uccAlimonyRecd_C.Name = "uccAlimonyRecd_C"
            Me.uccAlimonyRecd_C.ShowCalc = True
            Me.uccAlimonyRecd_C.ShowHelp = True
            Me.uccAlimonyRecd_C.Size = New System.Drawing.Size(128, 32)
            Me.uccAlimonyRecd_C.TabIndex = 21
            Me.uccAlimonyRecd_NC.BackColor = System.Drawing.Color.Transparent
            Me.uccAlimonyRecd_NC.Location = New System.Drawing.Point(512, 220)
            Me.uccAlimonyRecd_NC.Name = "uccAlimonyRecd_NC"
            Me.uccAlimonyRecd_NC.ShowCalc = True
            Me.uccAlimonyRecd_NC.ShowHelp = True
            Me.uccAlimonyRecd_NC.Size = New System.Drawing.Size(128, 32)
            Me.uccAlimonyRecd_NC.TabIndex = 24
            Me.lblNumOfChildren.AutoSize = True
            Me.lblNumOfChildren.Location = New System.Drawing.Point(462, 100)
            Me.lblNumOfChildren.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
            Me.lblNumOfChildren.Name = "lblNumOfChildren"
            Me.lblNumOfChildren.Size = New System.Drawing.Size(238, 15)
            Me.lblNumOfChildren.TabIndex = 22
            Me.lblNumOfChildren.Text = "No. of Children Covered Under Guidelines"
            Me.pnlNames.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
            Me.pnlNames.Controls.Add(Me.cboPlaintiffIs)
            Me.pnlNames.Controls.Add(Me.Label46)
            Me.pnlNames.Controls.Add(Me.lblNumChildrenOver12Sep)
            Me.pnlNames.Controls.Add(Me.Label24)
            Me.pnlNames.Controls.Add(Me.lblNumOfChildren)
            Me.pnlNames.Controls.Add(Me.cboCounty)
            Me.pnlNames.Controls.Add(Me.txtDocketNo)
            Me.pnlNames.Controls.Add(Me.lblDocketNo)
            Me.pnlNames.Controls.Add(Me.uneNumOfChildrenOver12)
            Me.pnlNames.Controls.Add(Me.uneNumOfChildren)
            Me.pnlNames.Controls.Add(Me.lblCounty)
            Me.pnlNames.Controls.Add(Me.lblDocketNoSeparator)
            Me.pnlNames.Controls.Add(Me.lblCountySeparator)
            Me.pnlNames.Controls.Add(Me.lblNameSeparator)
            Me.pnlNames.Controls.Add(Me.lblLast)
            Me.pnlNames.Controls.Add(Me.lblMiddle)
            Me.pnlNames.Controls.Add(Me.lblFirst)
            Me.pnlNames.Controls.Add(Me.txtHusband_FirstName)
            Me.pnlNames.Controls.Add(Me.lblFather)
            Me.pnlNames.Controls.Add(Me.txtHusband_LastName)
            Me.pnlNames.Controls.Add(Me.txtWife_LastName)
            Me.pnlNames.Controls.Add(Me.txtHusband_MiddleName)
            Me.pnlNames.Controls.Add(Me.txtWife_MiddleName)
            Me.pnlNames.Controls.Add(Me.txtWife_FirstName)
            Me.pnlNames.Controls.Add(Me.lblMother)
            Me.pnlNames.Controls.Add(Me.optDefendant)
            Me.pnlNames.Controls.Add(Me.optPlaintiff)
            Me.pnlNames.Controls.Add(Me.lblCustodialParentIs)
            Me.pnlNames.Controls.Add(Me.lblVs)
            Me.pnlNames.Location = New System.Drawing.Point(0, 24)
            Me.pnlNames.Name = "pnlNames"
            Me.pnlNames.Size = New System.Drawing.Size(777, 170)
            Me.pnlNames.TabIndex = 1
            Me.cboPlaintiffIs.BackColor = System.Drawing.SystemColors.Control
            ' Mono draws the item of a disabled drop-down list in the inactive caption colour, which does not
            ' show on the control colour; a disabled drop-down shows its text in gray.
            Me.cboPlaintiffIs.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDown
            Me.cboPlaintiffIs.Enabled = False
            Me.cboPlaintiffIs.Font = New System.Drawing.Font("Courier New", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
            Me.cboPlaintiffIs.FormattingEnabled = True
            Me.cboPlaintiffIs.Location = New System.Drawing.Point(77, 92)
            Me.cboPlaintiffIs.Name = "cboPlaintiffIs"
            Me.cboPlaintiffIs.Size = New System.Drawing.Size(219, 23)
            Me.cboPlaintiffIs.TabIndex = 28
            Me.Label46.AutoSize = True
            Me.Label46.Location = New System.Drawing.Point(8, 95)
            Me.Label46.Name = "Label46"
            Me.Label46.Size = New System.Drawing.Size(63, 15)
            Me.Label46.TabIndex = 29
            Me.Label46.Text = "Plaintiff is"
            Me.lblNumChildrenOver12Sep.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
            Me.lblNumChildrenOver12Sep.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
            Me.lblNumChildrenOver12Sep.Location = New System.Drawing.Point(452, 126)
            Me.lblNumChildrenOver12Sep.Name = "lblNumChildrenOver12Sep"
            Me.lblNumChildrenOver12Sep.Size = New System.Drawing.Size(322, 0)
            Me.lblNumChildrenOver12Sep.TabIndex = 24
            Me.lblNumChildrenOver12Sep.Text = "Label5"
            Me.Label24.AutoSize = True
            Me.Label24.Location = New System.Drawing.Point(504, 137)
            Me.Label24.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
            Me.Label24.Name = "Label24"
            Me.Label24.Size = New System.Drawing.Size(196, 15)
            Me.Label24.TabIndex = 25
            Me.Label24.Text = "No. of Children Over the Age of 12"
            appearance5.BackColor = System.Drawing.Color.White
            Me.uneNumOfChildrenOver12.Appearance = appearance5
            Me.uneNumOfChildrenOver12.BackColor = System.Drawing.Color.White
            Me.uneNumOfChildrenOver12.Font = New System.Drawing.Font("Courier New", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
            Me.uneNumOfChildrenOver12.FormatString = "#,##0;-#,##0"
            Me.uneNumOfChildrenOver12.Location = New System.Drawing.Point(704, 133)
            Me.uneNumOfChildrenOver12.MaskInput = "nnn"
            Me.uneNumOfChildrenOver12.Name = "uneNumOfChildrenOver12"
            Me.uneNumOfChildrenOver12.Nullable = True
            Me.uneNumOfChildrenOver12.PromptChar = Global.Microsoft.VisualBasic.ChrW(32)
            Me.uneNumOfChildrenOver12.Size = New System.Drawing.Size(38, 23)
            Me.uneNumOfChildrenOver12.SpinButtonAlignment = Infragistics.Win.ButtonAlignment.Left
            Me.uneNumOfChildrenOver12.TabIndex = 26
            Me.uneNumOfChildrenOver12.TabNavigation = Infragistics.Win.UltraWinMaskedEdit.MaskedEditTabNavigation.NextControl
            Me.uneNumOfChildrenOver12.Value = Nothing
            Me.txtWife_MiddleName.Font = New System.Drawing.Font("Courier New", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
            Me.txtWife_MiddleName.Location = New System.Drawing.Point(222, 22)
            Me.txtWife_MiddleName.Margin = New System.Windows.Forms.Padding(4)
            Me.txtWife_MiddleName.MaxLength = 33
            Me.txtWife_MiddleName.Name = "txtWife_MiddleName"
            Me.txtWife_MiddleName.ReadOnly = True
            Me.txtWife_MiddleName.Size = New System.Drawing.Size(76, 21)
            Me.txtWife_MiddleName.TabIndex = 5
            Me.txtWife_FirstName.Font = New System.Drawing.Font("Courier New", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
            Me.txtWife_FirstName.Location = New System.Drawing.Point(77, 22)
            Me.txtWife_FirstName.Margin = New System.Windows.Forms.Padding(4)
            Me.txtWife_FirstName.MaxLength = 33
            Me.txtWife_FirstName.Name = "txtWife_FirstName"
            Me.txtWife_FirstName.ReadOnly = True
            Me.txtWife_FirstName.Size = New System.Drawing.Size(140, 21)
            Me.txtWife_FirstName.TabIndex = 4
            Me.lblMother.AutoSize = True
            Me.lblMother.Location = New System.Drawing.Point(21, 22)
            Me.lblMother.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
            Me.lblMother.Name = "lblMother"
            Me.lblMother.Size = New System.Drawing.Size(50, 15)
            Me.lblMother.TabIndex = 3
            Me.lblMother.Text = "Plaintiff"
            Me.optDefendant.AutoSize = True
            Me.optDefendant.Location = New System.Drawing.Point(225, 127)
            Me.optDefendant.Margin = New System.Windows.Forms.Padding(4)
            Me.optDefendant.Name = "optDefendant"
            Me.optDefendant.Size = New System.Drawing.Size(83, 19)
            Me.optDefendant.TabIndex = 14
            Me.optDefendant.TabStop = True
            Me.optDefendant.Text = "Defendant"
            Me.optDefendant.UseVisualStyleBackColor = True
            Me.optPlaintiff.AutoSize = True
            Me.optPlaintiff.Location = New System.Drawing.Point(149, 127)
            Me.optPlaintiff.Margin = New System.Windows.Forms.Padding(4)
            Me.optPlaintiff.Name = "optPlaintiff"
            Me.optPlaintiff.Size = New System.Drawing.Size(68, 19)
            Me.optPlaintiff.TabIndex = 13
            Me.optPlaintiff.TabStop = True
            Me.optPlaintiff.Text = "Plaintiff"
            Me.optPlaintiff.UseVisualStyleBackColor = True
            Me.lblCustodialParentIs.AutoSize = True
            Me.lblCustodialParentIs.Location = New System.Drawing.Point(1, 129)
            Me.lblCustodialParentIs.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
            Me.lblCustodialParentIs.Name = "lblCustodialParentIs"
            Me.lblCustodialParentIs.Size = New System.Drawing.Size(138, 15)
            Me.lblCustodialParentIs.TabIndex = 12
            Me.lblCustodialParentIs.Text = "The Custodial Parent is"
            Me.lblVs.AutoSize = True
            Me.lblVs.Location = New System.Drawing.Point(228, 44)
            Me.lblVs.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
            Me.lblVs.Name = "lblVs"
            Me.lblVs.Size = New System.Drawing.Size(20, 15)
            Me.lblVs.TabIndex = 7
            Me.lblVs.Text = "vs"
            Me.lbl2b.AutoSize = True
            Me.lbl2b.Location = New System.Drawing.Point(17, 64)
            Me.lbl2b.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
            Me.lbl2b.Name = "lbl2b"
            Me.lbl2b.Size = New System.Drawing.Size(294, 15)
            Me.lbl2b.TabIndex = 6
            Me.lbl2b.Text = "2b. Prior Child Support Orders (Past Relationships)"
            Me.lbl2a.AutoSize = True
            Me.lbl2a.Location = New System.Drawing.Point(18, 37)
            Me.lbl2a.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
            Me.lbl2a.Name = "lbl2a"
            Me.lbl2a.Size = New System.Drawing.Size(273, 15)
            Me.lbl2a.TabIndex = 3
            Me.lbl2a.Text = "2a. Federal, State && Local Income Tax Withheld"
            Me.pnlN3_N5.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
            Me.pnlN3_N5.Controls.Add(Me.Label12)
            Me.pnlN3_N5.Controls.Add(Me.uneNetIncome_Comb)
            Me.pnlN3_N5.Controls.Add(Me.uneNetIncome_NC)
            Me.pnlN3_N5.Controls.Add(Me.uneNetIncome_C)
            Me.pnlN3_N5.Controls.Add(Me.uneNonTaxableIncome_NC)
            Me.pnlN3_N5.Controls.Add(Me.uneNonTaxableIncome_C)
            Me.pnlN3_N5.Controls.Add(Me.uneNetTaxableIncome_NC)
            Me.pnlN3_N5.Controls.Add(Me.uneNetTaxableIncome_C)
            Me.pnlN3_N5.Controls.Add(Me.txtNonTaxableIncome_Desc)
            Me.pnlN3_N5.Controls.Add(Me.btnN4)
            Me.pnlN3_N5.Controls.Add(Me.lbl5)
            Me.pnlN3_N5.Controls.Add(Me.lbl3)
            Me.pnlN3_N5.Controls.Add(Me.lbl4)
            Me.pnlN3_N5.Location = New System.Drawing.Point(0, 629)
            Me.pnlN3_N5.Name = "pnlN3_N5"
            Me.pnlN3_N5.Size = New System.Drawing.Size(777, 92)
            Me.pnlN3_N5.TabIndex = 5
            Me.Label12.AutoSize = True
            Me.Label12.Location = New System.Drawing.Point(343, 35)
            Me.Label12.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
            Me.Label12.Name = "Label12"
            Me.Label12.Size = New System.Drawing.Size(22, 15)
            Me.Label12.TabIndex = 5
            Me.Label12.Text = "(+)"
            appearance6.BackColor = System.Drawing.Color.Red
            appearance6.BackColorDisabled = System.Drawing.Color.Red
            appearance6.FontData.BoldAsString = "False"
            appearance6.FontData.Name = "Courier New"
            appearance6.ForeColorDisabled = System.Drawing.Color.White
            Me.uneNetIncome_Comb.Appearance = appearance6
            Me.uneNetIncome_Comb.BackColor = System.Drawing.Color.Red
            Me.uneNetIncome_Comb.Enabled = False
            Me.uneNetIncome_Comb.Font = New System.Drawing.Font("Courier New", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
            Me.uneNetIncome_Comb.FormatString = "#,##0;-#,##0"
            Me.uneNetIncome_Comb.Location = New System.Drawing.Point(670, 61)
            Me.uneNetIncome_Comb.MaskInput = "-nnn,nnn,nnn"
            Me.uneNetIncome_Comb.Name = "uneNetIncome_Comb"
            Me.uneNetIncome_Comb.Nullable = True
            Me.uneNetIncome_Comb.PromptChar = Global.Microsoft.VisualBasic.ChrW(32)
            Me.uneNetIncome_Comb.Size = New System.Drawing.Size(80, 23)
            Me.uneNetIncome_Comb.SpinButtonAlignment = Infragistics.Win.ButtonAlignment.Left
            Me.uneNetIncome_Comb.TabIndex = 12
            Me.uneNetIncome_Comb.TabNavigation = Infragistics.Win.UltraWinMaskedEdit.MaskedEditTabNavigation.NextControl
            Me.uneNetIncome_Comb.Value = Nothing
            appearance7.BackColor = System.Drawing.Color.Red
            appearance7.BackColorDisabled = System.Drawing.Color.Red
            appearance7.FontData.BoldAsString = "False"
            appearance7.FontData.Name = "Courier New"
            appearance7.ForeColorDisabled = System.Drawing.Color.White
            Me.uneNetIncome_NC.Appearance = appearance7
            Me.uneNetIncome_NC.BackColor = System.Drawing.Color.Red
            Me.uneNetIncome_NC.Enabled = False
            Me.uneNetIncome_NC.Font = New System.Drawing.Font("Courier New", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
            Me.uneNetIncome_NC.FormatString = "#,##0;-#,##0"
            Me.uneNetIncome_NC.Location = New System.Drawing.Point(538, 61)
            Me.uneNetIncome_NC.MaskInput = "-nnn,nnn,nnn"
            Me.uneNetIncome_NC.Name = "uneNetIncome_NC"
            Me.uneNetIncome_NC.Nullable = True
            Me.uneNetIncome_NC.PromptChar = Global.Microsoft.VisualBasic.ChrW(32)
            Me.uneNetIncome_NC.Size = New System.Drawing.Size(80, 23)
            Me.uneNetIncome_NC.SpinButtonAlignment = Infragistics.Win.ButtonAlignment.Left
            Me.uneNetIncome_NC.TabIndex = 11
            Me.uneNetIncome_NC.TabNavigation = Infragistics.Win.UltraWinMaskedEdit.MaskedEditTabNavigation.NextControl
            Me.uneNetIncome_NC.Value = Nothing
            appearance8.BackColor = System.Drawing.Color.Red
            appearance8.BackColorDisabled = System.Drawing.Color.Red
            appearance8.FontData.BoldAsString = "False"
            appearance8.FontData.Name = "Courier New"
            appearance8.ForeColorDisabled = System.Drawing.Color.White
            Me.uneNetIncome_C.Appearance = appearance8
            Me.uneNetIncome_C.BackColor = System.Drawing.Color.Red
            Me.uneNetIncome_C.Enabled = False
            Me.uneNetIncome_C.Font = New System.Drawing.Font("Courier New", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
            Me.uneNetIncome_C.FormatString = "#,##0;-#,##0"
            Me.uneNetIncome_C.Location = New System.Drawing.Point(389, 61)
            Me.uneNetIncome_C.MaskInput = "-nnn,nnn,nnn"
            Me.uneNetIncome_C.Name = "uneNetIncome_C"
            Me.uneNetIncome_C.Nullable = True
            Me.uneNetIncome_C.PromptChar = Global.Microsoft.VisualBasic.ChrW(32)
            Me.uneNetIncome_C.Size = New System.Drawing.Size(80, 23)
            Me.uneNetIncome_C.SpinButtonAlignment = Infragistics.Win.ButtonAlignment.Left
            Me.uneNetIncome_C.TabIndex = 8
            Me.uneNetIncome_C.TabNavigation = Infragistics.Win.UltraWinMaskedEdit.MaskedEditTabNavigation.NextControl
            Me.uneNetIncome_C.Value = Nothing
            appearance9.BackColor = System.Drawing.Color.Red
            appearance9.BackColorDisabled = System.Drawing.Color.Red
            appearance9.FontData.BoldAsString = "False"
            appearance9.FontData.Name = "Courier New"
            appearance9.ForeColorDisabled = System.Drawing.Color.White
            Me.uneNonTaxableIncome_NC.Appearance = appearance9
            Me.uneNonTaxableIncome_NC.BackColor = System.Drawing.Color.Red
            Me.uneNonTaxableIncome_NC.Enabled = False
            Me.uneNonTaxableIncome_NC.Font = New System.Drawing.Font("Courier New", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
            Me.uneNonTaxableIncome_NC.FormatString = "#,##0;-#,##0"
            Me.uneNonTaxableIncome_NC.Location = New System.Drawing.Point(538, 33)
            Me.uneNonTaxableIncome_NC.MaskInput = "-nnn,nnn,nnn"
            Me.uneNonTaxableIncome_NC.Name = "uneNonTaxableIncome_NC"
            Me.uneNonTaxableIncome_NC.Nullable = True
            Me.uneNonTaxableIncome_NC.PromptChar = Global.Microsoft.VisualBasic.ChrW(32)
            Me.uneNonTaxableIncome_NC.Size = New System.Drawing.Size(80, 23)
            Me.uneNonTaxableIncome_NC.SpinButtonAlignment = Infragistics.Win.ButtonAlignment.Left
            Me.uneNonTaxableIncome_NC.TabIndex = 10
            Me.uneNonTaxableIncome_NC.TabNavigation = Infragistics.Win.UltraWinMaskedEdit.MaskedEditTabNavigation.NextControl
            Me.uneNonTaxableIncome_NC.Value = Nothing
            appearance10.BackColor = System.Drawing.Color.Red
            appearance10.BackColorDisabled = System.Drawing.Color.Red
            appearance10.FontData.BoldAsString = "False"
            appearance10.FontData.Name = "Courier New"
            appearance10.ForeColorDisabled = System.Drawing.Color.White
            Me.uneNonTaxableIncome_C.Appearance = appearance10
            Me.uneNonTaxableIncome_C.BackColor = System.Drawing.Color.Red
            Me.uneNonTaxableIncome_C.Enabled = False
            Me.uneNonTaxableIncome_C.Font = New System.Drawing.Font("Courier New", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
            Me.uneNonTaxableIncome_C.FormatString = "#,##0;-#,##0"
            Me.uneNonTaxableIncome_C.Location = New System.Drawing.Point(389, 33)
            Me.uneNonTaxableIncome_C.MaskInput = "-nnn,nnn,nnn"
        End Sub

#End Region

    End Class

End Namespace
