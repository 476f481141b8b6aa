Namespace Controls
Partial Class GrossIncome
    Inherits System.Windows.Forms.UserControl

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Dim Appearance3 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(GrossIncome))
        Dim Appearance5 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim Appearance19 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim Appearance20 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim Appearance22 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim Appearance23 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim Appearance6 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim Appearance7 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim Appearance8 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim Appearance2 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim Appearance24 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim Appearance25 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Me.GroupBox2 = New System.Windows.Forms.GroupBox
        Me.uneTotalAnnual_Salary = New Infragistics.Win.UltraWinEditors.UltraNumericEditor
        Me.Fin_Inc_TotalAnnualInc_EN = New System.Windows.Forms.Button
        Me.pnlSalaryOrWages = New System.Windows.Forms.Panel
        Me.Label1 = New System.Windows.Forms.Label
        Me.Label2 = New System.Windows.Forms.Label
        Me.Label6 = New System.Windows.Forms.Label
        Me.cboYesNoNA = New System.Windows.Forms.ComboBox
        Me.GroupBox1 = New System.Windows.Forms.GroupBox
        Me.uneAdjustedAnnualIncome = New Infragistics.Win.UltraWinEditors.UltraNumericEditor
        Me.uneTotalAnnualDeductions = New Infragistics.Win.UltraWinEditors.UltraNumericEditor
        Me.uneTotalDeductions = New Infragistics.Win.UltraWinEditors.UltraNumericEditor
        Me.Fin_Inc_AnnualAdjIncome_EN = New System.Windows.Forms.Button
        Me.Fin_Inc_TotalAnnualDed_EN = New System.Windows.Forms.Button
        Me.Fin_Inc_TotalDed_EN = New System.Windows.Forms.Button
        Me.txtOtherDed3_Desc = New System.Windows.Forms.TextBox
        Me.Label12 = New System.Windows.Forms.Label
        Me.txtOtherDed2_Desc = New System.Windows.Forms.TextBox
        Me.Label11 = New System.Windows.Forms.Label
        Me.txtOtherDed1_Desc = New System.Windows.Forms.TextBox
        Me.Label5 = New System.Windows.Forms.Label
        Me.Fin_Inc_NYStateTax_EN = New System.Windows.Forms.Button
        Me.Fin_Inc_Other3Tax_EN = New System.Windows.Forms.Button
        Me.Fin_Inc_Other2Tax_EN = New System.Windows.Forms.Button
        Me.Fin_Inc_Other1Tax_EN = New System.Windows.Forms.Button
        Me.Fin_Inc_Medicare_EN = New System.Windows.Forms.Button
        Me.Fin_Inc_SSTax_EN = New System.Windows.Forms.Button
        Me.Fin_Inc_LocalTax_EN = New System.Windows.Forms.Button
        Me.Fin_Inc_FedTax_EN = New System.Windows.Forms.Button
        Me.cboPayPeriod = New System.Windows.Forms.ComboBox
        Me.Label50 = New System.Windows.Forms.Label
        Me.Label10 = New System.Windows.Forms.Label
        Me.Label9 = New System.Windows.Forms.Label
        Me.Label4 = New System.Windows.Forms.Label
        Me.Label8 = New System.Windows.Forms.Label
        Me.Label3 = New System.Windows.Forms.Label
        Me.Label7 = New System.Windows.Forms.Label
        Me.Label13 = New System.Windows.Forms.Label
        Me.mskSSN = New Infragistics.Win.UltraWinMaskedEdit.UltraMaskedEdit
        Me.GroupBox3 = New System.Windows.Forms.GroupBox
        Me.pnlDependents = New System.Windows.Forms.Panel
        Me.Label14 = New System.Windows.Forms.Label
        Me.Label15 = New System.Windows.Forms.Label
        Me.Label16 = New System.Windows.Forms.Label
        Me.Fin_Inc_Bonus_EN = New System.Windows.Forms.Button
        Me.Label17 = New System.Windows.Forms.Label
        Me.Fin_Inc_Commissions_EN = New System.Windows.Forms.Button
        Me.Label18 = New System.Windows.Forms.Label
        Me.Fin_Inc_FringeBenefits_EN = New System.Windows.Forms.Button
        Me.Label19 = New System.Windows.Forms.Label
        Me.Fin_Inc_AnnualTotalBonus_EN = New System.Windows.Forms.Button
        Me.Label20 = New System.Windows.Forms.Label
        Me.Fin_Inc_PartnershipIncome_EN = New System.Windows.Forms.Button
        Me.Label21 = New System.Windows.Forms.Label
        Me.Fin_Inc_Royalties_EN = New System.Windows.Forms.Button
        Me.Label22 = New System.Windows.Forms.Label
        Me.Fin_Inc_SaleOfAssets_EN = New System.Windows.Forms.Button
        Me.Label23 = New System.Windows.Forms.Label
        Me.Fin_Inc_TotalPartnerships_EN = New System.Windows.Forms.Button
        Me.Label24 = New System.Windows.Forms.Label
        Me.Fin_Inc_DividendsInc_EN = New System.Windows.Forms.Button
        Me.Label25 = New System.Windows.Forms.Label
        Me.Fin_Inc_InterestInc_EN = New System.Windows.Forms.Button
        Me.Label26 = New System.Windows.Forms.Label
        Me.Fin_Inc_TotalDivAndInt_EN = New System.Windows.Forms.Button
        Me.uneTotalAnnualBonus = New Infragistics.Win.UltraWinEditors.UltraNumericEditor
        Me.unePartnershipIncTotal = New Infragistics.Win.UltraWinEditors.UltraNumericEditor
        Me.uneTotalDivAndInt = New Infragistics.Win.UltraWinEditors.UltraNumericEditor
        Me.Label27 = New System.Windows.Forms.Label
        Me.Fin_Inc_REIncome_EN = New System.Windows.Forms.Button
        Me.Label28 = New System.Windows.Forms.Label
        Me.Fin_Inc_TrustIncome_EN = New System.Windows.Forms.Button
        Me.Label29 = New System.Windows.Forms.Label
        Me.Fin_Inc_PensionIncome_EN = New System.Windows.Forms.Button
        Me.Label30 = New System.Windows.Forms.Label
        Me.Fin_Inc_Awards_EN = New System.Windows.Forms.Button
        Me.Label31 = New System.Windows.Forms.Label
        Me.Fin_Inc_Legacies_EN = New System.Windows.Forms.Button
        Me.Label32 = New System.Windows.Forms.Label
        Me.Fin_Inc_Alimony_EN = New System.Windows.Forms.Button
        Me.Label33 = New System.Windows.Forms.Label
        Me.Fin_Inc_ChildSupFromPriorMarriage_EN = New System.Windows.Forms.Button
        Me.Label34 = New System.Windows.Forms.Label
        Me.Fin_Inc_DeferredComp_EN = New System.Windows.Forms.Button
        Me.Label35 = New System.Windows.Forms.Label
        Me.Fin_Inc_WageLikeIncome_EN = New System.Windows.Forms.Button
        Me.Label36 = New System.Windows.Forms.Label
        Me.Fin_Inc_TotalIncomeFromOtherSources_EN = New System.Windows.Forms.Button
        Me.uneTotalAlimony = New Infragistics.Win.UltraWinEditors.UltraNumericEditor
        Me.Label37 = New System.Windows.Forms.Label
        Me.Label39 = New System.Windows.Forms.Label
        Me.Fin_Inc_CapGain_EN = New System.Windows.Forms.Button
        Me.Label40 = New System.Windows.Forms.Label
        Me.Fin_Inc_Depreciation_EN = New System.Windows.Forms.Button
        Me.Label41 = New System.Windows.Forms.Label
        Me.Fin_Inc_StockOptions_EN = New System.Windows.Forms.Button
        Me.Label43 = New System.Windows.Forms.Label
        Me.Fin_Inc_SocialSecIncome_EN = New System.Windows.Forms.Button
        Me.Label44 = New System.Windows.Forms.Label
        Me.Fin_Inc_UnEmpComp_EN = New System.Windows.Forms.Button
        Me.Label45 = New System.Windows.Forms.Label
        Me.Label46 = New System.Windows.Forms.Label
        Me.Fin_Inc_DisabilityIncome_EN = New System.Windows.Forms.Button
        Me.Fin_Inc_WorkersComp_EN = New System.Windows.Forms.Button
        Me.Fin_Inc_DisabilityBenefits_EN = New System.Windows.Forms.Button
        Me.uneTotalDisabilityBenefits = New Infragistics.Win.UltraWinEditors.UltraNumericEditor
        Me.Label47 = New System.Windows.Forms.Label
        Me.Fin_Inc_Other_EN = New System.Windows.Forms.Button
        Me.Label48 = New System.Windows.Forms.Label
        Me.Fin_Inc_PublicAssistance_EN = New System.Windows.Forms.Button
        Me.GroupBox4 = New System.Windows.Forms.GroupBox
        Me.pnlOtherEmployedMember = New System.Windows.Forms.Panel
        Me.Label42 = New System.Windows.Forms.Label
        Me.Label38 = New System.Windows.Forms.Label
        Me.Fin_Inc_LessAnnualTotal_EN = New System.Windows.Forms.Button
        Me.uneTotalLessTaxPref = New Infragistics.Win.UltraWinEditors.UltraNumericEditor
        Me.cboDivAndInterests = New System.Windows.Forms.ComboBox
        Me.cboAwardsAndGifts = New System.Windows.Forms.ComboBox
        Me.lblNotes = New System.Windows.Forms.Label
        Me.txtNotes = New System.Windows.Forms.TextBox
        Me.Label49 = New System.Windows.Forms.Label
        Me.uneTotalAnnualIncome = New Infragistics.Win.UltraWinEditors.UltraNumericEditor
        Me.Fin_Inc_TotalAnnualIncome_EN = New System.Windows.Forms.Button
        Me.uccNYStateTax_Amt = New ElbeZa.SupportNY.CalcAmountCtl.ucCalcAmount
        Me.uccOther3Tax_Amt = New ElbeZa.SupportNY.CalcAmountCtl.ucCalcAmount
        Me.uccOther2Tax_Amt = New ElbeZa.SupportNY.CalcAmountCtl.ucCalcAmount
        Me.uccOther1Tax_Amt = New ElbeZa.SupportNY.CalcAmountCtl.ucCalcAmount
        Me.uccMedicare_Amt = New ElbeZa.SupportNY.CalcAmountCtl.ucCalcAmount
        Me.uccSSTax_Amt = New ElbeZa.SupportNY.CalcAmountCtl.ucCalcAmount
        Me.uccLocalTax_Amt = New ElbeZa.SupportNY.CalcAmountCtl.ucCalcAmount
        Me.uccFedTax_Amt = New ElbeZa.SupportNY.CalcAmountCtl.ucCalcAmount
        Me.uccFringeBenefits = New ElbeZa.SupportNY.CalcAmountCtl.ucCalcAmount
        Me.uccSaleOIfAssets_Amt = New ElbeZa.SupportNY.CalcAmountCtl.ucCalcAmount
        Me.uccRoyalties_Amt = New ElbeZa.SupportNY.CalcAmountCtl.ucCalcAmount
        Me.uccCommissions_Amt = New ElbeZa.SupportNY.CalcAmountCtl.ucCalcAmount
        Me.uccPublicAssistance_Amt = New ElbeZa.SupportNY.CalcAmountCtl.ucCalcAmount
        Me.uccOther_Amt = New ElbeZa.SupportNY.CalcAmountCtl.ucCalcAmount
        Me.uccWorkersComp_Amt = New ElbeZa.SupportNY.CalcAmountCtl.ucCalcAmount
        Me.uccDisabilityIncome_Amt = New ElbeZa.SupportNY.CalcAmountCtl.ucCalcAmount
        Me.uccUnEmpComp_Amt = New ElbeZa.SupportNY.CalcAmountCtl.ucCalcAmount
        Me.uccSocialSecurity_Amt = New ElbeZa.SupportNY.CalcAmountCtl.ucCalcAmount
        Me.uccStockOptions_Amt = New ElbeZa.SupportNY.CalcAmountCtl.ucCalcAmount
        Me.uccWageLikeIncome_Amt = New ElbeZa.SupportNY.CalcAmountCtl.ucCalcAmount
        Me.uccDepreciation_Amt = New ElbeZa.SupportNY.CalcAmountCtl.ucCalcAmount
        Me.uccDeferredComp_Amt = New ElbeZa.SupportNY.CalcAmountCtl.ucCalcAmount
        Me.uccCapitalGainDed_Amt = New ElbeZa.SupportNY.CalcAmountCtl.ucCalcAmount
        Me.uccChildSupFromPriorMarriage_Amt = New ElbeZa.SupportNY.CalcAmountCtl.ucCalcAmount
        Me.uccInterestIncome = New ElbeZa.SupportNY.CalcAmountCtl.ucCalcAmount
        Me.uccTrustIncome = New ElbeZa.SupportNY.CalcAmountCtl.ucCalcAmount
        Me.uccAlimonyFromPriorMarriage_Amt = New ElbeZa.SupportNY.CalcAmountCtl.ucCalcAmount
        Me.uccLegaciesAndGifts_Amt = New ElbeZa.SupportNY.CalcAmountCtl.ucCalcAmount
        Me.uccAwardsAndPrizes_Amt = New ElbeZa.SupportNY.CalcAmountCtl.ucCalcAmount
        Me.uccPensionIncome = New ElbeZa.SupportNY.CalcAmountCtl.ucCalcAmount
        Me.uccRealEstateIncome = New ElbeZa.SupportNY.CalcAmountCtl.ucCalcAmount
        Me.uccDividendsIncome_Amt = New ElbeZa.SupportNY.CalcAmountCtl.ucCalcAmount
        Me.uccPartnershipIncome = New ElbeZa.SupportNY.CalcAmountCtl.ucCalcAmount
        Me.uccBonus_Amt = New ElbeZa.SupportNY.CalcAmountCtl.ucCalcAmount
        Me.GroupBox2.SuspendLayout()
        CType(Me.uneTotalAnnual_Salary, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.GroupBox1.SuspendLayout()
        CType(Me.uneAdjustedAnnualIncome, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.uneTotalAnnualDeductions, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.uneTotalDeductions, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.GroupBox3.SuspendLayout()
        CType(Me.uneTotalAnnualBonus, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.unePartnershipIncTotal, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.uneTotalDivAndInt, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.uneTotalAlimony, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.uneTotalDisabilityBenefits, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.GroupBox4.SuspendLayout()
        CType(Me.uneTotalLessTaxPref, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.uneTotalAnnualIncome, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'GroupBox2
        '
        Me.GroupBox2.Controls.Add(Me.uneTotalAnnual_Salary)
        Me.GroupBox2.Controls.Add(Me.Fin_Inc_TotalAnnualInc_EN)
        Me.GroupBox2.Controls.Add(Me.pnlSalaryOrWages)
        Me.GroupBox2.Controls.Add(Me.Label1)
        Me.GroupBox2.Controls.Add(Me.Label2)
        Me.GroupBox2.Controls.Add(Me.Label6)
        Me.GroupBox2.Controls.Add(Me.cboYesNoNA)
        Me.GroupBox2.Location = New System.Drawing.Point(3, 3)
        Me.GroupBox2.Name = "GroupBox2"
        Me.GroupBox2.Size = New System.Drawing.Size(774, 264)
        Me.GroupBox2.TabIndex = 0
        Me.GroupBox2.TabStop = False
        Me.GroupBox2.Text = "(a) Salary or wages"
        '
        'uneTotalAnnual_Salary
        '
        Appearance3.BackColor = System.Drawing.Color.Red
        Appearance3.BackColorDisabled = System.Drawing.Color.Red
        Appearance3.FontData.BoldAsString = "False"
        Appearance3.FontData.Name = "Courier New"
        Appearance3.ForeColorDisabled = System.Drawing.Color.White
        Me.uneTotalAnnual_Salary.Appearance = Appearance3
        Me.uneTotalAnnual_Salary.BackColor = System.Drawing.Color.Red
        Me.uneTotalAnnual_Salary.Enabled = False
        Me.uneTotalAnnual_Salary.Font = New System.Drawing.Font("Courier New", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.uneTotalAnnual_Salary.FormatString = "#,##0;-#,##0"
        Me.uneTotalAnnual_Salary.Location = New System.Drawing.Point(589, 236)
        Me.uneTotalAnnual_Salary.MaskInput = "-nnn,nnn,nnn"
        Me.uneTotalAnnual_Salary.Name = "uneTotalAnnual_Salary"
        Me.uneTotalAnnual_Salary.Nullable = True
        Me.uneTotalAnnual_Salary.PromptChar = Global.Microsoft.VisualBasic.ChrW(32)
        Me.uneTotalAnnual_Salary.Size = New System.Drawing.Size(80, 23)
        Me.uneTotalAnnual_Salary.SpinButtonAlignment = Infragistics.Win.ButtonAlignment.Left
        Me.uneTotalAnnual_Salary.TabIndex = 6
        Me.uneTotalAnnual_Salary.TabNavigation = Infragistics.Win.UltraWinMaskedEdit.MaskedEditTabNavigation.NextControl
        Me.uneTotalAnnual_Salary.TabStop = False
        Me.uneTotalAnnual_Salary.Value = Nothing
        '
        'Fin_Inc_TotalAnnualInc_EN
        '
        Me.Fin_Inc_TotalAnnualInc_EN.Location = New System.Drawing.Point(443, 237)
        Me.Fin_Inc_TotalAnnualInc_EN.Name = "Fin_Inc_TotalAnnualInc_EN"
        Me.Fin_Inc_TotalAnnualInc_EN.Size = New System.Drawing.Size(20, 21)
        Me.Fin_Inc_TotalAnnualInc_EN.TabIndex = 5
        Me.Fin_Inc_TotalAnnualInc_EN.TabStop = False
        Me.Fin_Inc_TotalAnnualInc_EN.UseVisualStyleBackColor = True
        '
        'pnlSalaryOrWages
        '
        Me.pnlSalaryOrWages.Font = New System.Drawing.Font("Courier New", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.pnlSalaryOrWages.Location = New System.Drawing.Point(4, 78)
        Me.pnlSalaryOrWages.Name = "pnlSalaryOrWages"
        Me.pnlSalaryOrWages.Size = New System.Drawing.Size(764, 152)
        Me.pnlSalaryOrWages.TabIndex = 3
        '
        'Label1
        '
        Me.Label1.Location = New System.Drawing.Point(7, 42)
        Me.Label1.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(716, 40)
        Me.Label1.TabIndex = 2
        Me.Label1.Text = resources.GetString("Label1.Text")
        '
        'Label2
        '
        Me.Label2.AutoSize = True
        Me.Label2.Location = New System.Drawing.Point(312, 240)
        Me.Label2.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(128, 15)
        Me.Label2.TabIndex = 4
        Me.Label2.Text = "Total Annual Income :"
        '
        'Label6
        '
        Me.Label6.AutoSize = True
        Me.Label6.Location = New System.Drawing.Point(7, 23)
        Me.Label6.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label6.Name = "Label6"
        Me.Label6.Size = New System.Drawing.Size(404, 15)
        Me.Label6.TabIndex = 0
        Me.Label6.Text = "Has income changed during the year proceeding date of this affidavit:  "
        '
        'cboYesNoNA
        '
        Me.cboYesNoNA.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cboYesNoNA.Font = New System.Drawing.Font("Courier New", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cboYesNoNA.FormattingEnabled = True
        Me.cboYesNoNA.Location = New System.Drawing.Point(412, 18)
        Me.cboYesNoNA.Name = "cboYesNoNA"
        Me.cboYesNoNA.Size = New System.Drawing.Size(100, 23)
        Me.cboYesNoNA.TabIndex = 1
        '
        'GroupBox1
        '
        Me.GroupBox1.Controls.Add(Me.uneAdjustedAnnualIncome)
        Me.GroupBox1.Controls.Add(Me.uneTotalAnnualDeductions)
        Me.GroupBox1.Controls.Add(Me.uneTotalDeductions)
        Me.GroupBox1.Controls.Add(Me.Fin_Inc_AnnualAdjIncome_EN)
        Me.GroupBox1.Controls.Add(Me.Fin_Inc_TotalAnnualDed_EN)
        Me.GroupBox1.Controls.Add(Me.Fin_Inc_TotalDed_EN)
        Me.GroupBox1.Controls.Add(Me.txtOtherDed3_Desc)
        Me.GroupBox1.Controls.Add(Me.Label12)
        Me.GroupBox1.Controls.Add(Me.txtOtherDed2_Desc)
        Me.GroupBox1.Controls.Add(Me.Label11)
        Me.GroupBox1.Controls.Add(Me.txtOtherDed1_Desc)
        Me.GroupBox1.Controls.Add(Me.Label5)
        Me.GroupBox1.Controls.Add(Me.uccNYStateTax_Amt)
        Me.GroupBox1.Controls.Add(Me.uccOther3Tax_Amt)
        Me.GroupBox1.Controls.Add(Me.uccOther2Tax_Amt)
        Me.GroupBox1.Controls.Add(Me.uccOther1Tax_Amt)
        Me.GroupBox1.Controls.Add(Me.uccMedicare_Amt)
        Me.GroupBox1.Controls.Add(Me.uccSSTax_Amt)
        Me.GroupBox1.Controls.Add(Me.uccLocalTax_Amt)
        Me.GroupBox1.Controls.Add(Me.uccFedTax_Amt)
        Me.GroupBox1.Controls.Add(Me.Fin_Inc_NYStateTax_EN)
        Me.GroupBox1.Controls.Add(Me.Fin_Inc_Other3Tax_EN)
        Me.GroupBox1.Controls.Add(Me.Fin_Inc_Other2Tax_EN)
        Me.GroupBox1.Controls.Add(Me.Fin_Inc_Other1Tax_EN)
        Me.GroupBox1.Controls.Add(Me.Fin_Inc_Medicare_EN)
        Me.GroupBox1.Controls.Add(Me.Fin_Inc_SSTax_EN)
        Me.GroupBox1.Controls.Add(Me.Fin_Inc_LocalTax_EN)
        Me.GroupBox1.Controls.Add(Me.Fin_Inc_FedTax_EN)
        Me.GroupBox1.Controls.Add(Me.cboPayPeriod)
        Me.GroupBox1.Controls.Add(Me.Label50)
        Me.GroupBox1.Controls.Add(Me.Label10)
        Me.GroupBox1.Controls.Add(Me.Label9)
        Me.GroupBox1.Controls.Add(Me.Label4)
        Me.GroupBox1.Controls.Add(Me.Label8)
        Me.GroupBox1.Controls.Add(Me.Label3)
        Me.GroupBox1.Controls.Add(Me.Label7)
        Me.GroupBox1.Location = New System.Drawing.Point(3, 275)
        Me.GroupBox1.Name = "GroupBox1"
        Me.GroupBox1.Size = New System.Drawing.Size(774, 370)
        Me.GroupBox1.TabIndex = 1
        Me.GroupBox1.TabStop = False
        Me.GroupBox1.Text = "(b) Deductions (For all employers listed in (a) above)"
        '
        'uneAdjustedAnnualIncome
        '
        Appearance5.BackColor = System.Drawing.Color.Red
        Appearance5.BackColorDisabled = System.Drawing.Color.Red
        Appearance5.FontData.BoldAsString = "False"
        Appearance5.FontData.Name = "Courier New"
        Appearance5.ForeColorDisabled = System.Drawing.Color.White
        Me.uneAdjustedAnnualIncome.Appearance = Appearance5
        Me.uneAdjustedAnnualIncome.BackColor = System.Drawing.Color.Red
        Me.uneAdjustedAnnualIncome.Enabled = False
        Me.uneAdjustedAnnualIncome.Font = New System.Drawing.Font("Courier New", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.uneAdjustedAnnualIncome.FormatString = "#,##0;-#,##0"
        Me.uneAdjustedAnnualIncome.Location = New System.Drawing.Point(422, 340)
        Me.uneAdjustedAnnualIncome.MaskInput = "-nnn,nnn,nnn"
        Me.uneAdjustedAnnualIncome.Name = "uneAdjustedAnnualIncome"
        Me.uneAdjustedAnnualIncome.Nullable = True
        Me.uneAdjustedAnnualIncome.PromptChar = Global.Microsoft.VisualBasic.ChrW(32)
        Me.uneAdjustedAnnualIncome.Size = New System.Drawing.Size(80, 23)
        Me.uneAdjustedAnnualIncome.SpinButtonAlignment = Infragistics.Win.ButtonAlignment.Left
        Me.uneAdjustedAnnualIncome.TabIndex = 34
        Me.uneAdjustedAnnualIncome.TabNavigation = Infragistics.Win.UltraWinMaskedEdit.MaskedEditTabNavigation.NextControl
        Me.uneAdjustedAnnualIncome.TabStop = False
        Me.uneAdjustedAnnualIncome.Value = Nothing
        '
        'uneTotalAnnualDeductions
        '
        Appearance19.BackColor = System.Drawing.Color.Red
        Appearance19.BackColorDisabled = System.Drawing.Color.Red
        Appearance19.FontData.BoldAsString = "False"
        Appearance19.FontData.Name = "Courier New"
        Appearance19.ForeColorDisabled = System.Drawing.Color.White
        Me.uneTotalAnnualDeductions.Appearance = Appearance19
        Me.uneTotalAnnualDeductions.BackColor = System.Drawing.Color.Red
        Me.uneTotalAnnualDeductions.Enabled = False
        Me.uneTotalAnnualDeductions.Font = New System.Drawing.Font("Courier New", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.uneTotalAnnualDeductions.FormatString = "#,##0;-#,##0"
        Me.uneTotalAnnualDeductions.Location = New System.Drawing.Point(422, 311)
        Me.uneTotalAnnualDeductions.MaskInput = "-nnn,nnn,nnn"
        Me.uneTotalAnnualDeductions.Name = "uneTotalAnnualDeductions"
        Me.uneTotalAnnualDeductions.Nullable = True
        Me.uneTotalAnnualDeductions.PromptChar = Global.Microsoft.VisualBasic.ChrW(32)
        Me.uneTotalAnnualDeductions.Size = New System.Drawing.Size(80, 23)
        Me.uneTotalAnnualDeductions.SpinButtonAlignment = Infragistics.Win.ButtonAlignment.Left
        Me.uneTotalAnnualDeductions.TabIndex = 31
        Me.uneTotalAnnualDeductions.TabNavigation = Infragistics.Win.UltraWinMaskedEdit.MaskedEditTabNavigation.NextControl
        Me.uneTotalAnnualDeductions.TabStop = False
        Me.uneTotalAnnualDeductions.Value = Nothing
        '
        'uneTotalDeductions
        '
        Appearance20.BackColor = System.Drawing.Color.Red
        Appearance20.BackColorDisabled = System.Drawing.Color.Red
        Appearance20.FontData.BoldAsString = "False"
        Appearance20.FontData.Name = "Courier New"
        Appearance20.ForeColorDisabled = System.Drawing.Color.White
        Me.uneTotalDeductions.Appearance = Appearance20
        Me.uneTotalDeductions.BackColor = System.Drawing.Color.Red
        Me.uneTotalDeductions.Enabled = False
        Me.uneTotalDeductions.Font = New System.Drawing.Font("Courier New", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.uneTotalDeductions.FormatString = "#,##0;-#,##0"
        Me.uneTotalDeductions.Location = New System.Drawing.Point(422, 282)
        Me.uneTotalDeductions.MaskInput = "-nnn,nnn,nnn"
        Me.uneTotalDeductions.Name = "uneTotalDeductions"
        Me.uneTotalDeductions.Nullable = True
        Me.uneTotalDeductions.PromptChar = Global.Microsoft.VisualBasic.ChrW(32)
        Me.uneTotalDeductions.Size = New System.Drawing.Size(80, 23)
        Me.uneTotalDeductions.SpinButtonAlignment = Infragistics.Win.ButtonAlignment.Left
        Me.uneTotalDeductions.TabIndex = 28
        Me.uneTotalDeductions.TabNavigation = Infragistics.Win.UltraWinMaskedEdit.MaskedEditTabNavigation.NextControl
        Me.uneTotalDeductions.TabStop = False
        Me.uneTotalDeductions.Value = Nothing
        '
        'Fin_Inc_AnnualAdjIncome_EN
        '
        Me.Fin_Inc_AnnualAdjIncome_EN.Location = New System.Drawing.Point(528, 342)
        Me.Fin_Inc_AnnualAdjIncome_EN.Name = "Fin_Inc_AnnualAdjIncome_EN"
        Me.Fin_Inc_AnnualAdjIncome_EN.Size = New System.Drawing.Size(20, 21)
        Me.Fin_Inc_AnnualAdjIncome_EN.TabIndex = 35
        Me.Fin_Inc_AnnualAdjIncome_EN.TabStop = False
        Me.Fin_Inc_AnnualAdjIncome_EN.UseVisualStyleBackColor = True
        '
        'Fin_Inc_TotalAnnualDed_EN
        '
        Me.Fin_Inc_TotalAnnualDed_EN.Location = New System.Drawing.Point(528, 313)
        Me.Fin_Inc_TotalAnnualDed_EN.Name = "Fin_Inc_TotalAnnualDed_EN"
        Me.Fin_Inc_TotalAnnualDed_EN.Size = New System.Drawing.Size(20, 21)
        Me.Fin_Inc_TotalAnnualDed_EN.TabIndex = 32
        Me.Fin_Inc_TotalAnnualDed_EN.TabStop = False
        Me.Fin_Inc_TotalAnnualDed_EN.UseVisualStyleBackColor = True
        '
        'Fin_Inc_TotalDed_EN
        '
        Me.Fin_Inc_TotalDed_EN.Location = New System.Drawing.Point(528, 284)
        Me.Fin_Inc_TotalDed_EN.Name = "Fin_Inc_TotalDed_EN"
        Me.Fin_Inc_TotalDed_EN.Size = New System.Drawing.Size(20, 21)
        Me.Fin_Inc_TotalDed_EN.TabIndex = 29
        Me.Fin_Inc_TotalDed_EN.TabStop = False
        Me.Fin_Inc_TotalDed_EN.UseVisualStyleBackColor = True
        '
        'txtOtherDed3_Desc
        '
        Me.txtOtherDed3_Desc.Font = New System.Drawing.Font("Courier New", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtOtherDed3_Desc.Location = New System.Drawing.Point(203, 253)
        Me.txtOtherDed3_Desc.MaxLength = 20
        Me.txtOtherDed3_Desc.Name = "txtOtherDed3_Desc"
        Me.txtOtherDed3_Desc.Size = New System.Drawing.Size(191, 21)
        Me.txtOtherDed3_Desc.TabIndex = 24
        '
        'Label12
        '
        Me.Label12.AutoSize = True
        Me.Label12.Location = New System.Drawing.Point(271, 343)
        Me.Label12.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label12.Name = "Label12"
        Me.Label12.Size = New System.Drawing.Size(147, 15)
        Me.Label12.TabIndex = 33
        Me.Label12.Text = "Annual Adjusted Income:"
        '
        'txtOtherDed2_Desc
        '
        Me.txtOtherDed2_Desc.Font = New System.Drawing.Font("Courier New", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtOtherDed2_Desc.Location = New System.Drawing.Point(203, 223)
        Me.txtOtherDed2_Desc.MaxLength = 20
        Me.txtOtherDed2_Desc.Name = "txtOtherDed2_Desc"
        Me.txtOtherDed2_Desc.Size = New System.Drawing.Size(191, 21)
        Me.txtOtherDed2_Desc.TabIndex = 21
        '
        'Label11
        '
        Me.Label11.AutoSize = True
        Me.Label11.Location = New System.Drawing.Point(271, 314)
        Me.Label11.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label11.Name = "Label11"
        Me.Label11.Size = New System.Drawing.Size(147, 15)
        Me.Label11.TabIndex = 30
        Me.Label11.Text = "Total Annual Deductions:"
        '
        'txtOtherDed1_Desc
        '
        Me.txtOtherDed1_Desc.Font = New System.Drawing.Font("Courier New", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtOtherDed1_Desc.Location = New System.Drawing.Point(203, 193)
        Me.txtOtherDed1_Desc.MaxLength = 20
        Me.txtOtherDed1_Desc.Name = "txtOtherDed1_Desc"
        Me.txtOtherDed1_Desc.Size = New System.Drawing.Size(191, 21)
        Me.txtOtherDed1_Desc.TabIndex = 18
        '
        'Label5
        '
        Me.Label5.AutoSize = True
        Me.Label5.Location = New System.Drawing.Point(311, 285)
        Me.Label5.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label5.Name = "Label5"
        Me.Label5.Size = New System.Drawing.Size(108, 15)
        Me.Label5.TabIndex = 27
        Me.Label5.Text = "Total Deductions: "
        '
        'Fin_Inc_NYStateTax_EN
        '
        Me.Fin_Inc_NYStateTax_EN.Location = New System.Drawing.Point(528, 79)
        Me.Fin_Inc_NYStateTax_EN.Name = "Fin_Inc_NYStateTax_EN"
        Me.Fin_Inc_NYStateTax_EN.Size = New System.Drawing.Size(20, 21)
        Me.Fin_Inc_NYStateTax_EN.TabIndex = 7
        Me.Fin_Inc_NYStateTax_EN.TabStop = False
        Me.Fin_Inc_NYStateTax_EN.UseVisualStyleBackColor = True
        '
        'Fin_Inc_Other3Tax_EN
        '
        Me.Fin_Inc_Other3Tax_EN.Location = New System.Drawing.Point(528, 254)
        Me.Fin_Inc_Other3Tax_EN.Name = "Fin_Inc_Other3Tax_EN"
        Me.Fin_Inc_Other3Tax_EN.Size = New System.Drawing.Size(20, 21)
        Me.Fin_Inc_Other3Tax_EN.TabIndex = 26
        Me.Fin_Inc_Other3Tax_EN.TabStop = False
        Me.Fin_Inc_Other3Tax_EN.UseVisualStyleBackColor = True
        '
        'Fin_Inc_Other2Tax_EN
        '
        Me.Fin_Inc_Other2Tax_EN.Location = New System.Drawing.Point(528, 224)
        Me.Fin_Inc_Other2Tax_EN.Name = "Fin_Inc_Other2Tax_EN"
        Me.Fin_Inc_Other2Tax_EN.Size = New System.Drawing.Size(20, 21)
        Me.Fin_Inc_Other2Tax_EN.TabIndex = 23
        Me.Fin_Inc_Other2Tax_EN.TabStop = False
        Me.Fin_Inc_Other2Tax_EN.UseVisualStyleBackColor = True
        '
        'Fin_Inc_Other1Tax_EN
        '
        Me.Fin_Inc_Other1Tax_EN.Location = New System.Drawing.Point(528, 194)
        Me.Fin_Inc_Other1Tax_EN.Name = "Fin_Inc_Other1Tax_EN"
        Me.Fin_Inc_Other1Tax_EN.Size = New System.Drawing.Size(20, 21)
        Me.Fin_Inc_Other1Tax_EN.TabIndex = 20
        Me.Fin_Inc_Other1Tax_EN.TabStop = False
        Me.Fin_Inc_Other1Tax_EN.UseVisualStyleBackColor = True
        '
        'Fin_Inc_Medicare_EN
        '
        Me.Fin_Inc_Medicare_EN.Location = New System.Drawing.Point(528, 164)
        Me.Fin_Inc_Medicare_EN.Name = "Fin_Inc_Medicare_EN"
        Me.Fin_Inc_Medicare_EN.Size = New System.Drawing.Size(20, 21)
        Me.Fin_Inc_Medicare_EN.TabIndex = 16
        Me.Fin_Inc_Medicare_EN.TabStop = False
        Me.Fin_Inc_Medicare_EN.UseVisualStyleBackColor = True
        '
        'Fin_Inc_SSTax_EN
        '
        Me.Fin_Inc_SSTax_EN.Location = New System.Drawing.Point(528, 136)
        Me.Fin_Inc_SSTax_EN.Name = "Fin_Inc_SSTax_EN"
        Me.Fin_Inc_SSTax_EN.Size = New System.Drawing.Size(20, 21)
        Me.Fin_Inc_SSTax_EN.TabIndex = 13
        Me.Fin_Inc_SSTax_EN.TabStop = False
        Me.Fin_Inc_SSTax_EN.UseVisualStyleBackColor = True
        '
        'Fin_Inc_LocalTax_EN
        '
        Me.Fin_Inc_LocalTax_EN.Location = New System.Drawing.Point(528, 107)
        Me.Fin_Inc_LocalTax_EN.Name = "Fin_Inc_LocalTax_EN"
        Me.Fin_Inc_LocalTax_EN.Size = New System.Drawing.Size(20, 21)
        Me.Fin_Inc_LocalTax_EN.TabIndex = 10
        Me.Fin_Inc_LocalTax_EN.TabStop = False
        Me.Fin_Inc_LocalTax_EN.UseVisualStyleBackColor = True
        '
        'Fin_Inc_FedTax_EN
        '
        Me.Fin_Inc_FedTax_EN.Location = New System.Drawing.Point(528, 50)
        Me.Fin_Inc_FedTax_EN.Name = "Fin_Inc_FedTax_EN"
        Me.Fin_Inc_FedTax_EN.Size = New System.Drawing.Size(20, 21)
        Me.Fin_Inc_FedTax_EN.TabIndex = 4
        Me.Fin_Inc_FedTax_EN.TabStop = False
        Me.Fin_Inc_FedTax_EN.UseVisualStyleBackColor = True
        '
        'cboPayPeriod
        '
        Me.cboPayPeriod.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cboPayPeriod.Font = New System.Drawing.Font("Courier New", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cboPayPeriod.FormattingEnabled = True
        Me.cboPayPeriod.Location = New System.Drawing.Point(402, 20)
        Me.cboPayPeriod.Name = "cboPayPeriod"
        Me.cboPayPeriod.Size = New System.Drawing.Size(145, 23)
        Me.cboPayPeriod.TabIndex = 1
        '
        'Label50
        '
        Me.Label50.AutoSize = True
        Me.Label50.Location = New System.Drawing.Point(336, 167)
        Me.Label50.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label50.Name = "Label50"
        Me.Label50.Size = New System.Drawing.Size(60, 15)
        Me.Label50.TabIndex = 14
        Me.Label50.Text = "Medicare"
        '
        'Label10
        '
        Me.Label10.AutoSize = True
        Me.Label10.Location = New System.Drawing.Point(51, 195)
        Me.Label10.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label10.Name = "Label10"
        Me.Label10.Size = New System.Drawing.Size(149, 15)
        Me.Label10.TabIndex = 17
        Me.Label10.Text = "Other payroll deductions "
        '
        'Label9
        '
        Me.Label9.AutoSize = True
        Me.Label9.Location = New System.Drawing.Point(303, 137)
        Me.Label9.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label9.Name = "Label9"
        Me.Label9.Size = New System.Drawing.Size(92, 15)
        Me.Label9.TabIndex = 11
        Me.Label9.Text = "Social Security"
        '
        'Label4
        '
        Me.Label4.AutoSize = True
        Me.Label4.Location = New System.Drawing.Point(279, 79)
        Me.Label4.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(115, 15)
        Me.Label4.TabIndex = 5
        Me.Label4.Text = "New York State tax"
        '
        'Label8
        '
        Me.Label8.AutoSize = True
        Me.Label8.Location = New System.Drawing.Point(335, 108)
        Me.Label8.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label8.Name = "Label8"
        Me.Label8.Size = New System.Drawing.Size(59, 15)
        Me.Label8.TabIndex = 8
        Me.Label8.Text = "Local tax"
        '
        'Label3
        '
        Me.Label3.AutoSize = True
        Me.Label3.Location = New System.Drawing.Point(324, 51)
        Me.Label3.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(70, 15)
        Me.Label3.TabIndex = 2
        Me.Label3.Text = "Federal tax"
        '
        'Label7
        '
        Me.Label7.AutoSize = True
        Me.Label7.Location = New System.Drawing.Point(167, 23)
        Me.Label7.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label7.Name = "Label7"
        Me.Label7.Size = New System.Drawing.Size(229, 15)
        Me.Label7.TabIndex = 0
        Me.Label7.Text = "Pay Period Used For Deductions Below:"
        '
        'Label13
        '
        Me.Label13.AutoSize = True
        Me.Label13.Location = New System.Drawing.Point(0, 652)
        Me.Label13.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label13.Name = "Label13"
        Me.Label13.Size = New System.Drawing.Size(187, 15)
        Me.Label13.TabIndex = 2
        Me.Label13.Text = "(c) Your Social Security Number"
        '
        'mskSSN
        '
        Appearance22.FontData.BoldAsString = "False"
        Me.mskSSN.Appearance = Appearance22
        Me.mskSSN.DataMode = Infragistics.Win.UltraWinMaskedEdit.MaskMode.Raw
        Me.mskSSN.EditAs = Infragistics.Win.UltraWinMaskedEdit.EditAsType.NumericText
        Me.mskSSN.InputMask = "999-99-9999"
        Me.mskSSN.Location = New System.Drawing.Point(194, 651)
        Me.mskSSN.Name = "mskSSN"
        Me.mskSSN.PromptChar = Global.Microsoft.VisualBasic.ChrW(32)
        Me.mskSSN.Size = New System.Drawing.Size(79, 21)
        Me.mskSSN.TabIndex = 3
        Me.mskSSN.TabNavigation = Infragistics.Win.UltraWinMaskedEdit.MaskedEditTabNavigation.NextControl
        '
        'GroupBox3
        '
        Me.GroupBox3.Controls.Add(Me.pnlDependents)
        Me.GroupBox3.Location = New System.Drawing.Point(3, 674)
        Me.GroupBox3.Name = "GroupBox3"
        Me.GroupBox3.Size = New System.Drawing.Size(777, 180)
        Me.GroupBox3.TabIndex = 4
        Me.GroupBox3.TabStop = False
        Me.GroupBox3.Text = "(d) Dependents"
        '
        'pnlDependents
        '
        Me.pnlDependents.Font = New System.Drawing.Font("Courier New", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.pnlDependents.Location = New System.Drawing.Point(4, 21)
        Me.pnlDependents.Name = "pnlDependents"
        Me.pnlDependents.Size = New System.Drawing.Size(572, 152)
        Me.pnlDependents.TabIndex = 0
        '
        'Label14
        '
        Me.Label14.AutoSize = True
        Me.Label14.ForeColor = System.Drawing.Color.Red
        Me.Label14.Location = New System.Drawing.Point(0, 857)
        Me.Label14.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label14.Name = "Label14"
        Me.Label14.Size = New System.Drawing.Size(232, 15)
        Me.Label14.TabIndex = 5
        Me.Label14.Text = "For (e) through (s), enter Annual values. "
        '
        'Label15
        '
        Me.Label15.AutoSize = True
        Me.Label15.ForeColor = System.Drawing.Color.Red
        Me.Label15.Location = New System.Drawing.Point(0, 875)
        Me.Label15.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label15.Name = "Label15"
        Me.Label15.Size = New System.Drawing.Size(324, 15)
        Me.Label15.TabIndex = 6
        Me.Label15.Text = "(Use ""Calc"" button to convert values to annual amounts)"
        '
        'Label16
        '
        Me.Label16.AutoSize = True
        Me.Label16.Location = New System.Drawing.Point(-1, 903)
        Me.Label16.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label16.Name = "Label16"
        Me.Label16.Size = New System.Drawing.Size(111, 15)
        Me.Label16.TabIndex = 7
        Me.Label16.Text = "(e) Bonus (Annual)"
        '
        'Fin_Inc_Bonus_EN
        '
        Me.Fin_Inc_Bonus_EN.Location = New System.Drawing.Point(531, 897)
        Me.Fin_Inc_Bonus_EN.Name = "Fin_Inc_Bonus_EN"
        Me.Fin_Inc_Bonus_EN.Size = New System.Drawing.Size(20, 21)
        Me.Fin_Inc_Bonus_EN.TabIndex = 9
        Me.Fin_Inc_Bonus_EN.TabStop = False
        Me.Fin_Inc_Bonus_EN.UseVisualStyleBackColor = True
        '
        'Label17
        '
        Me.Label17.AutoSize = True
        Me.Label17.Location = New System.Drawing.Point(17, 931)
        Me.Label17.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label17.Name = "Label17"
        Me.Label17.Size = New System.Drawing.Size(135, 15)
        Me.Label17.TabIndex = 10
        Me.Label17.Text = "Commissions (Annual)"
        '
        'Fin_Inc_Commissions_EN
        '
        Me.Fin_Inc_Commissions_EN.Location = New System.Drawing.Point(531, 924)
        Me.Fin_Inc_Commissions_EN.Name = "Fin_Inc_Commissions_EN"
        Me.Fin_Inc_Commissions_EN.Size = New System.Drawing.Size(20, 21)
        Me.Fin_Inc_Commissions_EN.TabIndex = 12
        Me.Fin_Inc_Commissions_EN.TabStop = False
        Me.Fin_Inc_Commissions_EN.UseVisualStyleBackColor = True
        '
        'Label18
        '
        Me.Label18.AutoSize = True
        Me.Label18.Location = New System.Drawing.Point(17, 960)
        Me.Label18.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label18.Name = "Label18"
        Me.Label18.Size = New System.Drawing.Size(278, 15)
        Me.Label18.TabIndex = 13
        Me.Label18.Text = "Fringe Benefits (use of auto, memberships, etc.)"
        '
        'Fin_Inc_FringeBenefits_EN
        '
        Me.Fin_Inc_FringeBenefits_EN.Location = New System.Drawing.Point(531, 954)
        Me.Fin_Inc_FringeBenefits_EN.Name = "Fin_Inc_FringeBenefits_EN"
        Me.Fin_Inc_FringeBenefits_EN.Size = New System.Drawing.Size(20, 21)
        Me.Fin_Inc_FringeBenefits_EN.TabIndex = 15
        Me.Fin_Inc_FringeBenefits_EN.TabStop = False
        Me.Fin_Inc_FringeBenefits_EN.UseVisualStyleBackColor = True
        '
        'Label19
        '
        Me.Label19.AutoSize = True
        Me.Label19.Location = New System.Drawing.Point(17, 989)
        Me.Label19.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label19.Name = "Label19"
        Me.Label19.Size = New System.Drawing.Size(297, 15)
        Me.Label19.TabIndex = 16
        Me.Label19.Text = "Annual total of bonus, commissions, fringe benefits"
        '
        'Fin_Inc_AnnualTotalBonus_EN
        '
        Me.Fin_Inc_AnnualTotalBonus_EN.Location = New System.Drawing.Point(531, 986)
        Me.Fin_Inc_AnnualTotalBonus_EN.Name = "Fin_Inc_AnnualTotalBonus_EN"
        Me.Fin_Inc_AnnualTotalBonus_EN.Size = New System.Drawing.Size(20, 21)
        Me.Fin_Inc_AnnualTotalBonus_EN.TabIndex = 17
        Me.Fin_Inc_AnnualTotalBonus_EN.TabStop = False
        Me.Fin_Inc_AnnualTotalBonus_EN.UseVisualStyleBackColor = True
        '
        'Label20
        '
        Me.Label20.AutoSize = True
        Me.Label20.Location = New System.Drawing.Point(-1, 1019)
        Me.Label20.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label20.Name = "Label20"
        Me.Label20.Size = New System.Drawing.Size(184, 15)
        Me.Label20.TabIndex = 19
        Me.Label20.Text = "(f) Partnership Income (Annual)"
        '
        'Fin_Inc_PartnershipIncome_EN
        '
        Me.Fin_Inc_PartnershipIncome_EN.Location = New System.Drawing.Point(531, 1015)
        Me.Fin_Inc_PartnershipIncome_EN.Name = "Fin_Inc_PartnershipIncome_EN"
        Me.Fin_Inc_PartnershipIncome_EN.Size = New System.Drawing.Size(20, 21)
        Me.Fin_Inc_PartnershipIncome_EN.TabIndex = 21
        Me.Fin_Inc_PartnershipIncome_EN.TabStop = False
        Me.Fin_Inc_PartnershipIncome_EN.UseVisualStyleBackColor = True
        '
        'Label21
        '
        Me.Label21.AutoSize = True
        Me.Label21.Location = New System.Drawing.Point(17, 1048)
        Me.Label21.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label21.Name = "Label21"
        Me.Label21.Size = New System.Drawing.Size(109, 15)
        Me.Label21.TabIndex = 22
        Me.Label21.Text = "Royalties (Annual)"
        '
        'Fin_Inc_Royalties_EN
        '
        Me.Fin_Inc_Royalties_EN.Location = New System.Drawing.Point(531, 1044)
        Me.Fin_Inc_Royalties_EN.Name = "Fin_Inc_Royalties_EN"
        Me.Fin_Inc_Royalties_EN.Size = New System.Drawing.Size(20, 21)
        Me.Fin_Inc_Royalties_EN.TabIndex = 24
        Me.Fin_Inc_Royalties_EN.TabStop = False
        Me.Fin_Inc_Royalties_EN.UseVisualStyleBackColor = True
        '
        'Label22
        '
        Me.Label22.AutoSize = True
        Me.Label22.Location = New System.Drawing.Point(17, 1077)
        Me.Label22.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label22.Name = "Label22"
        Me.Label22.Size = New System.Drawing.Size(139, 15)
        Me.Label22.TabIndex = 25
        Me.Label22.Text = "Sale of Assets (Annual)"
        '
        'Fin_Inc_SaleOfAssets_EN
        '
        Me.Fin_Inc_SaleOfAssets_EN.Location = New System.Drawing.Point(531, 1073)
        Me.Fin_Inc_SaleOfAssets_EN.Name = "Fin_Inc_SaleOfAssets_EN"
        Me.Fin_Inc_SaleOfAssets_EN.Size = New System.Drawing.Size(20, 21)
        Me.Fin_Inc_SaleOfAssets_EN.TabIndex = 27
        Me.Fin_Inc_SaleOfAssets_EN.TabStop = False
        Me.Fin_Inc_SaleOfAssets_EN.UseVisualStyleBackColor = True
        '
        'Label23
        '
        Me.Label23.Location = New System.Drawing.Point(16, 1104)
        Me.Label23.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label23.Name = "Label23"
        Me.Label23.Size = New System.Drawing.Size(372, 35)
        Me.Label23.TabIndex = 28
        Me.Label23.Text = "Annual total of partnership, royalties, sale of assets (income and installment pa" & _
            "yments)"
        '
        'Fin_Inc_TotalPartnerships_EN
        '
        Me.Fin_Inc_TotalPartnerships_EN.Location = New System.Drawing.Point(531, 1104)
        Me.Fin_Inc_TotalPartnerships_EN.Name = "Fin_Inc_TotalPartnerships_EN"
        Me.Fin_Inc_TotalPartnerships_EN.Size = New System.Drawing.Size(20, 21)
        Me.Fin_Inc_TotalPartnerships_EN.TabIndex = 29
        Me.Fin_Inc_TotalPartnerships_EN.TabStop = False
        Me.Fin_Inc_TotalPartnerships_EN.UseVisualStyleBackColor = True
        '
        'Label24
        '
        Me.Label24.AutoSize = True
        Me.Label24.Location = New System.Drawing.Point(-1, 1143)
        Me.Label24.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label24.Name = "Label24"
        Me.Label24.Size = New System.Drawing.Size(175, 15)
        Me.Label24.TabIndex = 31
        Me.Label24.Text = "(g) Dividends Income (Annual)"
        '
        'Fin_Inc_DividendsInc_EN
        '
        Me.Fin_Inc_DividendsInc_EN.Location = New System.Drawing.Point(532, 1138)
        Me.Fin_Inc_DividendsInc_EN.Name = "Fin_Inc_DividendsInc_EN"
        Me.Fin_Inc_DividendsInc_EN.Size = New System.Drawing.Size(20, 21)
        Me.Fin_Inc_DividendsInc_EN.TabIndex = 33
        Me.Fin_Inc_DividendsInc_EN.TabStop = False
        Me.Fin_Inc_DividendsInc_EN.UseVisualStyleBackColor = True
        '
        'Label25
        '
        Me.Label25.AutoSize = True
        Me.Label25.Location = New System.Drawing.Point(17, 1173)
        Me.Label25.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label25.Name = "Label25"
        Me.Label25.Size = New System.Drawing.Size(146, 15)
        Me.Label25.TabIndex = 34
        Me.Label25.Text = "Interest Income (Annual)"
        '
        'Fin_Inc_InterestInc_EN
        '
        Me.Fin_Inc_InterestInc_EN.Location = New System.Drawing.Point(532, 1169)
        Me.Fin_Inc_InterestInc_EN.Name = "Fin_Inc_InterestInc_EN"
        Me.Fin_Inc_InterestInc_EN.Size = New System.Drawing.Size(20, 21)
        Me.Fin_Inc_InterestInc_EN.TabIndex = 36
        Me.Fin_Inc_InterestInc_EN.TabStop = False
        Me.Fin_Inc_InterestInc_EN.UseVisualStyleBackColor = True
        '
        'Label26
        '
        Me.Label26.AutoSize = True
        Me.Label26.Location = New System.Drawing.Point(17, 1202)
        Me.Label26.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label26.Name = "Label26"
        Me.Label26.Size = New System.Drawing.Size(205, 15)
        Me.Label26.TabIndex = 37
        Me.Label26.Text = "Annual total dividends and interest "
        '
        'Fin_Inc_TotalDivAndInt_EN
        '
        Me.Fin_Inc_TotalDivAndInt_EN.Location = New System.Drawing.Point(532, 1197)
        Me.Fin_Inc_TotalDivAndInt_EN.Name = "Fin_Inc_TotalDivAndInt_EN"
        Me.Fin_Inc_TotalDivAndInt_EN.Size = New System.Drawing.Size(20, 21)
        Me.Fin_Inc_TotalDivAndInt_EN.TabIndex = 39
        Me.Fin_Inc_TotalDivAndInt_EN.TabStop = False
        Me.Fin_Inc_TotalDivAndInt_EN.UseVisualStyleBackColor = True
        '
        'uneTotalAnnualBonus
        '
        Appearance23.BackColor = System.Drawing.Color.Red
        Appearance23.BackColorDisabled = System.Drawing.Color.Red
        Appearance23.FontData.BoldAsString = "False"
        Appearance23.FontData.Name = "Courier New"
        Appearance23.ForeColorDisabled = System.Drawing.Color.White
        Me.uneTotalAnnualBonus.Appearance = Appearance23
        Me.uneTotalAnnualBonus.BackColor = System.Drawing.Color.Red
        Me.uneTotalAnnualBonus.Enabled = False
        Me.uneTotalAnnualBonus.Font = New System.Drawing.Font("Courier New", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.uneTotalAnnualBonus.FormatString = "#,##0;-#,##0"
        Me.uneTotalAnnualBonus.Location = New System.Drawing.Point(561, 986)
        Me.uneTotalAnnualBonus.MaskInput = "-nnn,nnn,nnn"
        Me.uneTotalAnnualBonus.Name = "uneTotalAnnualBonus"
        Me.uneTotalAnnualBonus.Nullable = True
        Me.uneTotalAnnualBonus.PromptChar = Global.Microsoft.VisualBasic.ChrW(32)
        Me.uneTotalAnnualBonus.Size = New System.Drawing.Size(80, 23)
        Me.uneTotalAnnualBonus.SpinButtonAlignment = Infragistics.Win.ButtonAlignment.Left
        Me.uneTotalAnnualBonus.TabIndex = 18
        Me.uneTotalAnnualBonus.TabNavigation = Infragistics.Win.UltraWinMaskedEdit.MaskedEditTabNavigation.NextControl
        Me.uneTotalAnnualBonus.TabStop = False
        Me.uneTotalAnnualBonus.Value = Nothing
        '
        'unePartnershipIncTotal
        '
        Appearance6.BackColor = System.Drawing.Color.Red
        Appearance6.BackColorDisabled = System.Drawing.Color.Red
        Appearance6.FontData.BoldAsString = "False"
        Appearance6.FontData.Name = "Courier New"
        Appearance6.ForeColorDisabled = System.Drawing.Color.White
        Me.unePartnershipIncTotal.Appearance = Appearance6
        Me.unePartnershipIncTotal.BackColor = System.Drawing.Color.Red
        Me.unePartnershipIncTotal.Enabled = False
        Me.unePartnershipIncTotal.Font = New System.Drawing.Font("Courier New", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.unePartnershipIncTotal.FormatString = "#,##0;-#,##0"
        Me.unePartnershipIncTotal.Location = New System.Drawing.Point(561, 1103)
        Me.unePartnershipIncTotal.MaskInput = "-nnn,nnn,nnn"
        Me.unePartnershipIncTotal.Name = "unePartnershipIncTotal"
        Me.unePartnershipIncTotal.Nullable = True
        Me.unePartnershipIncTotal.PromptChar = Global.Microsoft.VisualBasic.ChrW(32)
        Me.unePartnershipIncTotal.Size = New System.Drawing.Size(80, 23)
        Me.unePartnershipIncTotal.SpinButtonAlignment = Infragistics.Win.ButtonAlignment.Left
        Me.unePartnershipIncTotal.TabIndex = 30
        Me.unePartnershipIncTotal.TabNavigation = Infragistics.Win.UltraWinMaskedEdit.MaskedEditTabNavigation.NextControl
        Me.unePartnershipIncTotal.TabStop = False
        Me.unePartnershipIncTotal.Value = Nothing
        '
        'uneTotalDivAndInt
        '
        Appearance7.BackColor = System.Drawing.Color.Red
        Appearance7.BackColorDisabled = System.Drawing.Color.Red
        Appearance7.FontData.BoldAsString = "False"
        Appearance7.FontData.Name = "Courier New"
        Appearance7.ForeColorDisabled = System.Drawing.Color.White
        Me.uneTotalDivAndInt.Appearance = Appearance7
        Me.uneTotalDivAndInt.BackColor = System.Drawing.Color.Red
        Me.uneTotalDivAndInt.Enabled = False
        Me.uneTotalDivAndInt.Font = New System.Drawing.Font("Courier New", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.uneTotalDivAndInt.FormatString = "#,##0;-#,##0"
        Me.uneTotalDivAndInt.Location = New System.Drawing.Point(562, 1197)
        Me.uneTotalDivAndInt.MaskInput = "-nnn,nnn,nnn"
        Me.uneTotalDivAndInt.Name = "uneTotalDivAndInt"
        Me.uneTotalDivAndInt.Nullable = True
        Me.uneTotalDivAndInt.PromptChar = Global.Microsoft.VisualBasic.ChrW(32)
        Me.uneTotalDivAndInt.Size = New System.Drawing.Size(80, 23)
        Me.uneTotalDivAndInt.SpinButtonAlignment = Infragistics.Win.ButtonAlignment.Left
        Me.uneTotalDivAndInt.TabIndex = 40
        Me.uneTotalDivAndInt.TabNavigation = Infragistics.Win.UltraWinMaskedEdit.MaskedEditTabNavigation.NextControl
        Me.uneTotalDivAndInt.TabStop = False
        Me.uneTotalDivAndInt.Value = Nothing
        '
        'Label27
        '
        Me.Label27.AutoSize = True
        Me.Label27.Location = New System.Drawing.Point(-1, 1232)
        Me.Label27.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label27.Name = "Label27"
        Me.Label27.Size = New System.Drawing.Size(207, 15)
        Me.Label27.TabIndex = 41
        Me.Label27.Text = "(h) Annual real estate (income only)"
        '
        'Fin_Inc_REIncome_EN
        '
        Me.Fin_Inc_REIncome_EN.Location = New System.Drawing.Point(533, 1228)
        Me.Fin_Inc_REIncome_EN.Name = "Fin_Inc_REIncome_EN"
        Me.Fin_Inc_REIncome_EN.Size = New System.Drawing.Size(20, 21)
        Me.Fin_Inc_REIncome_EN.TabIndex = 43
        Me.Fin_Inc_REIncome_EN.TabStop = False
        Me.Fin_Inc_REIncome_EN.UseVisualStyleBackColor = True
        '
        'Label28
        '
        Me.Label28.Location = New System.Drawing.Point(-1, 1260)
        Me.Label28.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label28.Name = "Label28"
        Me.Label28.Size = New System.Drawing.Size(389, 37)
        Me.Label28.TabIndex = 44
        Me.Label28.Text = "(i) Annual trust, profit sharing and annuities (principal distribution           a" & _
            "nd income)"
        '
        'Fin_Inc_TrustIncome_EN
        '
        Me.Fin_Inc_TrustIncome_EN.Location = New System.Drawing.Point(533, 1260)
        Me.Fin_Inc_TrustIncome_EN.Name = "Fin_Inc_TrustIncome_EN"
        Me.Fin_Inc_TrustIncome_EN.Size = New System.Drawing.Size(20, 21)
        Me.Fin_Inc_TrustIncome_EN.TabIndex = 46
        Me.Fin_Inc_TrustIncome_EN.TabStop = False
        Me.Fin_Inc_TrustIncome_EN.UseVisualStyleBackColor = True
        '
        'Label29
        '
        Me.Label29.AutoSize = True
        Me.Label29.Location = New System.Drawing.Point(-1, 1297)
        Me.Label29.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label29.Name = "Label29"
        Me.Label29.Size = New System.Drawing.Size(187, 15)
        Me.Label29.TabIndex = 47
        Me.Label29.Text = "(j) Annual pension (income only)"
        '
        'Fin_Inc_PensionIncome_EN
        '
        Me.Fin_Inc_PensionIncome_EN.Location = New System.Drawing.Point(533, 1294)
        Me.Fin_Inc_PensionIncome_EN.Name = "Fin_Inc_PensionIncome_EN"
        Me.Fin_Inc_PensionIncome_EN.Size = New System.Drawing.Size(20, 21)
        Me.Fin_Inc_PensionIncome_EN.TabIndex = 49
        Me.Fin_Inc_PensionIncome_EN.TabStop = False
        Me.Fin_Inc_PensionIncome_EN.UseVisualStyleBackColor = True
        '
        'Label30
        '
        Me.Label30.AutoSize = True
        Me.Label30.Location = New System.Drawing.Point(-1, 1328)
        Me.Label30.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label30.Name = "Label30"
        Me.Label30.Size = New System.Drawing.Size(197, 15)
        Me.Label30.TabIndex = 50
        Me.Label30.Text = "(k) Annual awards, prizes, grants "
        '
        'Fin_Inc_Awards_EN
        '
        Me.Fin_Inc_Awards_EN.Location = New System.Drawing.Point(533, 1325)
        Me.Fin_Inc_Awards_EN.Name = "Fin_Inc_Awards_EN"
        Me.Fin_Inc_Awards_EN.Size = New System.Drawing.Size(20, 21)
        Me.Fin_Inc_Awards_EN.TabIndex = 53
        Me.Fin_Inc_Awards_EN.TabStop = False
        Me.Fin_Inc_Awards_EN.UseVisualStyleBackColor = True
        '
        'Label31
        '
        Me.Label31.AutoSize = True
        Me.Label31.Location = New System.Drawing.Point(-1, 1358)
        Me.Label31.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label31.Name = "Label31"
        Me.Label31.Size = New System.Drawing.Size(222, 15)
        Me.Label31.TabIndex = 54
        Me.Label31.Text = "(l) Annual bequests, legacies and gifts"
        '
        'Fin_Inc_Legacies_EN
        '
        Me.Fin_Inc_Legacies_EN.Location = New System.Drawing.Point(533, 1355)
        Me.Fin_Inc_Legacies_EN.Name = "Fin_Inc_Legacies_EN"
        Me.Fin_Inc_Legacies_EN.Size = New System.Drawing.Size(20, 21)
        Me.Fin_Inc_Legacies_EN.TabIndex = 56
        Me.Fin_Inc_Legacies_EN.TabStop = False
        Me.Fin_Inc_Legacies_EN.UseVisualStyleBackColor = True
        '
        'Label32
        '
        Me.Label32.AutoSize = True
        Me.Label32.Location = New System.Drawing.Point(-3, 1388)
        Me.Label32.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label32.Name = "Label32"
        Me.Label32.Size = New System.Drawing.Size(239, 15)
        Me.Label32.TabIndex = 57
        Me.Label32.Text = "(m) Alimony from prior marriage (Annual)"
        '
        'Fin_Inc_Alimony_EN
        '
        Me.Fin_Inc_Alimony_EN.Location = New System.Drawing.Point(533, 1385)
        Me.Fin_Inc_Alimony_EN.Name = "Fin_Inc_Alimony_EN"
        Me.Fin_Inc_Alimony_EN.Size = New System.Drawing.Size(20, 21)
        Me.Fin_Inc_Alimony_EN.TabIndex = 59
        Me.Fin_Inc_Alimony_EN.TabStop = False
        Me.Fin_Inc_Alimony_EN.UseVisualStyleBackColor = True
        '
        'Label33
        '
        Me.Label33.AutoSize = True
        Me.Label33.Location = New System.Drawing.Point(19, 1419)
        Me.Label33.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label33.Name = "Label33"
        Me.Label33.Size = New System.Drawing.Size(247, 15)
        Me.Label33.TabIndex = 60
        Me.Label33.Text = "Child support from prior marriage (Annual)"
        '
        'Fin_Inc_ChildSupFromPriorMarriage_EN
        '
        Me.Fin_Inc_ChildSupFromPriorMarriage_EN.Location = New System.Drawing.Point(533, 1416)
        Me.Fin_Inc_ChildSupFromPriorMarriage_EN.Name = "Fin_Inc_ChildSupFromPriorMarriage_EN"
        Me.Fin_Inc_ChildSupFromPriorMarriage_EN.Size = New System.Drawing.Size(20, 21)
        Me.Fin_Inc_ChildSupFromPriorMarriage_EN.TabIndex = 62
        Me.Fin_Inc_ChildSupFromPriorMarriage_EN.TabStop = False
        Me.Fin_Inc_ChildSupFromPriorMarriage_EN.UseVisualStyleBackColor = True
        '
        'Label34
        '
        Me.Label34.AutoSize = True
        Me.Label34.Location = New System.Drawing.Point(19, 1449)
        Me.Label34.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label34.Name = "Label34"
        Me.Label34.Size = New System.Drawing.Size(191, 15)
        Me.Label34.TabIndex = 63
        Me.Label34.Text = "Deferred compensation (Annual)"
        '
        'Fin_Inc_DeferredComp_EN
        '
        Me.Fin_Inc_DeferredComp_EN.Location = New System.Drawing.Point(533, 1446)
        Me.Fin_Inc_DeferredComp_EN.Name = "Fin_Inc_DeferredComp_EN"
        Me.Fin_Inc_DeferredComp_EN.Size = New System.Drawing.Size(20, 21)
        Me.Fin_Inc_DeferredComp_EN.TabIndex = 65
        Me.Fin_Inc_DeferredComp_EN.TabStop = False
        Me.Fin_Inc_DeferredComp_EN.UseVisualStyleBackColor = True
        '
        'Label35
        '
        Me.Label35.AutoSize = True
        Me.Label35.Location = New System.Drawing.Point(19, 1479)
        Me.Label35.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label35.Name = "Label35"
        Me.Label35.Size = New System.Drawing.Size(213, 15)
        Me.Label35.TabIndex = 66
        Me.Label35.Text = "Any other wage like income (Annual)"
        '
        'Fin_Inc_WageLikeIncome_EN
        '
        Me.Fin_Inc_WageLikeIncome_EN.Location = New System.Drawing.Point(533, 1476)
        Me.Fin_Inc_WageLikeIncome_EN.Name = "Fin_Inc_WageLikeIncome_EN"
        Me.Fin_Inc_WageLikeIncome_EN.Size = New System.Drawing.Size(20, 21)
        Me.Fin_Inc_WageLikeIncome_EN.TabIndex = 68
        Me.Fin_Inc_WageLikeIncome_EN.TabStop = False
        Me.Fin_Inc_WageLikeIncome_EN.UseVisualStyleBackColor = True
        '
        'Label36
        '
        Me.Label36.Location = New System.Drawing.Point(19, 1507)
        Me.Label36.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label36.Name = "Label36"
        Me.Label36.Size = New System.Drawing.Size(372, 35)
        Me.Label36.TabIndex = 69
        Me.Label36.Text = "Annual total income from all other sources (including alimony, maintenance or chi" & _
            "ld support from prior marriage)"
        '
        'Fin_Inc_TotalIncomeFromOtherSources_EN
        '
        Me.Fin_Inc_TotalIncomeFromOtherSources_EN.Location = New System.Drawing.Point(533, 1506)
        Me.Fin_Inc_TotalIncomeFromOtherSources_EN.Name = "Fin_Inc_TotalIncomeFromOtherSources_EN"
        Me.Fin_Inc_TotalIncomeFromOtherSources_EN.Size = New System.Drawing.Size(20, 21)
        Me.Fin_Inc_TotalIncomeFromOtherSources_EN.TabIndex = 70
        Me.Fin_Inc_TotalIncomeFromOtherSources_EN.TabStop = False
        Me.Fin_Inc_TotalIncomeFromOtherSources_EN.UseVisualStyleBackColor = True
        '
        'uneTotalAlimony
        '
        Appearance8.BackColor = System.Drawing.Color.Red
        Appearance8.BackColorDisabled = System.Drawing.Color.Red
        Appearance8.FontData.BoldAsString = "False"
        Appearance8.FontData.Name = "Courier New"
        Appearance8.ForeColorDisabled = System.Drawing.Color.White
        Me.uneTotalAlimony.Appearance = Appearance8
        Me.uneTotalAlimony.BackColor = System.Drawing.Color.Red
        Me.uneTotalAlimony.Enabled = False
        Me.uneTotalAlimony.Font = New System.Drawing.Font("Courier New", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.uneTotalAlimony.FormatString = "#,##0;-#,##0"
        Me.uneTotalAlimony.Location = New System.Drawing.Point(562, 1506)
        Me.uneTotalAlimony.MaskInput = "-nnn,nnn,nnn"
        Me.uneTotalAlimony.Name = "uneTotalAlimony"
        Me.uneTotalAlimony.Nullable = True
        Me.uneTotalAlimony.PromptChar = Global.Microsoft.VisualBasic.ChrW(32)
        Me.uneTotalAlimony.Size = New System.Drawing.Size(80, 23)
        Me.uneTotalAlimony.SpinButtonAlignment = Infragistics.Win.ButtonAlignment.Left
        Me.uneTotalAlimony.TabIndex = 71
        Me.uneTotalAlimony.TabNavigation = Infragistics.Win.UltraWinMaskedEdit.MaskedEditTabNavigation.NextControl
        Me.uneTotalAlimony.TabStop = False
        Me.uneTotalAlimony.Value = Nothing
        '
        'Label37
        '
        Me.Label37.AutoSize = True
        Me.Label37.Location = New System.Drawing.Point(-3, 1549)
        Me.Label37.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label37.Name = "Label37"
        Me.Label37.Size = New System.Drawing.Size(189, 15)
        Me.Label37.TabIndex = 72
        Me.Label37.Text = "(n) Annual tax preference items:"
        '
        'Label39
        '
        Me.Label39.AutoSize = True
        Me.Label39.Location = New System.Drawing.Point(14, 1898)
        Me.Label39.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label39.Name = "Label39"
        Me.Label39.Size = New System.Drawing.Size(156, 15)
        Me.Label39.TabIndex = 92
        Me.Label39.Text = "Disability income  (Annual)"
        '
        'Fin_Inc_CapGain_EN
        '
        Me.Fin_Inc_CapGain_EN.Location = New System.Drawing.Point(534, 1567)
        Me.Fin_Inc_CapGain_EN.Name = "Fin_Inc_CapGain_EN"
        Me.Fin_Inc_CapGain_EN.Size = New System.Drawing.Size(20, 21)
        Me.Fin_Inc_CapGain_EN.TabIndex = 75
        Me.Fin_Inc_CapGain_EN.TabStop = False
        Me.Fin_Inc_CapGain_EN.UseVisualStyleBackColor = True
        '
        'Label40
        '
        Me.Label40.AutoSize = True
        Me.Label40.Location = New System.Drawing.Point(17, 1600)
        Me.Label40.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label40.Name = "Label40"
        Me.Label40.Size = New System.Drawing.Size(242, 15)
        Me.Label40.TabIndex = 76
        Me.Label40.Text = "2. Depreciation, amortization or depletion "
        '
        'Fin_Inc_Depreciation_EN
        '
        Me.Fin_Inc_Depreciation_EN.Location = New System.Drawing.Point(533, 1597)
        Me.Fin_Inc_Depreciation_EN.Name = "Fin_Inc_Depreciation_EN"
        Me.Fin_Inc_Depreciation_EN.Size = New System.Drawing.Size(20, 21)
        Me.Fin_Inc_Depreciation_EN.TabIndex = 78
        Me.Fin_Inc_Depreciation_EN.TabStop = False
        Me.Fin_Inc_Depreciation_EN.UseVisualStyleBackColor = True
        '
        'Label41
        '
        Me.Label41.Location = New System.Drawing.Point(17, 1629)
        Me.Label41.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label41.Name = "Label41"
        Me.Label41.Size = New System.Drawing.Size(240, 35)
        Me.Label41.TabIndex = 79
        Me.Label41.Text = "3. Stock options - excess of fair market        value over Amount paid"
        '
        'Fin_Inc_StockOptions_EN
        '
        Me.Fin_Inc_StockOptions_EN.Location = New System.Drawing.Point(533, 1628)
        Me.Fin_Inc_StockOptions_EN.Name = "Fin_Inc_StockOptions_EN"
        Me.Fin_Inc_StockOptions_EN.Size = New System.Drawing.Size(20, 21)
        Me.Fin_Inc_StockOptions_EN.TabIndex = 81
        Me.Fin_Inc_StockOptions_EN.TabStop = False
        Me.Fin_Inc_StockOptions_EN.UseVisualStyleBackColor = True
        '
        'Label43
        '
        Me.Label43.Location = New System.Drawing.Point(-3, 1837)
        Me.Label43.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label43.Name = "Label43"
        Me.Label43.Size = New System.Drawing.Size(384, 18)
        Me.Label43.TabIndex = 86
        Me.Label43.Text = "(p) Annual social security income"
        '
        'Fin_Inc_SocialSecIncome_EN
        '
        Me.Fin_Inc_SocialSecIncome_EN.Location = New System.Drawing.Point(534, 1837)
        Me.Fin_Inc_SocialSecIncome_EN.Name = "Fin_Inc_SocialSecIncome_EN"
        Me.Fin_Inc_SocialSecIncome_EN.Size = New System.Drawing.Size(20, 21)
        Me.Fin_Inc_SocialSecIncome_EN.TabIndex = 88
        Me.Fin_Inc_SocialSecIncome_EN.TabStop = False
        Me.Fin_Inc_SocialSecIncome_EN.UseVisualStyleBackColor = True
        '
        'Label44
        '
        Me.Label44.Location = New System.Drawing.Point(-3, 1867)
        Me.Label44.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label44.Name = "Label44"
        Me.Label44.Size = New System.Drawing.Size(384, 18)
        Me.Label44.TabIndex = 89
        Me.Label44.Text = "(q) Unemployment compensation  (Annual)"
        '
        'Fin_Inc_UnEmpComp_EN
        '
        Me.Fin_Inc_UnEmpComp_EN.Location = New System.Drawing.Point(534, 1867)
        Me.Fin_Inc_UnEmpComp_EN.Name = "Fin_Inc_UnEmpComp_EN"
        Me.Fin_Inc_UnEmpComp_EN.Size = New System.Drawing.Size(20, 21)
        Me.Fin_Inc_UnEmpComp_EN.TabIndex = 91
        Me.Fin_Inc_UnEmpComp_EN.TabStop = False
        Me.Fin_Inc_UnEmpComp_EN.UseVisualStyleBackColor = True
        '
        'Label45
        '
        Me.Label45.AutoSize = True
        Me.Label45.Location = New System.Drawing.Point(14, 1928)
        Me.Label45.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label45.Name = "Label45"
        Me.Label45.Size = New System.Drawing.Size(197, 15)
        Me.Label45.TabIndex = 95
        Me.Label45.Text = "Worker’s compensation  (Annual)"
        '
        'Label46
        '
        Me.Label46.AutoSize = True
        Me.Label46.Location = New System.Drawing.Point(14, 1958)
        Me.Label46.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label46.Name = "Label46"
        Me.Label46.Size = New System.Drawing.Size(148, 15)
        Me.Label46.TabIndex = 98
        Me.Label46.Text = "Annual disability benefits"
        '
        'Fin_Inc_DisabilityIncome_EN
        '
        Me.Fin_Inc_DisabilityIncome_EN.Location = New System.Drawing.Point(534, 1896)
        Me.Fin_Inc_DisabilityIncome_EN.Name = "Fin_Inc_DisabilityIncome_EN"
        Me.Fin_Inc_DisabilityIncome_EN.Size = New System.Drawing.Size(20, 21)
        Me.Fin_Inc_DisabilityIncome_EN.TabIndex = 94
        Me.Fin_Inc_DisabilityIncome_EN.TabStop = False
        Me.Fin_Inc_DisabilityIncome_EN.UseVisualStyleBackColor = True
        '
        'Fin_Inc_WorkersComp_EN
        '
        Me.Fin_Inc_WorkersComp_EN.Location = New System.Drawing.Point(534, 1925)
        Me.Fin_Inc_WorkersComp_EN.Name = "Fin_Inc_WorkersComp_EN"
        Me.Fin_Inc_WorkersComp_EN.Size = New System.Drawing.Size(20, 21)
        Me.Fin_Inc_WorkersComp_EN.TabIndex = 97
        Me.Fin_Inc_WorkersComp_EN.TabStop = False
        Me.Fin_Inc_WorkersComp_EN.UseVisualStyleBackColor = True
        '
        'Fin_Inc_DisabilityBenefits_EN
        '
        Me.Fin_Inc_DisabilityBenefits_EN.Location = New System.Drawing.Point(534, 1955)
        Me.Fin_Inc_DisabilityBenefits_EN.Name = "Fin_Inc_DisabilityBenefits_EN"
        Me.Fin_Inc_DisabilityBenefits_EN.Size = New System.Drawing.Size(20, 21)
        Me.Fin_Inc_DisabilityBenefits_EN.TabIndex = 99
        Me.Fin_Inc_DisabilityBenefits_EN.TabStop = False
        Me.Fin_Inc_DisabilityBenefits_EN.UseVisualStyleBackColor = True
        '
        'uneTotalDisabilityBenefits
        '
        Appearance2.BackColor = System.Drawing.Color.Red
        Appearance2.BackColorDisabled = System.Drawing.Color.Red
        Appearance2.FontData.BoldAsString = "False"
        Appearance2.FontData.Name = "Courier New"
        Appearance2.ForeColorDisabled = System.Drawing.Color.White
        Me.uneTotalDisabilityBenefits.Appearance = Appearance2
        Me.uneTotalDisabilityBenefits.BackColor = System.Drawing.Color.Red
        Me.uneTotalDisabilityBenefits.Enabled = False
        Me.uneTotalDisabilityBenefits.Font = New System.Drawing.Font("Courier New", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.uneTotalDisabilityBenefits.FormatString = "#,##0;-#,##0"
        Me.uneTotalDisabilityBenefits.Location = New System.Drawing.Point(562, 1955)
        Me.uneTotalDisabilityBenefits.MaskInput = "-nnn,nnn,nnn"
        Me.uneTotalDisabilityBenefits.Name = "uneTotalDisabilityBenefits"
        Me.uneTotalDisabilityBenefits.Nullable = True
        Me.uneTotalDisabilityBenefits.PromptChar = Global.Microsoft.VisualBasic.ChrW(32)
        Me.uneTotalDisabilityBenefits.Size = New System.Drawing.Size(80, 23)
        Me.uneTotalDisabilityBenefits.SpinButtonAlignment = Infragistics.Win.ButtonAlignment.Left
        Me.uneTotalDisabilityBenefits.TabIndex = 100
        Me.uneTotalDisabilityBenefits.TabNavigation = Infragistics.Win.UltraWinMaskedEdit.MaskedEditTabNavigation.NextControl
        Me.uneTotalDisabilityBenefits.TabStop = False
        Me.uneTotalDisabilityBenefits.Value = Nothing
        '
        'Label47
        '
        Me.Label47.AutoSize = True
        Me.Label47.Location = New System.Drawing.Point(-3, 2021)
        Me.Label47.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label47.Name = "Label47"
        Me.Label47.Size = New System.Drawing.Size(57, 15)
        Me.Label47.TabIndex = 104
        Me.Label47.Text = "(s) Other"
        '
        'Fin_Inc_Other_EN
        '
        Me.Fin_Inc_Other_EN.Location = New System.Drawing.Point(534, 2018)
        Me.Fin_Inc_Other_EN.Name = "Fin_Inc_Other_EN"
        Me.Fin_Inc_Other_EN.Size = New System.Drawing.Size(20, 21)
        Me.Fin_Inc_Other_EN.TabIndex = 106
        Me.Fin_Inc_Other_EN.TabStop = False
        Me.Fin_Inc_Other_EN.UseVisualStyleBackColor = True
        '
        'Label48
        '
        Me.Label48.AutoSize = True
        Me.Label48.Location = New System.Drawing.Point(-3, 1990)
        Me.Label48.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label48.Name = "Label48"
        Me.Label48.Size = New System.Drawing.Size(165, 15)
        Me.Label48.TabIndex = 101
        Me.Label48.Text = "(r) Annual public assistance"
        '
        'Fin_Inc_PublicAssistance_EN
        '
        Me.Fin_Inc_PublicAssistance_EN.Location = New System.Drawing.Point(534, 1987)
        Me.Fin_Inc_PublicAssistance_EN.Name = "Fin_Inc_PublicAssistance_EN"
        Me.Fin_Inc_PublicAssistance_EN.Size = New System.Drawing.Size(20, 21)
        Me.Fin_Inc_PublicAssistance_EN.TabIndex = 103
        Me.Fin_Inc_PublicAssistance_EN.TabStop = False
        Me.Fin_Inc_PublicAssistance_EN.UseVisualStyleBackColor = True
        '
        'GroupBox4
        '
        Me.GroupBox4.Controls.Add(Me.pnlOtherEmployedMember)
        Me.GroupBox4.Location = New System.Drawing.Point(1, 1691)
        Me.GroupBox4.Name = "GroupBox4"
        Me.GroupBox4.Size = New System.Drawing.Size(779, 137)
        Me.GroupBox4.TabIndex = 85
        Me.GroupBox4.TabStop = False
        Me.GroupBox4.Text = "(o) Name of Child or Other Member of Household Who is Employed"
        '
        'pnlOtherEmployedMember
        '
        Me.pnlOtherEmployedMember.Font = New System.Drawing.Font("Courier New", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.pnlOtherEmployedMember.Location = New System.Drawing.Point(4, 21)
        Me.pnlOtherEmployedMember.Name = "pnlOtherEmployedMember"
        Me.pnlOtherEmployedMember.Size = New System.Drawing.Size(572, 110)
        Me.pnlOtherEmployedMember.TabIndex = 0
        '
        'Label42
        '
        Me.Label42.AutoSize = True
        Me.Label42.Location = New System.Drawing.Point(15, 1571)
        Me.Label42.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label42.Name = "Label42"
        Me.Label42.Size = New System.Drawing.Size(208, 15)
        Me.Label42.TabIndex = 73
        Me.Label42.Text = "1. Long term capital gain deduction "
        '
        'Label38
        '
        Me.Label38.AutoSize = True
        Me.Label38.Location = New System.Drawing.Point(18, 1667)
        Me.Label38.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label38.Name = "Label38"
        Me.Label38.Size = New System.Drawing.Size(256, 15)
        Me.Label38.TabIndex = 82
        Me.Label38.Text = "Less Annual total of tax preference items (-)"
        '
        'Fin_Inc_LessAnnualTotal_EN
        '
        Me.Fin_Inc_LessAnnualTotal_EN.Location = New System.Drawing.Point(532, 1663)
        Me.Fin_Inc_LessAnnualTotal_EN.Name = "Fin_Inc_LessAnnualTotal_EN"
        Me.Fin_Inc_LessAnnualTotal_EN.Size = New System.Drawing.Size(20, 21)
        Me.Fin_Inc_LessAnnualTotal_EN.TabIndex = 83
        Me.Fin_Inc_LessAnnualTotal_EN.TabStop = False
        Me.Fin_Inc_LessAnnualTotal_EN.UseVisualStyleBackColor = True
        '
        'uneTotalLessTaxPref
        '
        Appearance24.BackColor = System.Drawing.Color.Red
        Appearance24.BackColorDisabled = System.Drawing.Color.Red
        Appearance24.FontData.BoldAsString = "False"
        Appearance24.FontData.Name = "Courier New"
        Appearance24.ForeColorDisabled = System.Drawing.Color.White
        Me.uneTotalLessTaxPref.Appearance = Appearance24
        Me.uneTotalLessTaxPref.BackColor = System.Drawing.Color.Red
        Me.uneTotalLessTaxPref.Enabled = False
        Me.uneTotalLessTaxPref.Font = New System.Drawing.Font("Courier New", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.uneTotalLessTaxPref.FormatString = "#,##0;-#,##0"
        Me.uneTotalLessTaxPref.Location = New System.Drawing.Point(561, 1663)
        Me.uneTotalLessTaxPref.MaskInput = "-nnn,nnn,nnn"
        Me.uneTotalLessTaxPref.Name = "uneTotalLessTaxPref"
        Me.uneTotalLessTaxPref.Nullable = True
        Me.uneTotalLessTaxPref.PromptChar = Global.Microsoft.VisualBasic.ChrW(32)
        Me.uneTotalLessTaxPref.Size = New System.Drawing.Size(80, 23)
        Me.uneTotalLessTaxPref.SpinButtonAlignment = Infragistics.Win.ButtonAlignment.Left
        Me.uneTotalLessTaxPref.TabIndex = 84
        Me.uneTotalLessTaxPref.TabNavigation = Infragistics.Win.UltraWinMaskedEdit.MaskedEditTabNavigation.NextControl
        Me.uneTotalLessTaxPref.TabStop = False
        Me.uneTotalLessTaxPref.Value = Nothing
        '
        'cboDivAndInterests
        '
        Me.cboDivAndInterests.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cboDivAndInterests.Font = New System.Drawing.Font("Courier New", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cboDivAndInterests.FormattingEnabled = True
        Me.cboDivAndInterests.Location = New System.Drawing.Point(221, 1197)
        Me.cboDivAndInterests.Name = "cboDivAndInterests"
        Me.cboDivAndInterests.Size = New System.Drawing.Size(103, 23)
        Me.cboDivAndInterests.TabIndex = 38
        '
        'cboAwardsAndGifts
        '
        Me.cboAwardsAndGifts.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cboAwardsAndGifts.Font = New System.Drawing.Font("Courier New", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cboAwardsAndGifts.FormattingEnabled = True
        Me.cboAwardsAndGifts.Location = New System.Drawing.Point(221, 1324)
        Me.cboAwardsAndGifts.Name = "cboAwardsAndGifts"
        Me.cboAwardsAndGifts.Size = New System.Drawing.Size(103, 23)
        Me.cboAwardsAndGifts.TabIndex = 51
        '
        'lblNotes
        '
        Me.lblNotes.AutoSize = True
        Me.lblNotes.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblNotes.Location = New System.Drawing.Point(-3, 2082)
        Me.lblNotes.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.lblNotes.Name = "lblNotes"
        Me.lblNotes.Size = New System.Drawing.Size(360, 15)
        Me.lblNotes.TabIndex = 109
        Me.lblNotes.Text = "Notes (for internal use only - will not be printed with Finances) :"
        Me.lblNotes.TextAlign = System.Drawing.ContentAlignment.TopCenter
        '
        'txtNotes
        '
        Me.txtNotes.Font = New System.Drawing.Font("Courier New", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtNotes.Location = New System.Drawing.Point(1, 2101)
        Me.txtNotes.Multiline = True
        Me.txtNotes.Name = "txtNotes"
        Me.txtNotes.ScrollBars = System.Windows.Forms.ScrollBars.Vertical
        Me.txtNotes.Size = New System.Drawing.Size(761, 78)
        Me.txtNotes.TabIndex = 110
        '
        'Label49
        '
        Me.Label49.AutoSize = True
        Me.Label49.Location = New System.Drawing.Point(303, 2053)
        Me.Label49.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label49.Name = "Label49"
        Me.Label49.Size = New System.Drawing.Size(125, 15)
        Me.Label49.TabIndex = 107
        Me.Label49.Text = "Total Annual Income "
        '
        'uneTotalAnnualIncome
        '
        Appearance25.BackColor = System.Drawing.Color.Red
        Appearance25.BackColorDisabled = System.Drawing.Color.Red
        Appearance25.FontData.BoldAsString = "False"
        Appearance25.FontData.Name = "Courier New"
        Appearance25.ForeColorDisabled = System.Drawing.Color.White
        Me.uneTotalAnnualIncome.Appearance = Appearance25
        Me.uneTotalAnnualIncome.BackColor = System.Drawing.Color.Red
        Me.uneTotalAnnualIncome.Enabled = False
        Me.uneTotalAnnualIncome.Font = New System.Drawing.Font("Courier New", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.uneTotalAnnualIncome.FormatString = "#,##0;-#,##0"
        Me.uneTotalAnnualIncome.Location = New System.Drawing.Point(431, 2049)
        Me.uneTotalAnnualIncome.MaskInput = "-nnn,nnn,nnn"
        Me.uneTotalAnnualIncome.Name = "uneTotalAnnualIncome"
        Me.uneTotalAnnualIncome.Nullable = True
        Me.uneTotalAnnualIncome.PromptChar = Global.Microsoft.VisualBasic.ChrW(32)
        Me.uneTotalAnnualIncome.Size = New System.Drawing.Size(80, 23)
        Me.uneTotalAnnualIncome.SpinButtonAlignment = Infragistics.Win.ButtonAlignment.Left
        Me.uneTotalAnnualIncome.TabIndex = 107
        Me.uneTotalAnnualIncome.TabNavigation = Infragistics.Win.UltraWinMaskedEdit.MaskedEditTabNavigation.NextControl
        Me.uneTotalAnnualIncome.TabStop = False
        Me.uneTotalAnnualIncome.Value = Nothing
        '
        'Fin_Inc_TotalAnnualIncome_EN
        '
        Me.Fin_Inc_TotalAnnualIncome_EN.Location = New System.Drawing.Point(534, 2049)
        Me.Fin_Inc_TotalAnnualIncome_EN.Name = "Fin_Inc_TotalAnnualIncome_EN"
        Me.Fin_Inc_TotalAnnualIncome_EN.Size = New System.Drawing.Size(20, 21)
        Me.Fin_Inc_TotalAnnualIncome_EN.TabIndex = 108
        Me.Fin_Inc_TotalAnnualIncome_EN.TabStop = False
        Me.Fin_Inc_TotalAnnualIncome_EN.UseVisualStyleBackColor = True
        '
        'uccNYStateTax_Amt
        '
        Me.uccNYStateTax_Amt.BackColor = System.Drawing.Color.Transparent
        Me.uccNYStateTax_Amt.Location = New System.Drawing.Point(396, 75)
        Me.uccNYStateTax_Amt.Name = "uccNYStateTax_Amt"
        Me.uccNYStateTax_Amt.ShowCalc = True
        Me.uccNYStateTax_Amt.ShowHelp = True
        Me.uccNYStateTax_Amt.Size = New System.Drawing.Size(128, 27)
        Me.uccNYStateTax_Amt.TabIndex = 6
        '
        'uccOther3Tax_Amt
        '
        Me.uccOther3Tax_Amt.BackColor = System.Drawing.Color.Transparent
        Me.uccOther3Tax_Amt.Location = New System.Drawing.Point(396, 251)
        Me.uccOther3Tax_Amt.Name = "uccOther3Tax_Amt"
        Me.uccOther3Tax_Amt.ShowCalc = True
        Me.uccOther3Tax_Amt.ShowHelp = True
        Me.uccOther3Tax_Amt.Size = New System.Drawing.Size(128, 27)
        Me.uccOther3Tax_Amt.TabIndex = 25
        '
        'uccOther2Tax_Amt
        '
        Me.uccOther2Tax_Amt.BackColor = System.Drawing.Color.Transparent
        Me.uccOther2Tax_Amt.Location = New System.Drawing.Point(396, 221)
        Me.uccOther2Tax_Amt.Name = "uccOther2Tax_Amt"
        Me.uccOther2Tax_Amt.ShowCalc = True
        Me.uccOther2Tax_Amt.ShowHelp = True
        Me.uccOther2Tax_Amt.Size = New System.Drawing.Size(128, 27)
        Me.uccOther2Tax_Amt.TabIndex = 22
        '
        'uccOther1Tax_Amt
        '
        Me.uccOther1Tax_Amt.BackColor = System.Drawing.Color.Transparent
        Me.uccOther1Tax_Amt.Location = New System.Drawing.Point(396, 191)
        Me.uccOther1Tax_Amt.Name = "uccOther1Tax_Amt"
        Me.uccOther1Tax_Amt.ShowCalc = True
        Me.uccOther1Tax_Amt.ShowHelp = True
        Me.uccOther1Tax_Amt.Size = New System.Drawing.Size(128, 27)
        Me.uccOther1Tax_Amt.TabIndex = 19
        '
        'uccMedicare_Amt
        '
        Me.uccMedicare_Amt.BackColor = System.Drawing.Color.Transparent
        Me.uccMedicare_Amt.Location = New System.Drawing.Point(396, 161)
        Me.uccMedicare_Amt.Name = "uccMedicare_Amt"
        Me.uccMedicare_Amt.ShowCalc = True
        Me.uccMedicare_Amt.ShowHelp = True
        Me.uccMedicare_Amt.Size = New System.Drawing.Size(128, 27)
        Me.uccMedicare_Amt.TabIndex = 15
        '
        'uccSSTax_Amt
        '
        Me.uccSSTax_Amt.BackColor = System.Drawing.Color.Transparent
        Me.uccSSTax_Amt.Location = New System.Drawing.Point(396, 133)
        Me.uccSSTax_Amt.Name = "uccSSTax_Amt"
        Me.uccSSTax_Amt.ShowCalc = True
        Me.uccSSTax_Amt.ShowHelp = True
        Me.uccSSTax_Amt.Size = New System.Drawing.Size(128, 27)
        Me.uccSSTax_Amt.TabIndex = 12
        '
        'uccLocalTax_Amt
        '
        Me.uccLocalTax_Amt.BackColor = System.Drawing.Color.Transparent
        Me.uccLocalTax_Amt.Location = New System.Drawing.Point(396, 104)
        Me.uccLocalTax_Amt.Name = "uccLocalTax_Amt"
        Me.uccLocalTax_Amt.ShowCalc = True
        Me.uccLocalTax_Amt.ShowHelp = True
        Me.uccLocalTax_Amt.Size = New System.Drawing.Size(128, 27)
        Me.uccLocalTax_Amt.TabIndex = 9
        '
        'uccFedTax_Amt
        '
        Me.uccFedTax_Amt.BackColor = System.Drawing.Color.Transparent
        Me.uccFedTax_Amt.Location = New System.Drawing.Point(396, 47)
        Me.uccFedTax_Amt.Name = "uccFedTax_Amt"
        Me.uccFedTax_Amt.ShowCalc = True
        Me.uccFedTax_Amt.ShowHelp = True
        Me.uccFedTax_Amt.Size = New System.Drawing.Size(128, 27)
        Me.uccFedTax_Amt.TabIndex = 3
        '
        'uccFringeBenefits
        '
        Me.uccFringeBenefits.BackColor = System.Drawing.Color.Transparent
        Me.uccFringeBenefits.Location = New System.Drawing.Point(399, 952)
        Me.uccFringeBenefits.Name = "uccFringeBenefits"
        Me.uccFringeBenefits.ShowCalc = True
        Me.uccFringeBenefits.ShowHelp = True
        Me.uccFringeBenefits.Size = New System.Drawing.Size(128, 27)
        Me.uccFringeBenefits.TabIndex = 14
        '
        'uccSaleOIfAssets_Amt
        '
        Me.uccSaleOIfAssets_Amt.BackColor = System.Drawing.Color.Transparent
        Me.uccSaleOIfAssets_Amt.Location = New System.Drawing.Point(399, 1071)
        Me.uccSaleOIfAssets_Amt.Name = "uccSaleOIfAssets_Amt"
        Me.uccSaleOIfAssets_Amt.ShowCalc = True
        Me.uccSaleOIfAssets_Amt.ShowHelp = True
        Me.uccSaleOIfAssets_Amt.Size = New System.Drawing.Size(128, 27)
        Me.uccSaleOIfAssets_Amt.TabIndex = 26
        '
        'uccRoyalties_Amt
        '
        Me.uccRoyalties_Amt.BackColor = System.Drawing.Color.Transparent
        Me.uccRoyalties_Amt.Location = New System.Drawing.Point(399, 1042)
        Me.uccRoyalties_Amt.Name = "uccRoyalties_Amt"
        Me.uccRoyalties_Amt.ShowCalc = True
        Me.uccRoyalties_Amt.ShowHelp = True
        Me.uccRoyalties_Amt.Size = New System.Drawing.Size(128, 27)
        Me.uccRoyalties_Amt.TabIndex = 23
        '
        'uccCommissions_Amt
        '
        Me.uccCommissions_Amt.BackColor = System.Drawing.Color.Transparent
        Me.uccCommissions_Amt.Location = New System.Drawing.Point(399, 922)
        Me.uccCommissions_Amt.Name = "uccCommissions_Amt"
        Me.uccCommissions_Amt.ShowCalc = True
        Me.uccCommissions_Amt.ShowHelp = True
        Me.uccCommissions_Amt.Size = New System.Drawing.Size(128, 27)
        Me.uccCommissions_Amt.TabIndex = 11
        '
        'uccPublicAssistance_Amt
        '
        Me.uccPublicAssistance_Amt.BackColor = System.Drawing.Color.Transparent
        Me.uccPublicAssistance_Amt.Location = New System.Drawing.Point(404, 1984)
        Me.uccPublicAssistance_Amt.Name = "uccPublicAssistance_Amt"
        Me.uccPublicAssistance_Amt.ShowCalc = True
        Me.uccPublicAssistance_Amt.ShowHelp = True
        Me.uccPublicAssistance_Amt.Size = New System.Drawing.Size(128, 27)
        Me.uccPublicAssistance_Amt.TabIndex = 102
        '
        'uccOther_Amt
        '
        Me.uccOther_Amt.BackColor = System.Drawing.Color.Transparent
        Me.uccOther_Amt.Location = New System.Drawing.Point(405, 2015)
        Me.uccOther_Amt.Name = "uccOther_Amt"
        Me.uccOther_Amt.ShowCalc = True
        Me.uccOther_Amt.ShowHelp = True
        Me.uccOther_Amt.Size = New System.Drawing.Size(128, 27)
        Me.uccOther_Amt.TabIndex = 105
        '
        'uccWorkersComp_Amt
        '
        Me.uccWorkersComp_Amt.BackColor = System.Drawing.Color.Transparent
        Me.uccWorkersComp_Amt.Location = New System.Drawing.Point(405, 1924)
        Me.uccWorkersComp_Amt.Name = "uccWorkersComp_Amt"
        Me.uccWorkersComp_Amt.ShowCalc = True
        Me.uccWorkersComp_Amt.ShowHelp = True
        Me.uccWorkersComp_Amt.Size = New System.Drawing.Size(128, 27)
        Me.uccWorkersComp_Amt.TabIndex = 96
        '
        'uccDisabilityIncome_Amt
        '
        Me.uccDisabilityIncome_Amt.BackColor = System.Drawing.Color.Transparent
        Me.uccDisabilityIncome_Amt.Location = New System.Drawing.Point(405, 1894)
        Me.uccDisabilityIncome_Amt.Name = "uccDisabilityIncome_Amt"
        Me.uccDisabilityIncome_Amt.ShowCalc = True
        Me.uccDisabilityIncome_Amt.ShowHelp = True
        Me.uccDisabilityIncome_Amt.Size = New System.Drawing.Size(128, 27)
        Me.uccDisabilityIncome_Amt.TabIndex = 93
        '
        'uccUnEmpComp_Amt
        '
        Me.uccUnEmpComp_Amt.BackColor = System.Drawing.Color.Transparent
        Me.uccUnEmpComp_Amt.Location = New System.Drawing.Point(405, 1864)
        Me.uccUnEmpComp_Amt.Name = "uccUnEmpComp_Amt"
        Me.uccUnEmpComp_Amt.ShowCalc = True
        Me.uccUnEmpComp_Amt.ShowHelp = True
        Me.uccUnEmpComp_Amt.Size = New System.Drawing.Size(128, 27)
        Me.uccUnEmpComp_Amt.TabIndex = 90
        '
        'uccSocialSecurity_Amt
        '
        Me.uccSocialSecurity_Amt.BackColor = System.Drawing.Color.Transparent
        Me.uccSocialSecurity_Amt.Location = New System.Drawing.Point(405, 1834)
        Me.uccSocialSecurity_Amt.Name = "uccSocialSecurity_Amt"
        Me.uccSocialSecurity_Amt.ShowCalc = True
        Me.uccSocialSecurity_Amt.ShowHelp = True
        Me.uccSocialSecurity_Amt.Size = New System.Drawing.Size(128, 27)
        Me.uccSocialSecurity_Amt.TabIndex = 87
        '
        'uccStockOptions_Amt
        '
        Me.uccStockOptions_Amt.BackColor = System.Drawing.Color.Transparent
        Me.uccStockOptions_Amt.Location = New System.Drawing.Point(402, 1626)
        Me.uccStockOptions_Amt.Name = "uccStockOptions_Amt"
        Me.uccStockOptions_Amt.ShowCalc = True
        Me.uccStockOptions_Amt.ShowHelp = True
        Me.uccStockOptions_Amt.Size = New System.Drawing.Size(128, 27)
        Me.uccStockOptions_Amt.TabIndex = 80
        '
        'uccWageLikeIncome_Amt
        '
        Me.uccWageLikeIncome_Amt.BackColor = System.Drawing.Color.Transparent
        Me.uccWageLikeIncome_Amt.Location = New System.Drawing.Point(401, 1473)
        Me.uccWageLikeIncome_Amt.Name = "uccWageLikeIncome_Amt"
        Me.uccWageLikeIncome_Amt.ShowCalc = True
        Me.uccWageLikeIncome_Amt.ShowHelp = True
        Me.uccWageLikeIncome_Amt.Size = New System.Drawing.Size(128, 27)
        Me.uccWageLikeIncome_Amt.TabIndex = 67
        '
        'uccDepreciation_Amt
        '
        Me.uccDepreciation_Amt.BackColor = System.Drawing.Color.Transparent
        Me.uccDepreciation_Amt.Location = New System.Drawing.Point(402, 1595)
        Me.uccDepreciation_Amt.Name = "uccDepreciation_Amt"
        Me.uccDepreciation_Amt.ShowCalc = True
        Me.uccDepreciation_Amt.ShowHelp = True
        Me.uccDepreciation_Amt.Size = New System.Drawing.Size(128, 27)
        Me.uccDepreciation_Amt.TabIndex = 77
        '
        'uccDeferredComp_Amt
        '
        Me.uccDeferredComp_Amt.BackColor = System.Drawing.Color.Transparent
        Me.uccDeferredComp_Amt.Location = New System.Drawing.Point(401, 1443)
        Me.uccDeferredComp_Amt.Name = "uccDeferredComp_Amt"
        Me.uccDeferredComp_Amt.ShowCalc = True
        Me.uccDeferredComp_Amt.ShowHelp = True
        Me.uccDeferredComp_Amt.Size = New System.Drawing.Size(128, 27)
        Me.uccDeferredComp_Amt.TabIndex = 64
        '
        'uccCapitalGainDed_Amt
        '
        Me.uccCapitalGainDed_Amt.BackColor = System.Drawing.Color.Transparent
        Me.uccCapitalGainDed_Amt.Location = New System.Drawing.Point(402, 1565)
        Me.uccCapitalGainDed_Amt.Name = "uccCapitalGainDed_Amt"
        Me.uccCapitalGainDed_Amt.ShowCalc = True
        Me.uccCapitalGainDed_Amt.ShowHelp = True
        Me.uccCapitalGainDed_Amt.Size = New System.Drawing.Size(128, 27)
        Me.uccCapitalGainDed_Amt.TabIndex = 74
        '
        'uccChildSupFromPriorMarriage_Amt
        '
        Me.uccChildSupFromPriorMarriage_Amt.BackColor = System.Drawing.Color.Transparent
        Me.uccChildSupFromPriorMarriage_Amt.Location = New System.Drawing.Point(401, 1413)
        Me.uccChildSupFromPriorMarriage_Amt.Name = "uccChildSupFromPriorMarriage_Amt"
        Me.uccChildSupFromPriorMarriage_Amt.ShowCalc = True
        Me.uccChildSupFromPriorMarriage_Amt.ShowHelp = True
        Me.uccChildSupFromPriorMarriage_Amt.Size = New System.Drawing.Size(128, 27)
        Me.uccChildSupFromPriorMarriage_Amt.TabIndex = 61
        '
        'uccInterestIncome
        '
        Me.uccInterestIncome.BackColor = System.Drawing.Color.Transparent
        Me.uccInterestIncome.Location = New System.Drawing.Point(400, 1167)
        Me.uccInterestIncome.Name = "uccInterestIncome"
        Me.uccInterestIncome.ShowCalc = True
        Me.uccInterestIncome.ShowHelp = True
        Me.uccInterestIncome.Size = New System.Drawing.Size(128, 27)
        Me.uccInterestIncome.TabIndex = 35
        '
        'uccTrustIncome
        '
        Me.uccTrustIncome.BackColor = System.Drawing.Color.Transparent
        Me.uccTrustIncome.Location = New System.Drawing.Point(401, 1257)
        Me.uccTrustIncome.Name = "uccTrustIncome"
        Me.uccTrustIncome.ShowCalc = True
        Me.uccTrustIncome.ShowHelp = True
        Me.uccTrustIncome.Size = New System.Drawing.Size(128, 27)
        Me.uccTrustIncome.TabIndex = 45
        '
        'uccAlimonyFromPriorMarriage_Amt
        '
        Me.uccAlimonyFromPriorMarriage_Amt.BackColor = System.Drawing.Color.Transparent
        Me.uccAlimonyFromPriorMarriage_Amt.Location = New System.Drawing.Point(401, 1382)
        Me.uccAlimonyFromPriorMarriage_Amt.Name = "uccAlimonyFromPriorMarriage_Amt"
        Me.uccAlimonyFromPriorMarriage_Amt.ShowCalc = True
        Me.uccAlimonyFromPriorMarriage_Amt.ShowHelp = True
        Me.uccAlimonyFromPriorMarriage_Amt.Size = New System.Drawing.Size(128, 27)
        Me.uccAlimonyFromPriorMarriage_Amt.TabIndex = 58
        '
        'uccLegaciesAndGifts_Amt
        '
        Me.uccLegaciesAndGifts_Amt.BackColor = System.Drawing.Color.Transparent
        Me.uccLegaciesAndGifts_Amt.Location = New System.Drawing.Point(401, 1352)
        Me.uccLegaciesAndGifts_Amt.Name = "uccLegaciesAndGifts_Amt"
        Me.uccLegaciesAndGifts_Amt.ShowCalc = True
        Me.uccLegaciesAndGifts_Amt.ShowHelp = True
        Me.uccLegaciesAndGifts_Amt.Size = New System.Drawing.Size(128, 27)
        Me.uccLegaciesAndGifts_Amt.TabIndex = 55
        '
        'uccAwardsAndPrizes_Amt
        '
        Me.uccAwardsAndPrizes_Amt.BackColor = System.Drawing.Color.Transparent
        Me.uccAwardsAndPrizes_Amt.Location = New System.Drawing.Point(401, 1322)
        Me.uccAwardsAndPrizes_Amt.Name = "uccAwardsAndPrizes_Amt"
        Me.uccAwardsAndPrizes_Amt.ShowCalc = True
        Me.uccAwardsAndPrizes_Amt.ShowHelp = True
        Me.uccAwardsAndPrizes_Amt.Size = New System.Drawing.Size(128, 27)
        Me.uccAwardsAndPrizes_Amt.TabIndex = 52
        '
        'uccPensionIncome
        '
        Me.uccPensionIncome.BackColor = System.Drawing.Color.Transparent
        Me.uccPensionIncome.Location = New System.Drawing.Point(401, 1291)
        Me.uccPensionIncome.Name = "uccPensionIncome"
        Me.uccPensionIncome.ShowCalc = True
        Me.uccPensionIncome.ShowHelp = True
        Me.uccPensionIncome.Size = New System.Drawing.Size(128, 27)
        Me.uccPensionIncome.TabIndex = 48
        '
        'uccRealEstateIncome
        '
        Me.uccRealEstateIncome.BackColor = System.Drawing.Color.Transparent
        Me.uccRealEstateIncome.Location = New System.Drawing.Point(401, 1226)
        Me.uccRealEstateIncome.Name = "uccRealEstateIncome"
        Me.uccRealEstateIncome.ShowCalc = True
        Me.uccRealEstateIncome.ShowHelp = True
        Me.uccRealEstateIncome.Size = New System.Drawing.Size(128, 27)
        Me.uccRealEstateIncome.TabIndex = 42
        '
        'uccDividendsIncome_Amt
        '
        Me.uccDividendsIncome_Amt.BackColor = System.Drawing.Color.Transparent
        Me.uccDividendsIncome_Amt.Location = New System.Drawing.Point(400, 1137)
        Me.uccDividendsIncome_Amt.Name = "uccDividendsIncome_Amt"
        Me.uccDividendsIncome_Amt.ShowCalc = True
        Me.uccDividendsIncome_Amt.ShowHelp = True
        Me.uccDividendsIncome_Amt.Size = New System.Drawing.Size(128, 27)
        Me.uccDividendsIncome_Amt.TabIndex = 32
        '
        'uccPartnershipIncome
        '
        Me.uccPartnershipIncome.BackColor = System.Drawing.Color.Transparent
        Me.uccPartnershipIncome.Location = New System.Drawing.Point(399, 1013)
        Me.uccPartnershipIncome.Name = "uccPartnershipIncome"
        Me.uccPartnershipIncome.ShowCalc = True
        Me.uccPartnershipIncome.ShowHelp = True
        Me.uccPartnershipIncome.Size = New System.Drawing.Size(128, 27)
        Me.uccPartnershipIncome.TabIndex = 20
        '
        'uccBonus_Amt
        '
        Me.uccBonus_Amt.BackColor = System.Drawing.Color.Transparent
        Me.uccBonus_Amt.Location = New System.Drawing.Point(399, 894)
        Me.uccBonus_Amt.Name = "uccBonus_Amt"
        Me.uccBonus_Amt.ShowCalc = True
        Me.uccBonus_Amt.ShowHelp = True
        Me.uccBonus_Amt.Size = New System.Drawing.Size(128, 27)
        Me.uccBonus_Amt.TabIndex = 8
        '
        'GrossIncome
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(96.0!, 96.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Dpi
        Me.AutoScroll = True
        Me.BackColor = System.Drawing.Color.Transparent
        Me.Controls.Add(Me.lblNotes)
        Me.Controls.Add(Me.txtNotes)
        Me.Controls.Add(Me.cboAwardsAndGifts)
        Me.Controls.Add(Me.cboDivAndInterests)
        Me.Controls.Add(Me.GroupBox4)
        Me.Controls.Add(Me.uneTotalDivAndInt)
        Me.Controls.Add(Me.uneTotalAnnualIncome)
        Me.Controls.Add(Me.uneTotalDisabilityBenefits)
        Me.Controls.Add(Me.uneTotalLessTaxPref)
        Me.Controls.Add(Me.uneTotalAlimony)
        Me.Controls.Add(Me.unePartnershipIncTotal)
        Me.Controls.Add(Me.uneTotalAnnualBonus)
        Me.Controls.Add(Me.GroupBox3)
        Me.Controls.Add(Me.mskSSN)
        Me.Controls.Add(Me.GroupBox1)
        Me.Controls.Add(Me.Fin_Inc_AnnualTotalBonus_EN)
        Me.Controls.Add(Me.Fin_Inc_TotalIncomeFromOtherSources_EN)
        Me.Controls.Add(Me.Fin_Inc_FringeBenefits_EN)
        Me.Controls.Add(Me.Fin_Inc_TotalPartnerships_EN)
        Me.Controls.Add(Me.Fin_Inc_SaleOfAssets_EN)
        Me.Controls.Add(Me.Fin_Inc_Royalties_EN)
        Me.Controls.Add(Me.Fin_Inc_Commissions_EN)
        Me.Controls.Add(Me.Fin_Inc_TotalDivAndInt_EN)
        Me.Controls.Add(Me.Fin_Inc_LessAnnualTotal_EN)
        Me.Controls.Add(Me.Fin_Inc_WageLikeIncome_EN)
        Me.Controls.Add(Me.Fin_Inc_DeferredComp_EN)
        Me.Controls.Add(Me.Fin_Inc_DisabilityBenefits_EN)
        Me.Controls.Add(Me.Fin_Inc_PublicAssistance_EN)
        Me.Controls.Add(Me.Fin_Inc_TotalAnnualIncome_EN)
        Me.Controls.Add(Me.Fin_Inc_Other_EN)
        Me.Controls.Add(Me.Fin_Inc_WorkersComp_EN)
        Me.Controls.Add(Me.Fin_Inc_DisabilityIncome_EN)
        Me.Controls.Add(Me.Fin_Inc_UnEmpComp_EN)
        Me.Controls.Add(Me.Fin_Inc_SocialSecIncome_EN)
        Me.Controls.Add(Me.Fin_Inc_StockOptions_EN)
        Me.Controls.Add(Me.Fin_Inc_Depreciation_EN)
        Me.Controls.Add(Me.Fin_Inc_CapGain_EN)
        Me.Controls.Add(Me.Fin_Inc_ChildSupFromPriorMarriage_EN)
        Me.Controls.Add(Me.Fin_Inc_InterestInc_EN)
        Me.Controls.Add(Me.Fin_Inc_TrustIncome_EN)
        Me.Controls.Add(Me.Fin_Inc_Alimony_EN)
        Me.Controls.Add(Me.Fin_Inc_Legacies_EN)
        Me.Controls.Add(Me.Fin_Inc_Awards_EN)
        Me.Controls.Add(Me.Fin_Inc_PensionIncome_EN)
        Me.Controls.Add(Me.Fin_Inc_REIncome_EN)
        Me.Controls.Add(Me.Fin_Inc_DividendsInc_EN)
        Me.Controls.Add(Me.Fin_Inc_PartnershipIncome_EN)
        Me.Controls.Add(Me.Fin_Inc_Bonus_EN)
        Me.Controls.Add(Me.GroupBox2)
        Me.Controls.Add(Me.Label15)
        Me.Controls.Add(Me.Label14)
        Me.Controls.Add(Me.Label19)
        Me.Controls.Add(Me.Label37)
        Me.Controls.Add(Me.Label36)
        Me.Controls.Add(Me.Label18)
        Me.Controls.Add(Me.Label23)
        Me.Controls.Add(Me.Label22)
        Me.Controls.Add(Me.Label21)
        Me.Controls.Add(Me.Label17)
        Me.Controls.Add(Me.Label26)
        Me.Controls.Add(Me.Label44)
        Me.Controls.Add(Me.Label43)
        Me.Controls.Add(Me.Label38)
        Me.Controls.Add(Me.Label41)
        Me.Controls.Add(Me.Label35)
        Me.Controls.Add(Me.Label42)
        Me.Controls.Add(Me.Label40)
        Me.Controls.Add(Me.Label34)
        Me.Controls.Add(Me.Label48)
        Me.Controls.Add(Me.Label49)
        Me.Controls.Add(Me.Label47)
        Me.Controls.Add(Me.Label46)
        Me.Controls.Add(Me.Label45)
        Me.Controls.Add(Me.Label39)
        Me.Controls.Add(Me.Label33)
        Me.Controls.Add(Me.Label25)
        Me.Controls.Add(Me.Label28)
        Me.Controls.Add(Me.Label32)
        Me.Controls.Add(Me.Label31)
        Me.Controls.Add(Me.Label30)
        Me.Controls.Add(Me.Label29)
        Me.Controls.Add(Me.Label27)
        Me.Controls.Add(Me.Label24)
        Me.Controls.Add(Me.Label20)
        Me.Controls.Add(Me.Label16)
        Me.Controls.Add(Me.Label13)
        Me.Controls.Add(Me.uccFringeBenefits)
        Me.Controls.Add(Me.uccSaleOIfAssets_Amt)
        Me.Controls.Add(Me.uccRoyalties_Amt)
        Me.Controls.Add(Me.uccCommissions_Amt)
        Me.Controls.Add(Me.uccPublicAssistance_Amt)
        Me.Controls.Add(Me.uccOther_Amt)
        Me.Controls.Add(Me.uccWorkersComp_Amt)
        Me.Controls.Add(Me.uccDisabilityIncome_Amt)
        Me.Controls.Add(Me.uccUnEmpComp_Amt)
        Me.Controls.Add(Me.uccSocialSecurity_Amt)
        Me.Controls.Add(Me.uccStockOptions_Amt)
        Me.Controls.Add(Me.uccWageLikeIncome_Amt)
        Me.Controls.Add(Me.uccDepreciation_Amt)
        Me.Controls.Add(Me.uccDeferredComp_Amt)
        Me.Controls.Add(Me.uccCapitalGainDed_Amt)
        Me.Controls.Add(Me.uccChildSupFromPriorMarriage_Amt)
        Me.Controls.Add(Me.uccInterestIncome)
        Me.Controls.Add(Me.uccTrustIncome)
        Me.Controls.Add(Me.uccAlimonyFromPriorMarriage_Amt)
        Me.Controls.Add(Me.uccLegaciesAndGifts_Amt)
        Me.Controls.Add(Me.uccAwardsAndPrizes_Amt)
        Me.Controls.Add(Me.uccPensionIncome)
        Me.Controls.Add(Me.uccRealEstateIncome)
        Me.Controls.Add(Me.uccDividendsIncome_Amt)
        Me.Controls.Add(Me.uccPartnershipIncome)
        Me.Controls.Add(Me.uccBonus_Amt)
        Me.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Name = "GrossIncome"
        Me.Size = New System.Drawing.Size(780, 2180)
        Me.GroupBox2.ResumeLayout(False)
        Me.GroupBox2.PerformLayout()
        CType(Me.uneTotalAnnual_Salary, System.ComponentModel.ISupportInitialize).EndInit()
        Me.GroupBox1.ResumeLayout(False)
        Me.GroupBox1.PerformLayout()
        CType(Me.uneAdjustedAnnualIncome, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.uneTotalAnnualDeductions, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.uneTotalDeductions, System.ComponentModel.ISupportInitialize).EndInit()
        Me.GroupBox3.ResumeLayout(False)
        CType(Me.uneTotalAnnualBonus, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.unePartnershipIncTotal, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.uneTotalDivAndInt, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.uneTotalAlimony, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.uneTotalDisabilityBenefits, System.ComponentModel.ISupportInitialize).EndInit()
        Me.GroupBox4.ResumeLayout(False)
        CType(Me.uneTotalLessTaxPref, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.uneTotalAnnualIncome, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
End Class
End Namespace
