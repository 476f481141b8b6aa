Namespace Controls
Partial Class PartC1ToC4
    Inherits System.Windows.Forms.UserControl

    '''<summary>
    '''Required method for Designer support - do not modify
    '''the contents of this method with the code editor.
    '''</summary>
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Dim Appearance1 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim Appearance2 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim Appearance3 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim Appearance4 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim Appearance5 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim Appearance6 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim Appearance7 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim Appearance8 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim Appearance9 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim Appearance10 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim Appearance11 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim Appearance12 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(PartC1ToC4))
        Dim Appearance13 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Me.uneC1_NetIncome_J = New Infragistics.Win.UltraWinEditors.UltraNumericEditor
        Me.lblComments = New System.Windows.Forms.Label
        Me.grpYearToDateEarnedIncome = New System.Windows.Forms.GroupBox
        Me.PartC3_OtherDed_J_EN = New System.Windows.Forms.Button
        Me.PartC3_OtherDed_I_EN = New System.Windows.Forms.Button
        Me.PartC3_OtherDed_H_EN = New System.Windows.Forms.Button
        Me.PartC3_OtherDed_G_EN = New System.Windows.Forms.Button
        Me.PartC3_OtherDed_F_EN = New System.Windows.Forms.Button
        Me.PartC3_OtherDed_E_EN = New System.Windows.Forms.Button
        Me.PartC3_OtherDed_D_EN = New System.Windows.Forms.Button
        Me.PartC3_OtherDed_C_EN = New System.Windows.Forms.Button
        Me.PartC3_OtherDed_B_EN = New System.Windows.Forms.Button
        Me.PartC3_OtherDed_A_EN = New System.Windows.Forms.Button
        Me.PartC3_TaxDed_I_EN = New System.Windows.Forms.Button
        Me.PartC3_TaxDed_H_EN = New System.Windows.Forms.Button
        Me.PartC3_TaxDed_G_EN = New System.Windows.Forms.Button
        Me.PartC3_TaxDed_F_EN = New System.Windows.Forms.Button
        Me.PartC3_TaxDed_E_EN = New System.Windows.Forms.Button
        Me.PartC3_TaxDed_D_EN = New System.Windows.Forms.Button
        Me.PartC3_TaxDed_C_EN = New System.Windows.Forms.Button
        Me.PartC3_TaxDed_B_EN = New System.Windows.Forms.Button
        Me.PartC3_TaxDed_A_EN = New System.Windows.Forms.Button
        Me.PartC3_NumOfDep_EN = New System.Windows.Forms.Button
        Me.PartC3_GrossEarnedIncome_EN = New System.Windows.Forms.Button
        Me.uceC3_NetAvIncPerWeek = New Infragistics.Win.UltraWinEditors.UltraCurrencyEditor
        Me.uceC3_NetAvIncPerMo = New Infragistics.Win.UltraWinEditors.UltraCurrencyEditor
        Me.uceC3_NetYTDEarnedIncome = New Infragistics.Win.UltraWinEditors.UltraCurrencyEditor
        Me.uceC3OtherDed_Total = New Infragistics.Win.UltraWinEditors.UltraCurrencyEditor
        Me.uceC3GrossIncNetTaxes = New Infragistics.Win.UltraWinEditors.UltraCurrencyEditor
        Me.uceC3TaxDed_Total = New Infragistics.Win.UltraWinEditors.UltraCurrencyEditor
        Me.btnC3_ImportIncomeFromWS = New System.Windows.Forms.Button
        Me.uceC3_NumWeeks = New Infragistics.Win.UltraWinEditors.UltraCurrencyEditor
        Me.cboC3_NumDep = New System.Windows.Forms.ComboBox
        Me.txtC3OtherDed_F_TXT = New System.Windows.Forms.TextBox
        Me.txtC3OtherDed_J_TXT = New System.Windows.Forms.TextBox
        Me.txtC3TaxDed_I_TXT = New System.Windows.Forms.TextBox
        Me.txtC3TaxDed_H_TXT = New System.Windows.Forms.TextBox
        Me.chkC3OtherDed_J_Flag = New System.Windows.Forms.CheckBox
        Me.chkC3OtherDed_I_Flag = New System.Windows.Forms.CheckBox
        Me.chkC3OtherDed_H_Flag = New System.Windows.Forms.CheckBox
        Me.chkC3OtherDed_G_Flag = New System.Windows.Forms.CheckBox
        Me.chkC3OtherDed_F_Flag = New System.Windows.Forms.CheckBox
        Me.chkC3OtherDed_E_Flag = New System.Windows.Forms.CheckBox
        Me.chkC3OtherDed_D_Flag = New System.Windows.Forms.CheckBox
        Me.chkC3OtherDed_C_Flag = New System.Windows.Forms.CheckBox
        Me.chkC3OtherDed_B_Flag = New System.Windows.Forms.CheckBox
        Me.chkC3OtherDed_A_Flag = New System.Windows.Forms.CheckBox
        Me.txtC3_Net_YTD_Comments = New System.Windows.Forms.TextBox
        Me.txtC3OtherDed_J_Desc = New System.Windows.Forms.TextBox
        Me.txtC3OtherDed_I_Desc = New System.Windows.Forms.TextBox
        Me.txtC3OtherDed_H_Desc = New System.Windows.Forms.TextBox
        Me.txtC3OtherDed_G_Desc = New System.Windows.Forms.TextBox
        Me.txtC3OtherDed_F_Desc = New System.Windows.Forms.TextBox
        Me.txtC3OtherDed_E_Desc = New System.Windows.Forms.TextBox
        Me.txtC3OtherDed_D_Desc = New System.Windows.Forms.TextBox
        Me.txtC3OtherDed_C_Desc = New System.Windows.Forms.TextBox
        Me.txtC3OtherDed_B_Desc = New System.Windows.Forms.TextBox
        Me.txtC3OtherDed_A_Desc = New System.Windows.Forms.TextBox
        Me.txtC3TaxDed_I_Desc = New System.Windows.Forms.TextBox
        Me.txtC3TaxDed_H_Desc = New System.Windows.Forms.TextBox
        Me.txtC3TaxDed_G_Desc = New System.Windows.Forms.TextBox
        Me.txtC3TaxDed_F_Desc = New System.Windows.Forms.TextBox
        Me.txtC3TaxDed_E_Desc = New System.Windows.Forms.TextBox
        Me.txtC3TaxDed_D_Desc = New System.Windows.Forms.TextBox
        Me.txtC3TaxDed_C_Desc = New System.Windows.Forms.TextBox
        Me.txtC3TaxDed_B_Desc = New System.Windows.Forms.TextBox
        Me.txtC3TaxDed_A_Desc = New System.Windows.Forms.TextBox
        Me.Label40 = New System.Windows.Forms.Label
        Me.Label28 = New System.Windows.Forms.Label
        Me.Label3 = New System.Windows.Forms.Label
        Me.Label39 = New System.Windows.Forms.Label
        Me.Label27 = New System.Windows.Forms.Label
        Me.Label49 = New System.Windows.Forms.Label
        Me.Label38 = New System.Windows.Forms.Label
        Me.Label26 = New System.Windows.Forms.Label
        Me.dtpC3_To = New System.Windows.Forms.DateTimePicker
        Me.Label37 = New System.Windows.Forms.Label
        Me.Label44 = New System.Windows.Forms.Label
        Me.Label25 = New System.Windows.Forms.Label
        Me.Label43 = New System.Windows.Forms.Label
        Me.dtpC3_From = New System.Windows.Forms.DateTimePicker
        Me.Label42 = New System.Windows.Forms.Label
        Me.Label31 = New System.Windows.Forms.Label
        Me.Label41 = New System.Windows.Forms.Label
        Me.Label30 = New System.Windows.Forms.Label
        Me.Label29 = New System.Windows.Forms.Label
        Me.Label36 = New System.Windows.Forms.Label
        Me.Label24 = New System.Windows.Forms.Label
        Me.Label17 = New System.Windows.Forms.Label
        Me.Label35 = New System.Windows.Forms.Label
        Me.Label23 = New System.Windows.Forms.Label
        Me.Label16 = New System.Windows.Forms.Label
        Me.ucaC3OtherDed_J_Amt = New CISAmountCtl.ucAmount
        Me.ucaC3OtherDed_I_Amt = New CISAmountCtl.ucAmount
        Me.ucaC3TaxDed_I_Amt = New CISAmountCtl.ucAmount
        Me.ucaC3OtherDed_H_Amt = New CISAmountCtl.ucAmount
        Me.ucaC3TaxDed_H_Amt = New CISAmountCtl.ucAmount
        Me.Label34 = New System.Windows.Forms.Label
        Me.Label22 = New System.Windows.Forms.Label
        Me.ucaC3OtherDed_G_Amt = New CISAmountCtl.ucAmount
        Me.ucaC3TaxDed_G_Amt = New CISAmountCtl.ucAmount
        Me.ucaC3OtherDed_F_Amt = New CISAmountCtl.ucAmount
        Me.Label18 = New System.Windows.Forms.Label
        Me.Label33 = New System.Windows.Forms.Label
        Me.ucaC3TaxDed_F_Amt = New CISAmountCtl.ucAmount
        Me.ucaC3OtherDed_E_Amt = New CISAmountCtl.ucAmount
        Me.Label21 = New System.Windows.Forms.Label
        Me.ucaC3TaxDed_E_Amt = New CISAmountCtl.ucAmount
        Me.ucaC3OtherDed_D_Amt = New CISAmountCtl.ucAmount
        Me.Label15 = New System.Windows.Forms.Label
        Me.Label32 = New System.Windows.Forms.Label
        Me.ucaC3TaxDed_D_Amt = New CISAmountCtl.ucAmount
        Me.ucaC3OtherDed_C_Amt = New CISAmountCtl.ucAmount
        Me.Label20 = New System.Windows.Forms.Label
        Me.ucaC3TaxDed_C_Amt = New CISAmountCtl.ucAmount
        Me.ucaC3OtherDed_B_Amt = New CISAmountCtl.ucAmount
        Me.Label19 = New System.Windows.Forms.Label
        Me.ucaC3TaxDed_B_Amt = New CISAmountCtl.ucAmount
        Me.ucaC3OtherDed_A_Amt = New CISAmountCtl.ucAmount
        Me.Label14 = New System.Windows.Forms.Label
        Me.ucaC3TaxDed_A_Amt = New CISAmountCtl.ucAmount
        Me.ucaC3_GrossEarnedIncome = New CISAmountCtl.ucAmount
        Me.uneC1_NetIncome_S = New Infragistics.Win.UltraWinEditors.UltraNumericEditor
        Me.uneC1_NetIncome_Y = New Infragistics.Win.UltraWinEditors.UltraNumericEditor
        Me.txtC2_Ded_Comments = New System.Windows.Forms.TextBox
        Me.chkC2_Other_Ded = New System.Windows.Forms.CheckBox
        Me.chkC2_SUI_Ded = New System.Windows.Forms.CheckBox
        Me.chkC2_FICA_Ded = New System.Windows.Forms.CheckBox
        Me.chkC2_State_Ded = New System.Windows.Forms.CheckBox
        Me.chkC2_Fed_Ded = New System.Windows.Forms.CheckBox
        Me.Label13 = New System.Windows.Forms.Label
        Me.txtC2_Bonus_Comments = New System.Windows.Forms.TextBox
        Me.chkC1_OtherTaxReturn = New System.Windows.Forms.CheckBox
        Me.chkC1_W2 = New System.Windows.Forms.CheckBox
        Me.chkC1_StateTaxReturn = New System.Windows.Forms.CheckBox
        Me.lblSpouse = New System.Windows.Forms.Label
        Me.grpPresentEarnedIncome = New System.Windows.Forms.GroupBox
        Me.PartC2_Net_EN = New System.Windows.Forms.Button
        Me.PartC2_Deduction_EN = New System.Windows.Forms.Button
        Me.PartC2_AttachBasis_EN = New System.Windows.Forms.Button
        Me.PartC2_AttachStatement_EN = New System.Windows.Forms.Button
        Me.PartC2_Income_EN = New System.Windows.Forms.Button
        Me.Label52 = New System.Windows.Forms.Label
        Me.btnIncomeCalc = New System.Windows.Forms.Button
        Me.btnC2_ImportIncomeFromWS = New System.Windows.Forms.Button
        Me.btnIncomeCalcYours = New System.Windows.Forms.Button
        Me.txtC2_Net_Comments = New System.Windows.Forms.TextBox
        Me.Label48 = New System.Windows.Forms.Label
        Me.uneC2_NetIncome_S = New Infragistics.Win.UltraWinEditors.UltraNumericEditor
        Me.uneC2_NetIncome_Y = New Infragistics.Win.UltraWinEditors.UltraNumericEditor
        Me.optC2_NotPaidToYou = New System.Windows.Forms.RadioButton
        Me.optC2_NotIncluded = New System.Windows.Forms.RadioButton
        Me.optC2_Included = New System.Windows.Forms.RadioButton
        Me.Label8 = New System.Windows.Forms.Label
        Me.Label9 = New System.Windows.Forms.Label
        Me.Label12 = New System.Windows.Forms.Label
        Me.Label46 = New System.Windows.Forms.Label
        Me.Label53 = New System.Windows.Forms.Label
        Me.Label11 = New System.Windows.Forms.Label
        Me.Label10 = New System.Windows.Forms.Label
        Me.ucaC2_Deductions_S = New CISAmountCtl.ucAmount
        Me.ucaC2_Deductions_Y = New CISAmountCtl.ucAmount
        Me.ucaC2_Income_S = New CISAmountCtl.ucAmount
        Me.ucaC2_Income_Y = New CISAmountCtl.ucAmount
        Me.Label47 = New System.Windows.Forms.Label
        Me.lblYours = New System.Windows.Forms.Label
        Me.lblJoint = New System.Windows.Forms.Label
        Me.chkC1_FedTaxReturn = New System.Windows.Forms.CheckBox
        Me.Label6 = New System.Windows.Forms.Label
        Me.grpLastYearsIncome = New System.Windows.Forms.GroupBox
        Me.PartC1_AttachTax_EN = New System.Windows.Forms.Button
        Me.PartC1_AttachBen_EN = New System.Windows.Forms.Button
        Me.PartC1_TotalIncome_EN = New System.Windows.Forms.Button
        Me.PartC1_UnEarnedIncome_EN = New System.Windows.Forms.Button
        Me.PartC1_EarnedIncome_EN = New System.Windows.Forms.Button
        Me.Label45 = New System.Windows.Forms.Label
        Me.btnTaxAllocation = New System.Windows.Forms.Button
        Me.btnW2Calc = New System.Windows.Forms.Button
        Me.cboC1_CalYear = New System.Windows.Forms.ComboBox
        Me.ucaC1_TotalIncomeTaxes_S = New CISAmountCtl.ucAmount
        Me.ucaC1_TotalIncomeTaxes_J = New CISAmountCtl.ucAmount
        Me.ucaC1_UnEarnedIncome_S = New CISAmountCtl.ucAmount
        Me.ucaC1_UnEarnedIncome_J = New CISAmountCtl.ucAmount
        Me.ucaC1_TotalIncomeTaxes_Y = New CISAmountCtl.ucAmount
        Me.ucaC1_EarnedIncome_S = New CISAmountCtl.ucAmount
        Me.ucaC1_UnEarnedIncome_Y = New CISAmountCtl.ucAmount
        Me.ucaC1_EarnedIncome_J = New CISAmountCtl.ucAmount
        Me.ucaC1_EarnedIncome_Y = New CISAmountCtl.ucAmount
        Me.Label5 = New System.Windows.Forms.Label
        Me.Label7 = New System.Windows.Forms.Label
        Me.Label4 = New System.Windows.Forms.Label
        Me.Label2 = New System.Windows.Forms.Label
        Me.Label1 = New System.Windows.Forms.Label
        Me.lblGrossEarnedIncome = New System.Windows.Forms.Label
        Me.lblPartC = New System.Windows.Forms.Label
        Me.lblNotes = New System.Windows.Forms.Label
        Me.txtNotes = New System.Windows.Forms.TextBox
        Me.grpGrossUnEarnedIncome = New System.Windows.Forms.GroupBox
        Me.UnEarnedIncome_Total_EN = New System.Windows.Forms.Button
        Me.uneGrossUnEarnedIncome = New Infragistics.Win.UltraWinEditors.UltraCurrencyEditor
        Me.Label50 = New System.Windows.Forms.Label
        Me.Label51 = New System.Windows.Forms.Label
        Me.pnlUnearnedIncome = New System.Windows.Forms.Panel
        CType(Me.uneC1_NetIncome_J, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.grpYearToDateEarnedIncome.SuspendLayout()
        CType(Me.uceC3_NetAvIncPerWeek, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.uceC3_NetAvIncPerMo, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.uceC3_NetYTDEarnedIncome, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.uceC3OtherDed_Total, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.uceC3GrossIncNetTaxes, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.uceC3TaxDed_Total, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.uceC3_NumWeeks, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.uneC1_NetIncome_S, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.uneC1_NetIncome_Y, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.grpPresentEarnedIncome.SuspendLayout()
        CType(Me.uneC2_NetIncome_S, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.uneC2_NetIncome_Y, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.grpLastYearsIncome.SuspendLayout()
        Me.grpGrossUnEarnedIncome.SuspendLayout()
        CType(Me.uneGrossUnEarnedIncome, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'uneC1_NetIncome_J
        '
        Appearance1.BackColor = System.Drawing.Color.Red
        Appearance1.BackColorDisabled = System.Drawing.Color.Red
        Appearance1.FontData.BoldAsString = "False"
        Appearance1.FontData.Name = "Courier New"
        Appearance1.ForeColorDisabled = System.Drawing.Color.White
        Me.uneC1_NetIncome_J.Appearance = Appearance1
        Me.uneC1_NetIncome_J.BackColor = System.Drawing.Color.Red
        Me.uneC1_NetIncome_J.Enabled = False
        Me.uneC1_NetIncome_J.Font = New System.Drawing.Font("Courier New", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.uneC1_NetIncome_J.FormatString = "#,##0;-#,##0"
        Me.uneC1_NetIncome_J.Location = New System.Drawing.Point(501, 135)
        Me.uneC1_NetIncome_J.MaskInput = "-nnn,nnn,nnn"
        Me.uneC1_NetIncome_J.Name = "uneC1_NetIncome_J"
        Me.uneC1_NetIncome_J.Nullable = True
        Me.uneC1_NetIncome_J.PromptChar = Global.Microsoft.VisualBasic.ChrW(32)
        Me.uneC1_NetIncome_J.Size = New System.Drawing.Size(92, 23)
        Me.uneC1_NetIncome_J.SpinButtonAlignment = Infragistics.Win.ButtonAlignment.Right
        Me.uneC1_NetIncome_J.TabIndex = 13
        Me.uneC1_NetIncome_J.TabNavigation = Infragistics.Win.UltraWinMaskedEdit.MaskedEditTabNavigation.NextControl
        Me.uneC1_NetIncome_J.Value = Nothing
        '
        'lblComments
        '
        Me.lblComments.AutoSize = True
        Me.lblComments.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblComments.Location = New System.Drawing.Point(3, 269)
        Me.lblComments.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.lblComments.Name = "lblComments"
        Me.lblComments.Size = New System.Drawing.Size(69, 15)
        Me.lblComments.TabIndex = 24
        Me.lblComments.Text = "Comments"
        '
        'grpYearToDateEarnedIncome
        '
        Me.grpYearToDateEarnedIncome.Controls.Add(Me.PartC3_OtherDed_J_EN)
        Me.grpYearToDateEarnedIncome.Controls.Add(Me.PartC3_OtherDed_I_EN)
        Me.grpYearToDateEarnedIncome.Controls.Add(Me.PartC3_OtherDed_H_EN)
        Me.grpYearToDateEarnedIncome.Controls.Add(Me.PartC3_OtherDed_G_EN)
        Me.grpYearToDateEarnedIncome.Controls.Add(Me.PartC3_OtherDed_F_EN)
        Me.grpYearToDateEarnedIncome.Controls.Add(Me.PartC3_OtherDed_E_EN)
        Me.grpYearToDateEarnedIncome.Controls.Add(Me.PartC3_OtherDed_D_EN)
        Me.grpYearToDateEarnedIncome.Controls.Add(Me.PartC3_OtherDed_C_EN)
        Me.grpYearToDateEarnedIncome.Controls.Add(Me.PartC3_OtherDed_B_EN)
        Me.grpYearToDateEarnedIncome.Controls.Add(Me.PartC3_OtherDed_A_EN)
        Me.grpYearToDateEarnedIncome.Controls.Add(Me.PartC3_TaxDed_I_EN)
        Me.grpYearToDateEarnedIncome.Controls.Add(Me.PartC3_TaxDed_H_EN)
        Me.grpYearToDateEarnedIncome.Controls.Add(Me.PartC3_TaxDed_G_EN)
        Me.grpYearToDateEarnedIncome.Controls.Add(Me.PartC3_TaxDed_F_EN)
        Me.grpYearToDateEarnedIncome.Controls.Add(Me.PartC3_TaxDed_E_EN)
        Me.grpYearToDateEarnedIncome.Controls.Add(Me.PartC3_TaxDed_D_EN)
        Me.grpYearToDateEarnedIncome.Controls.Add(Me.PartC3_TaxDed_C_EN)
        Me.grpYearToDateEarnedIncome.Controls.Add(Me.PartC3_TaxDed_B_EN)
        Me.grpYearToDateEarnedIncome.Controls.Add(Me.PartC3_TaxDed_A_EN)
        Me.grpYearToDateEarnedIncome.Controls.Add(Me.PartC3_NumOfDep_EN)
        Me.grpYearToDateEarnedIncome.Controls.Add(Me.PartC3_GrossEarnedIncome_EN)
        Me.grpYearToDateEarnedIncome.Controls.Add(Me.uceC3_NetAvIncPerWeek)
        Me.grpYearToDateEarnedIncome.Controls.Add(Me.uceC3_NetAvIncPerMo)
        Me.grpYearToDateEarnedIncome.Controls.Add(Me.uceC3_NetYTDEarnedIncome)
        Me.grpYearToDateEarnedIncome.Controls.Add(Me.uceC3OtherDed_Total)
        Me.grpYearToDateEarnedIncome.Controls.Add(Me.uceC3GrossIncNetTaxes)
        Me.grpYearToDateEarnedIncome.Controls.Add(Me.uceC3TaxDed_Total)
        Me.grpYearToDateEarnedIncome.Controls.Add(Me.btnC3_ImportIncomeFromWS)
        Me.grpYearToDateEarnedIncome.Controls.Add(Me.uceC3_NumWeeks)
        Me.grpYearToDateEarnedIncome.Controls.Add(Me.cboC3_NumDep)
        Me.grpYearToDateEarnedIncome.Controls.Add(Me.txtC3OtherDed_F_TXT)
        Me.grpYearToDateEarnedIncome.Controls.Add(Me.txtC3OtherDed_J_TXT)
        Me.grpYearToDateEarnedIncome.Controls.Add(Me.txtC3TaxDed_I_TXT)
        Me.grpYearToDateEarnedIncome.Controls.Add(Me.txtC3TaxDed_H_TXT)
        Me.grpYearToDateEarnedIncome.Controls.Add(Me.chkC3OtherDed_J_Flag)
        Me.grpYearToDateEarnedIncome.Controls.Add(Me.chkC3OtherDed_I_Flag)
        Me.grpYearToDateEarnedIncome.Controls.Add(Me.chkC3OtherDed_H_Flag)
        Me.grpYearToDateEarnedIncome.Controls.Add(Me.chkC3OtherDed_G_Flag)
        Me.grpYearToDateEarnedIncome.Controls.Add(Me.chkC3OtherDed_F_Flag)
        Me.grpYearToDateEarnedIncome.Controls.Add(Me.chkC3OtherDed_E_Flag)
        Me.grpYearToDateEarnedIncome.Controls.Add(Me.chkC3OtherDed_D_Flag)
        Me.grpYearToDateEarnedIncome.Controls.Add(Me.chkC3OtherDed_C_Flag)
        Me.grpYearToDateEarnedIncome.Controls.Add(Me.chkC3OtherDed_B_Flag)
        Me.grpYearToDateEarnedIncome.Controls.Add(Me.chkC3OtherDed_A_Flag)
        Me.grpYearToDateEarnedIncome.Controls.Add(Me.txtC3_Net_YTD_Comments)
        Me.grpYearToDateEarnedIncome.Controls.Add(Me.txtC3OtherDed_J_Desc)
        Me.grpYearToDateEarnedIncome.Controls.Add(Me.txtC3OtherDed_I_Desc)
        Me.grpYearToDateEarnedIncome.Controls.Add(Me.txtC3OtherDed_H_Desc)
        Me.grpYearToDateEarnedIncome.Controls.Add(Me.txtC3OtherDed_G_Desc)
        Me.grpYearToDateEarnedIncome.Controls.Add(Me.txtC3OtherDed_F_Desc)
        Me.grpYearToDateEarnedIncome.Controls.Add(Me.txtC3OtherDed_E_Desc)
        Me.grpYearToDateEarnedIncome.Controls.Add(Me.txtC3OtherDed_D_Desc)
        Me.grpYearToDateEarnedIncome.Controls.Add(Me.txtC3OtherDed_C_Desc)
        Me.grpYearToDateEarnedIncome.Controls.Add(Me.txtC3OtherDed_B_Desc)
        Me.grpYearToDateEarnedIncome.Controls.Add(Me.txtC3OtherDed_A_Desc)
        Me.grpYearToDateEarnedIncome.Controls.Add(Me.txtC3TaxDed_I_Desc)
        Me.grpYearToDateEarnedIncome.Controls.Add(Me.txtC3TaxDed_H_Desc)
        Me.grpYearToDateEarnedIncome.Controls.Add(Me.txtC3TaxDed_G_Desc)
        Me.grpYearToDateEarnedIncome.Controls.Add(Me.txtC3TaxDed_F_Desc)
        Me.grpYearToDateEarnedIncome.Controls.Add(Me.txtC3TaxDed_E_Desc)
        Me.grpYearToDateEarnedIncome.Controls.Add(Me.txtC3TaxDed_D_Desc)
        Me.grpYearToDateEarnedIncome.Controls.Add(Me.txtC3TaxDed_C_Desc)
        Me.grpYearToDateEarnedIncome.Controls.Add(Me.txtC3TaxDed_B_Desc)
        Me.grpYearToDateEarnedIncome.Controls.Add(Me.txtC3TaxDed_A_Desc)
        Me.grpYearToDateEarnedIncome.Controls.Add(Me.Label40)
        Me.grpYearToDateEarnedIncome.Controls.Add(Me.Label28)
        Me.grpYearToDateEarnedIncome.Controls.Add(Me.Label3)
        Me.grpYearToDateEarnedIncome.Controls.Add(Me.Label39)
        Me.grpYearToDateEarnedIncome.Controls.Add(Me.Label27)
        Me.grpYearToDateEarnedIncome.Controls.Add(Me.Label49)
        Me.grpYearToDateEarnedIncome.Controls.Add(Me.Label38)
        Me.grpYearToDateEarnedIncome.Controls.Add(Me.Label26)
        Me.grpYearToDateEarnedIncome.Controls.Add(Me.dtpC3_To)
        Me.grpYearToDateEarnedIncome.Controls.Add(Me.Label37)
        Me.grpYearToDateEarnedIncome.Controls.Add(Me.Label44)
        Me.grpYearToDateEarnedIncome.Controls.Add(Me.Label25)
        Me.grpYearToDateEarnedIncome.Controls.Add(Me.Label43)
        Me.grpYearToDateEarnedIncome.Controls.Add(Me.dtpC3_From)
        Me.grpYearToDateEarnedIncome.Controls.Add(Me.Label42)
        Me.grpYearToDateEarnedIncome.Controls.Add(Me.Label31)
        Me.grpYearToDateEarnedIncome.Controls.Add(Me.Label41)
        Me.grpYearToDateEarnedIncome.Controls.Add(Me.Label30)
        Me.grpYearToDateEarnedIncome.Controls.Add(Me.Label29)
        Me.grpYearToDateEarnedIncome.Controls.Add(Me.Label36)
        Me.grpYearToDateEarnedIncome.Controls.Add(Me.Label24)
        Me.grpYearToDateEarnedIncome.Controls.Add(Me.Label17)
        Me.grpYearToDateEarnedIncome.Controls.Add(Me.Label35)
        Me.grpYearToDateEarnedIncome.Controls.Add(Me.Label23)
        Me.grpYearToDateEarnedIncome.Controls.Add(Me.Label16)
        Me.grpYearToDateEarnedIncome.Controls.Add(Me.ucaC3OtherDed_J_Amt)
        Me.grpYearToDateEarnedIncome.Controls.Add(Me.ucaC3OtherDed_I_Amt)
        Me.grpYearToDateEarnedIncome.Controls.Add(Me.ucaC3TaxDed_I_Amt)
        Me.grpYearToDateEarnedIncome.Controls.Add(Me.ucaC3OtherDed_H_Amt)
        Me.grpYearToDateEarnedIncome.Controls.Add(Me.ucaC3TaxDed_H_Amt)
        Me.grpYearToDateEarnedIncome.Controls.Add(Me.Label34)
        Me.grpYearToDateEarnedIncome.Controls.Add(Me.Label22)
        Me.grpYearToDateEarnedIncome.Controls.Add(Me.ucaC3OtherDed_G_Amt)
        Me.grpYearToDateEarnedIncome.Controls.Add(Me.ucaC3TaxDed_G_Amt)
        Me.grpYearToDateEarnedIncome.Controls.Add(Me.ucaC3OtherDed_F_Amt)
        Me.grpYearToDateEarnedIncome.Controls.Add(Me.Label18)
        Me.grpYearToDateEarnedIncome.Controls.Add(Me.Label33)
        Me.grpYearToDateEarnedIncome.Controls.Add(Me.ucaC3TaxDed_F_Amt)
        Me.grpYearToDateEarnedIncome.Controls.Add(Me.ucaC3OtherDed_E_Amt)
        Me.grpYearToDateEarnedIncome.Controls.Add(Me.Label21)
        Me.grpYearToDateEarnedIncome.Controls.Add(Me.ucaC3TaxDed_E_Amt)
        Me.grpYearToDateEarnedIncome.Controls.Add(Me.ucaC3OtherDed_D_Amt)
        Me.grpYearToDateEarnedIncome.Controls.Add(Me.Label15)
        Me.grpYearToDateEarnedIncome.Controls.Add(Me.Label32)
        Me.grpYearToDateEarnedIncome.Controls.Add(Me.ucaC3TaxDed_D_Amt)
        Me.grpYearToDateEarnedIncome.Controls.Add(Me.ucaC3OtherDed_C_Amt)
        Me.grpYearToDateEarnedIncome.Controls.Add(Me.Label20)
        Me.grpYearToDateEarnedIncome.Controls.Add(Me.ucaC3TaxDed_C_Amt)
        Me.grpYearToDateEarnedIncome.Controls.Add(Me.ucaC3OtherDed_B_Amt)
        Me.grpYearToDateEarnedIncome.Controls.Add(Me.Label19)
        Me.grpYearToDateEarnedIncome.Controls.Add(Me.ucaC3TaxDed_B_Amt)
        Me.grpYearToDateEarnedIncome.Controls.Add(Me.ucaC3OtherDed_A_Amt)
        Me.grpYearToDateEarnedIncome.Controls.Add(Me.Label14)
        Me.grpYearToDateEarnedIncome.Controls.Add(Me.ucaC3TaxDed_A_Amt)
        Me.grpYearToDateEarnedIncome.Controls.Add(Me.ucaC3_GrossEarnedIncome)
        Me.grpYearToDateEarnedIncome.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.grpYearToDateEarnedIncome.Location = New System.Drawing.Point(4, 693)
        Me.grpYearToDateEarnedIncome.Name = "grpYearToDateEarnedIncome"
        Me.grpYearToDateEarnedIncome.Size = New System.Drawing.Size(770, 830)
        Me.grpYearToDateEarnedIncome.TabIndex = 3
        Me.grpYearToDateEarnedIncome.TabStop = False
        Me.grpYearToDateEarnedIncome.Text = "3. Your Current Year-To-Date Earned Income"
        '
        'PartC3_OtherDed_J_EN
        '
        Me.PartC3_OtherDed_J_EN.Location = New System.Drawing.Point(423, 644)
        Me.PartC3_OtherDed_J_EN.Name = "PartC3_OtherDed_J_EN"
        Me.PartC3_OtherDed_J_EN.Size = New System.Drawing.Size(20, 21)
        Me.PartC3_OtherDed_J_EN.TabIndex = 166
        Me.PartC3_OtherDed_J_EN.TabStop = False
        Me.PartC3_OtherDed_J_EN.UseVisualStyleBackColor = True
        '
        'PartC3_OtherDed_I_EN
        '
        Me.PartC3_OtherDed_I_EN.Location = New System.Drawing.Point(423, 617)
        Me.PartC3_OtherDed_I_EN.Name = "PartC3_OtherDed_I_EN"
        Me.PartC3_OtherDed_I_EN.Size = New System.Drawing.Size(20, 21)
        Me.PartC3_OtherDed_I_EN.TabIndex = 166
        Me.PartC3_OtherDed_I_EN.TabStop = False
        Me.PartC3_OtherDed_I_EN.UseVisualStyleBackColor = True
        '
        'PartC3_OtherDed_H_EN
        '
        Me.PartC3_OtherDed_H_EN.Location = New System.Drawing.Point(423, 589)
        Me.PartC3_OtherDed_H_EN.Name = "PartC3_OtherDed_H_EN"
        Me.PartC3_OtherDed_H_EN.Size = New System.Drawing.Size(20, 21)
        Me.PartC3_OtherDed_H_EN.TabIndex = 166
        Me.PartC3_OtherDed_H_EN.TabStop = False
        Me.PartC3_OtherDed_H_EN.UseVisualStyleBackColor = True
        '
        'PartC3_OtherDed_G_EN
        '
        Me.PartC3_OtherDed_G_EN.Location = New System.Drawing.Point(423, 563)
        Me.PartC3_OtherDed_G_EN.Name = "PartC3_OtherDed_G_EN"
        Me.PartC3_OtherDed_G_EN.Size = New System.Drawing.Size(20, 21)
        Me.PartC3_OtherDed_G_EN.TabIndex = 166
        Me.PartC3_OtherDed_G_EN.TabStop = False
        Me.PartC3_OtherDed_G_EN.UseVisualStyleBackColor = True
        '
        'PartC3_OtherDed_F_EN
        '
        Me.PartC3_OtherDed_F_EN.Location = New System.Drawing.Point(423, 539)
        Me.PartC3_OtherDed_F_EN.Name = "PartC3_OtherDed_F_EN"
        Me.PartC3_OtherDed_F_EN.Size = New System.Drawing.Size(20, 21)
        Me.PartC3_OtherDed_F_EN.TabIndex = 166
        Me.PartC3_OtherDed_F_EN.TabStop = False
        Me.PartC3_OtherDed_F_EN.UseVisualStyleBackColor = True
        '
        'PartC3_OtherDed_E_EN
        '
        Me.PartC3_OtherDed_E_EN.Location = New System.Drawing.Point(423, 511)
        Me.PartC3_OtherDed_E_EN.Name = "PartC3_OtherDed_E_EN"
        Me.PartC3_OtherDed_E_EN.Size = New System.Drawing.Size(20, 21)
        Me.PartC3_OtherDed_E_EN.TabIndex = 166
        Me.PartC3_OtherDed_E_EN.TabStop = False
        Me.PartC3_OtherDed_E_EN.UseVisualStyleBackColor = True
        '
        'PartC3_OtherDed_D_EN
        '
        Me.PartC3_OtherDed_D_EN.Location = New System.Drawing.Point(423, 486)
        Me.PartC3_OtherDed_D_EN.Name = "PartC3_OtherDed_D_EN"
        Me.PartC3_OtherDed_D_EN.Size = New System.Drawing.Size(20, 21)
        Me.PartC3_OtherDed_D_EN.TabIndex = 166
        Me.PartC3_OtherDed_D_EN.TabStop = False
        Me.PartC3_OtherDed_D_EN.UseVisualStyleBackColor = True
        '
        'PartC3_OtherDed_C_EN
        '
        Me.PartC3_OtherDed_C_EN.Location = New System.Drawing.Point(423, 460)
        Me.PartC3_OtherDed_C_EN.Name = "PartC3_OtherDed_C_EN"
        Me.PartC3_OtherDed_C_EN.Size = New System.Drawing.Size(20, 21)
        Me.PartC3_OtherDed_C_EN.TabIndex = 166
        Me.PartC3_OtherDed_C_EN.TabStop = False
        Me.PartC3_OtherDed_C_EN.UseVisualStyleBackColor = True
        '
        'PartC3_OtherDed_B_EN
        '
        Me.PartC3_OtherDed_B_EN.Location = New System.Drawing.Point(423, 433)
        Me.PartC3_OtherDed_B_EN.Name = "PartC3_OtherDed_B_EN"
        Me.PartC3_OtherDed_B_EN.Size = New System.Drawing.Size(20, 21)
        Me.PartC3_OtherDed_B_EN.TabIndex = 166
        Me.PartC3_OtherDed_B_EN.TabStop = False
        Me.PartC3_OtherDed_B_EN.UseVisualStyleBackColor = True
        '
        'PartC3_OtherDed_A_EN
        '
        Me.PartC3_OtherDed_A_EN.Location = New System.Drawing.Point(423, 407)
        Me.PartC3_OtherDed_A_EN.Name = "PartC3_OtherDed_A_EN"
        Me.PartC3_OtherDed_A_EN.Size = New System.Drawing.Size(20, 21)
        Me.PartC3_OtherDed_A_EN.TabIndex = 166
        Me.PartC3_OtherDed_A_EN.TabStop = False
        Me.PartC3_OtherDed_A_EN.UseVisualStyleBackColor = True
        '
        'PartC3_TaxDed_I_EN
        '
        Me.PartC3_TaxDed_I_EN.Location = New System.Drawing.Point(423, 313)
        Me.PartC3_TaxDed_I_EN.Name = "PartC3_TaxDed_I_EN"
        Me.PartC3_TaxDed_I_EN.Size = New System.Drawing.Size(20, 21)
        Me.PartC3_TaxDed_I_EN.TabIndex = 166
        Me.PartC3_TaxDed_I_EN.TabStop = False
        Me.PartC3_TaxDed_I_EN.UseVisualStyleBackColor = True
        '
        'PartC3_TaxDed_H_EN
        '
        Me.PartC3_TaxDed_H_EN.Location = New System.Drawing.Point(423, 286)
        Me.PartC3_TaxDed_H_EN.Name = "PartC3_TaxDed_H_EN"
        Me.PartC3_TaxDed_H_EN.Size = New System.Drawing.Size(20, 21)
        Me.PartC3_TaxDed_H_EN.TabIndex = 166
        Me.PartC3_TaxDed_H_EN.TabStop = False
        Me.PartC3_TaxDed_H_EN.UseVisualStyleBackColor = True
        '
        'PartC3_TaxDed_G_EN
        '
        Me.PartC3_TaxDed_G_EN.Location = New System.Drawing.Point(423, 260)
        Me.PartC3_TaxDed_G_EN.Name = "PartC3_TaxDed_G_EN"
        Me.PartC3_TaxDed_G_EN.Size = New System.Drawing.Size(20, 21)
        Me.PartC3_TaxDed_G_EN.TabIndex = 166
        Me.PartC3_TaxDed_G_EN.TabStop = False
        Me.PartC3_TaxDed_G_EN.UseVisualStyleBackColor = True
        '
        'PartC3_TaxDed_F_EN
        '
        Me.PartC3_TaxDed_F_EN.Location = New System.Drawing.Point(423, 234)
        Me.PartC3_TaxDed_F_EN.Name = "PartC3_TaxDed_F_EN"
        Me.PartC3_TaxDed_F_EN.Size = New System.Drawing.Size(20, 21)
        Me.PartC3_TaxDed_F_EN.TabIndex = 166
        Me.PartC3_TaxDed_F_EN.TabStop = False
        Me.PartC3_TaxDed_F_EN.UseVisualStyleBackColor = True
        '
        'PartC3_TaxDed_E_EN
        '
        Me.PartC3_TaxDed_E_EN.Location = New System.Drawing.Point(423, 207)
        Me.PartC3_TaxDed_E_EN.Name = "PartC3_TaxDed_E_EN"
        Me.PartC3_TaxDed_E_EN.Size = New System.Drawing.Size(20, 21)
        Me.PartC3_TaxDed_E_EN.TabIndex = 166
        Me.PartC3_TaxDed_E_EN.TabStop = False
        Me.PartC3_TaxDed_E_EN.UseVisualStyleBackColor = True
        '
        'PartC3_TaxDed_D_EN
        '
        Me.PartC3_TaxDed_D_EN.Location = New System.Drawing.Point(423, 180)
        Me.PartC3_TaxDed_D_EN.Name = "PartC3_TaxDed_D_EN"
        Me.PartC3_TaxDed_D_EN.Size = New System.Drawing.Size(20, 21)
        Me.PartC3_TaxDed_D_EN.TabIndex = 166
        Me.PartC3_TaxDed_D_EN.TabStop = False
        Me.PartC3_TaxDed_D_EN.UseVisualStyleBackColor = True
        '
        'PartC3_TaxDed_C_EN
        '
        Me.PartC3_TaxDed_C_EN.Location = New System.Drawing.Point(423, 156)
        Me.PartC3_TaxDed_C_EN.Name = "PartC3_TaxDed_C_EN"
        Me.PartC3_TaxDed_C_EN.Size = New System.Drawing.Size(20, 21)
        Me.PartC3_TaxDed_C_EN.TabIndex = 166
        Me.PartC3_TaxDed_C_EN.TabStop = False
        Me.PartC3_TaxDed_C_EN.UseVisualStyleBackColor = True
        '
        'PartC3_TaxDed_B_EN
        '
        Me.PartC3_TaxDed_B_EN.Location = New System.Drawing.Point(423, 130)
        Me.PartC3_TaxDed_B_EN.Name = "PartC3_TaxDed_B_EN"
        Me.PartC3_TaxDed_B_EN.Size = New System.Drawing.Size(20, 21)
        Me.PartC3_TaxDed_B_EN.TabIndex = 166
        Me.PartC3_TaxDed_B_EN.TabStop = False
        Me.PartC3_TaxDed_B_EN.UseVisualStyleBackColor = True
        '
        'PartC3_TaxDed_A_EN
        '
        Me.PartC3_TaxDed_A_EN.Location = New System.Drawing.Point(423, 103)
        Me.PartC3_TaxDed_A_EN.Name = "PartC3_TaxDed_A_EN"
        Me.PartC3_TaxDed_A_EN.Size = New System.Drawing.Size(20, 21)
        Me.PartC3_TaxDed_A_EN.TabIndex = 166
        Me.PartC3_TaxDed_A_EN.TabStop = False
        Me.PartC3_TaxDed_A_EN.UseVisualStyleBackColor = True
        '
        'PartC3_NumOfDep_EN
        '
        Me.PartC3_NumOfDep_EN.Location = New System.Drawing.Point(423, 76)
        Me.PartC3_NumOfDep_EN.Name = "PartC3_NumOfDep_EN"
        Me.PartC3_NumOfDep_EN.Size = New System.Drawing.Size(20, 21)
        Me.PartC3_NumOfDep_EN.TabIndex = 166
        Me.PartC3_NumOfDep_EN.TabStop = False
        Me.PartC3_NumOfDep_EN.UseVisualStyleBackColor = True
        '
        'PartC3_GrossEarnedIncome_EN
        '
        Me.PartC3_GrossEarnedIncome_EN.Location = New System.Drawing.Point(423, 21)
        Me.PartC3_GrossEarnedIncome_EN.Name = "PartC3_GrossEarnedIncome_EN"
        Me.PartC3_GrossEarnedIncome_EN.Size = New System.Drawing.Size(20, 21)
        Me.PartC3_GrossEarnedIncome_EN.TabIndex = 166
        Me.PartC3_GrossEarnedIncome_EN.TabStop = False
        Me.PartC3_GrossEarnedIncome_EN.UseVisualStyleBackColor = True
        '
        'uceC3_NetAvIncPerWeek
        '
        Appearance2.BackColor = System.Drawing.Color.Red
        Appearance2.BackColorDisabled = System.Drawing.Color.Red
        Appearance2.FontData.BoldAsString = "False"
        Appearance2.FontData.Name = "Courier New"
        Appearance2.ForeColorDisabled = System.Drawing.Color.White
        Me.uceC3_NetAvIncPerWeek.Appearance = Appearance2
        Me.uceC3_NetAvIncPerWeek.BackColor = System.Drawing.Color.Red
        Me.uceC3_NetAvIncPerWeek.Enabled = False
        Me.uceC3_NetAvIncPerWeek.Font = New System.Drawing.Font("Courier New", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.uceC3_NetAvIncPerWeek.FormatString = "#,##0;-#,##0"
        Me.uceC3_NetAvIncPerWeek.Location = New System.Drawing.Point(306, 750)
        Me.uceC3_NetAvIncPerWeek.MaskInput = "-nnn,nnn,nnn,nnn,nnn"
        Me.uceC3_NetAvIncPerWeek.Name = "uceC3_NetAvIncPerWeek"
        Me.uceC3_NetAvIncPerWeek.PromptChar = Global.Microsoft.VisualBasic.ChrW(32)
        Me.uceC3_NetAvIncPerWeek.Size = New System.Drawing.Size(92, 23)
        Me.uceC3_NetAvIncPerWeek.TabIndex = 164
        Me.uceC3_NetAvIncPerWeek.TabNavigation = Infragistics.Win.UltraWinMaskedEdit.MaskedEditTabNavigation.NextControl
        Me.uceC3_NetAvIncPerWeek.TabStop = False
        '
        'uceC3_NetAvIncPerMo
        '
        Appearance3.BackColor = System.Drawing.Color.Red
        Appearance3.BackColorDisabled = System.Drawing.Color.Red
        Appearance3.FontData.BoldAsString = "False"
        Appearance3.FontData.Name = "Courier New"
        Appearance3.ForeColorDisabled = System.Drawing.Color.White
        Me.uceC3_NetAvIncPerMo.Appearance = Appearance3
        Me.uceC3_NetAvIncPerMo.BackColor = System.Drawing.Color.Red
        Me.uceC3_NetAvIncPerMo.Enabled = False
        Me.uceC3_NetAvIncPerMo.Font = New System.Drawing.Font("Courier New", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.uceC3_NetAvIncPerMo.FormatString = "#,##0;-#,##0"
        Me.uceC3_NetAvIncPerMo.Location = New System.Drawing.Point(306, 724)
        Me.uceC3_NetAvIncPerMo.MaskInput = "-nnn,nnn,nnn,nnn,nnn"
        Me.uceC3_NetAvIncPerMo.Name = "uceC3_NetAvIncPerMo"
        Me.uceC3_NetAvIncPerMo.PromptChar = Global.Microsoft.VisualBasic.ChrW(32)
        Me.uceC3_NetAvIncPerMo.Size = New System.Drawing.Size(92, 23)
        Me.uceC3_NetAvIncPerMo.TabIndex = 164
        Me.uceC3_NetAvIncPerMo.TabNavigation = Infragistics.Win.UltraWinMaskedEdit.MaskedEditTabNavigation.NextControl
        Me.uceC3_NetAvIncPerMo.TabStop = False
        '
        'uceC3_NetYTDEarnedIncome
        '
        Appearance4.BackColor = System.Drawing.Color.Red
        Appearance4.BackColorDisabled = System.Drawing.Color.Red
        Appearance4.FontData.BoldAsString = "False"
        Appearance4.FontData.Name = "Courier New"
        Appearance4.ForeColorDisabled = System.Drawing.Color.White
        Me.uceC3_NetYTDEarnedIncome.Appearance = Appearance4
        Me.uceC3_NetYTDEarnedIncome.BackColor = System.Drawing.Color.Red
        Me.uceC3_NetYTDEarnedIncome.Enabled = False
        Me.uceC3_NetYTDEarnedIncome.Font = New System.Drawing.Font("Courier New", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.uceC3_NetYTDEarnedIncome.FormatString = "#,##0;-#,##0"
        Me.uceC3_NetYTDEarnedIncome.Location = New System.Drawing.Point(306, 698)
        Me.uceC3_NetYTDEarnedIncome.MaskInput = "-nnn,nnn,nnn,nnn,nnn"
        Me.uceC3_NetYTDEarnedIncome.Name = "uceC3_NetYTDEarnedIncome"
        Me.uceC3_NetYTDEarnedIncome.PromptChar = Global.Microsoft.VisualBasic.ChrW(32)
        Me.uceC3_NetYTDEarnedIncome.Size = New System.Drawing.Size(92, 23)
        Me.uceC3_NetYTDEarnedIncome.TabIndex = 164
        Me.uceC3_NetYTDEarnedIncome.TabNavigation = Infragistics.Win.UltraWinMaskedEdit.MaskedEditTabNavigation.NextControl
        Me.uceC3_NetYTDEarnedIncome.TabStop = False
        '
        'uceC3OtherDed_Total
        '
        Appearance5.BackColor = System.Drawing.Color.Red
        Appearance5.BackColorDisabled = System.Drawing.Color.Red
        Appearance5.FontData.BoldAsString = "False"
        Appearance5.FontData.Name = "Courier New"
        Appearance5.ForeColorDisabled = System.Drawing.Color.White
        Me.uceC3OtherDed_Total.Appearance = Appearance5
        Me.uceC3OtherDed_Total.BackColor = System.Drawing.Color.Red
        Me.uceC3OtherDed_Total.Enabled = False
        Me.uceC3OtherDed_Total.Font = New System.Drawing.Font("Courier New", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.uceC3OtherDed_Total.FormatString = "#,##0;-#,##0"
        Me.uceC3OtherDed_Total.Location = New System.Drawing.Point(306, 672)
        Me.uceC3OtherDed_Total.MaskInput = "-nnn,nnn,nnn,nnn,nnn"
        Me.uceC3OtherDed_Total.Name = "uceC3OtherDed_Total"
        Me.uceC3OtherDed_Total.PromptChar = Global.Microsoft.VisualBasic.ChrW(32)
        Me.uceC3OtherDed_Total.Size = New System.Drawing.Size(92, 23)
        Me.uceC3OtherDed_Total.TabIndex = 164
        Me.uceC3OtherDed_Total.TabNavigation = Infragistics.Win.UltraWinMaskedEdit.MaskedEditTabNavigation.NextControl
        Me.uceC3OtherDed_Total.TabStop = False
        '
        'uceC3GrossIncNetTaxes
        '
        Appearance6.BackColor = System.Drawing.Color.Red
        Appearance6.BackColorDisabled = System.Drawing.Color.Red
        Appearance6.FontData.BoldAsString = "False"
        Appearance6.FontData.Name = "Courier New"
        Appearance6.ForeColorDisabled = System.Drawing.Color.White
        Me.uceC3GrossIncNetTaxes.Appearance = Appearance6
        Me.uceC3GrossIncNetTaxes.BackColor = System.Drawing.Color.Red
        Me.uceC3GrossIncNetTaxes.Enabled = False
        Me.uceC3GrossIncNetTaxes.Font = New System.Drawing.Font("Courier New", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.uceC3GrossIncNetTaxes.FormatString = "#,##0;-#,##0"
        Me.uceC3GrossIncNetTaxes.Location = New System.Drawing.Point(306, 365)
        Me.uceC3GrossIncNetTaxes.MaskInput = "-nnn,nnn,nnn,nnn,nnn"
        Me.uceC3GrossIncNetTaxes.Name = "uceC3GrossIncNetTaxes"
        Me.uceC3GrossIncNetTaxes.PromptChar = Global.Microsoft.VisualBasic.ChrW(32)
        Me.uceC3GrossIncNetTaxes.Size = New System.Drawing.Size(92, 23)
        Me.uceC3GrossIncNetTaxes.TabIndex = 164
        Me.uceC3GrossIncNetTaxes.TabNavigation = Infragistics.Win.UltraWinMaskedEdit.MaskedEditTabNavigation.NextControl
        Me.uceC3GrossIncNetTaxes.TabStop = False
        '
        'uceC3TaxDed_Total
        '
        Appearance7.BackColor = System.Drawing.Color.Red
        Appearance7.BackColorDisabled = System.Drawing.Color.Red
        Appearance7.FontData.BoldAsString = "False"
        Appearance7.FontData.Name = "Courier New"
        Appearance7.ForeColorDisabled = System.Drawing.Color.White
        Me.uceC3TaxDed_Total.Appearance = Appearance7
        Me.uceC3TaxDed_Total.BackColor = System.Drawing.Color.Red
        Me.uceC3TaxDed_Total.Enabled = False
        Me.uceC3TaxDed_Total.Font = New System.Drawing.Font("Courier New", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.uceC3TaxDed_Total.FormatString = "#,##0;-#,##0"
        Me.uceC3TaxDed_Total.Location = New System.Drawing.Point(306, 340)
        Me.uceC3TaxDed_Total.MaskInput = "-nnn,nnn,nnn,nnn,nnn"
        Me.uceC3TaxDed_Total.Name = "uceC3TaxDed_Total"
        Me.uceC3TaxDed_Total.PromptChar = Global.Microsoft.VisualBasic.ChrW(32)
        Me.uceC3TaxDed_Total.Size = New System.Drawing.Size(92, 23)
        Me.uceC3TaxDed_Total.TabIndex = 164
        Me.uceC3TaxDed_Total.TabNavigation = Infragistics.Win.UltraWinMaskedEdit.MaskedEditTabNavigation.NextControl
        Me.uceC3TaxDed_Total.TabStop = False
        '
        'btnC3_ImportIncomeFromWS
        '
        Me.btnC3_ImportIncomeFromWS.BackColor = System.Drawing.Color.LightSkyBlue
        Me.btnC3_ImportIncomeFromWS.Location = New System.Drawing.Point(306, 48)
        Me.btnC3_ImportIncomeFromWS.Name = "btnC3_ImportIncomeFromWS"
        Me.btnC3_ImportIncomeFromWS.Size = New System.Drawing.Size(212, 25)
        Me.btnC3_ImportIncomeFromWS.TabIndex = 7
        Me.btnC3_ImportIncomeFromWS.Text = "Import Income From WorkSheet"
        Me.btnC3_ImportIncomeFromWS.UseVisualStyleBackColor = False
        '
        'uceC3_NumWeeks
        '
        Appearance8.BackColor = System.Drawing.Color.Blue
        Appearance8.FontData.BoldAsString = "False"
        Appearance8.FontData.Name = "Courier New"
        Appearance8.ForeColor = System.Drawing.Color.White
        Me.uceC3_NumWeeks.Appearance = Appearance8
        Me.uceC3_NumWeeks.BackColor = System.Drawing.Color.Blue
        Me.uceC3_NumWeeks.Font = New System.Drawing.Font("Courier New", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.uceC3_NumWeeks.FormatString = "#0.00;-#0.00"
        Me.uceC3_NumWeeks.Location = New System.Drawing.Point(692, 45)
        Me.uceC3_NumWeeks.MaskInput = "-n,nnn.nn"
        Me.uceC3_NumWeeks.Name = "uceC3_NumWeeks"
        Me.uceC3_NumWeeks.PromptChar = Global.Microsoft.VisualBasic.ChrW(32)
        Me.uceC3_NumWeeks.Size = New System.Drawing.Size(67, 23)
        Me.uceC3_NumWeeks.TabIndex = 9
        Me.uceC3_NumWeeks.TabNavigation = Infragistics.Win.UltraWinMaskedEdit.MaskedEditTabNavigation.NextControl
        '
        'cboC3_NumDep
        '
        Me.cboC3_NumDep.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cboC3_NumDep.Font = New System.Drawing.Font("Courier New", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cboC3_NumDep.FormattingEnabled = True
        Me.cboC3_NumDep.Location = New System.Drawing.Point(306, 76)
        Me.cboC3_NumDep.Name = "cboC3_NumDep"
        Me.cboC3_NumDep.Size = New System.Drawing.Size(41, 23)
        Me.cboC3_NumDep.TabIndex = 11
        '
        'txtC3OtherDed_F_TXT
        '
        Me.txtC3OtherDed_F_TXT.Font = New System.Drawing.Font("Courier New", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtC3OtherDed_F_TXT.Location = New System.Drawing.Point(163, 539)
        Me.txtC3OtherDed_F_TXT.Name = "txtC3OtherDed_F_TXT"
        Me.txtC3OtherDed_F_TXT.Size = New System.Drawing.Size(139, 21)
        Me.txtC3OtherDed_F_TXT.TabIndex = 68
        '
        'txtC3OtherDed_J_TXT
        '
        Me.txtC3OtherDed_J_TXT.Font = New System.Drawing.Font("Courier New", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtC3OtherDed_J_TXT.Location = New System.Drawing.Point(92, 646)
        Me.txtC3OtherDed_J_TXT.Name = "txtC3OtherDed_J_TXT"
        Me.txtC3OtherDed_J_TXT.Size = New System.Drawing.Size(205, 21)
        Me.txtC3OtherDed_J_TXT.TabIndex = 85
        '
        'txtC3TaxDed_I_TXT
        '
        Me.txtC3TaxDed_I_TXT.Font = New System.Drawing.Font("Courier New", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtC3TaxDed_I_TXT.Location = New System.Drawing.Point(33, 313)
        Me.txtC3TaxDed_I_TXT.Name = "txtC3TaxDed_I_TXT"
        Me.txtC3TaxDed_I_TXT.Size = New System.Drawing.Size(264, 21)
        Me.txtC3TaxDed_I_TXT.TabIndex = 38
        '
        'txtC3TaxDed_H_TXT
        '
        Me.txtC3TaxDed_H_TXT.Font = New System.Drawing.Font("Courier New", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtC3TaxDed_H_TXT.Location = New System.Drawing.Point(33, 286)
        Me.txtC3TaxDed_H_TXT.Name = "txtC3TaxDed_H_TXT"
        Me.txtC3TaxDed_H_TXT.Size = New System.Drawing.Size(264, 21)
        Me.txtC3TaxDed_H_TXT.TabIndex = 34
        '
        'chkC3OtherDed_J_Flag
        '
        Me.chkC3OtherDed_J_Flag.AutoSize = True
        Me.chkC3OtherDed_J_Flag.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.chkC3OtherDed_J_Flag.Location = New System.Drawing.Point(447, 648)
        Me.chkC3OtherDed_J_Flag.Name = "chkC3OtherDed_J_Flag"
        Me.chkC3OtherDed_J_Flag.Size = New System.Drawing.Size(15, 14)
        Me.chkC3OtherDed_J_Flag.TabIndex = 87
        Me.chkC3OtherDed_J_Flag.TabStop = False
        Me.chkC3OtherDed_J_Flag.UseVisualStyleBackColor = True
        '
        'chkC3OtherDed_I_Flag
        '
        Me.chkC3OtherDed_I_Flag.AutoSize = True
        Me.chkC3OtherDed_I_Flag.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.chkC3OtherDed_I_Flag.Location = New System.Drawing.Point(447, 621)
        Me.chkC3OtherDed_I_Flag.Name = "chkC3OtherDed_I_Flag"
        Me.chkC3OtherDed_I_Flag.Size = New System.Drawing.Size(15, 14)
        Me.chkC3OtherDed_I_Flag.TabIndex = 82
        Me.chkC3OtherDed_I_Flag.TabStop = False
        Me.chkC3OtherDed_I_Flag.UseVisualStyleBackColor = True
        '
        'chkC3OtherDed_H_Flag
        '
        Me.chkC3OtherDed_H_Flag.AutoSize = True
        Me.chkC3OtherDed_H_Flag.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.chkC3OtherDed_H_Flag.Location = New System.Drawing.Point(447, 593)
        Me.chkC3OtherDed_H_Flag.Name = "chkC3OtherDed_H_Flag"
        Me.chkC3OtherDed_H_Flag.Size = New System.Drawing.Size(15, 14)
        Me.chkC3OtherDed_H_Flag.TabIndex = 78
        Me.chkC3OtherDed_H_Flag.TabStop = False
        Me.chkC3OtherDed_H_Flag.UseVisualStyleBackColor = True
        '
        'chkC3OtherDed_G_Flag
        '
        Me.chkC3OtherDed_G_Flag.AutoSize = True
        Me.chkC3OtherDed_G_Flag.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.chkC3OtherDed_G_Flag.Location = New System.Drawing.Point(447, 567)
        Me.chkC3OtherDed_G_Flag.Name = "chkC3OtherDed_G_Flag"
        Me.chkC3OtherDed_G_Flag.Size = New System.Drawing.Size(15, 14)
        Me.chkC3OtherDed_G_Flag.TabIndex = 74
        Me.chkC3OtherDed_G_Flag.TabStop = False
        Me.chkC3OtherDed_G_Flag.UseVisualStyleBackColor = True
        '
        'chkC3OtherDed_F_Flag
        '
        Me.chkC3OtherDed_F_Flag.AutoSize = True
        Me.chkC3OtherDed_F_Flag.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.chkC3OtherDed_F_Flag.Location = New System.Drawing.Point(447, 541)
        Me.chkC3OtherDed_F_Flag.Name = "chkC3OtherDed_F_Flag"
        Me.chkC3OtherDed_F_Flag.Size = New System.Drawing.Size(15, 14)
        Me.chkC3OtherDed_F_Flag.TabIndex = 70
        Me.chkC3OtherDed_F_Flag.TabStop = False
        Me.chkC3OtherDed_F_Flag.UseVisualStyleBackColor = True
        '
        'chkC3OtherDed_E_Flag
        '
        Me.chkC3OtherDed_E_Flag.AutoSize = True
        Me.chkC3OtherDed_E_Flag.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.chkC3OtherDed_E_Flag.Location = New System.Drawing.Point(447, 515)
        Me.chkC3OtherDed_E_Flag.Name = "chkC3OtherDed_E_Flag"
        Me.chkC3OtherDed_E_Flag.Size = New System.Drawing.Size(15, 14)
        Me.chkC3OtherDed_E_Flag.TabIndex = 65
        Me.chkC3OtherDed_E_Flag.TabStop = False
        Me.chkC3OtherDed_E_Flag.UseVisualStyleBackColor = True
        '
        'chkC3OtherDed_D_Flag
        '
        Me.chkC3OtherDed_D_Flag.AutoSize = True
        Me.chkC3OtherDed_D_Flag.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.chkC3OtherDed_D_Flag.Location = New System.Drawing.Point(447, 489)
        Me.chkC3OtherDed_D_Flag.Name = "chkC3OtherDed_D_Flag"
        Me.chkC3OtherDed_D_Flag.Size = New System.Drawing.Size(15, 14)
        Me.chkC3OtherDed_D_Flag.TabIndex = 61
        Me.chkC3OtherDed_D_Flag.TabStop = False
        Me.chkC3OtherDed_D_Flag.UseVisualStyleBackColor = True
        '
        'chkC3OtherDed_C_Flag
        '
        Me.chkC3OtherDed_C_Flag.AutoSize = True
        Me.chkC3OtherDed_C_Flag.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.chkC3OtherDed_C_Flag.Location = New System.Drawing.Point(447, 463)
        Me.chkC3OtherDed_C_Flag.Name = "chkC3OtherDed_C_Flag"
        Me.chkC3OtherDed_C_Flag.Size = New System.Drawing.Size(15, 14)
        Me.chkC3OtherDed_C_Flag.TabIndex = 57
        Me.chkC3OtherDed_C_Flag.TabStop = False
        Me.chkC3OtherDed_C_Flag.UseVisualStyleBackColor = True
        '
        'chkC3OtherDed_B_Flag
        '
        Me.chkC3OtherDed_B_Flag.AutoSize = True
        Me.chkC3OtherDed_B_Flag.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.chkC3OtherDed_B_Flag.Location = New System.Drawing.Point(447, 437)
        Me.chkC3OtherDed_B_Flag.Name = "chkC3OtherDed_B_Flag"
        Me.chkC3OtherDed_B_Flag.Size = New System.Drawing.Size(15, 14)
        Me.chkC3OtherDed_B_Flag.TabIndex = 53
        Me.chkC3OtherDed_B_Flag.TabStop = False
        Me.chkC3OtherDed_B_Flag.UseVisualStyleBackColor = True
        '
        'chkC3OtherDed_A_Flag
        '
        Me.chkC3OtherDed_A_Flag.AutoSize = True
        Me.chkC3OtherDed_A_Flag.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.chkC3OtherDed_A_Flag.Location = New System.Drawing.Point(447, 411)
        Me.chkC3OtherDed_A_Flag.Name = "chkC3OtherDed_A_Flag"
        Me.chkC3OtherDed_A_Flag.Size = New System.Drawing.Size(15, 14)
        Me.chkC3OtherDed_A_Flag.TabIndex = 49
        Me.chkC3OtherDed_A_Flag.TabStop = False
        Me.chkC3OtherDed_A_Flag.UseVisualStyleBackColor = True
        '
        'txtC3_Net_YTD_Comments
        '
        Me.txtC3_Net_YTD_Comments.Font = New System.Drawing.Font("Courier New", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtC3_Net_YTD_Comments.Location = New System.Drawing.Point(33, 779)
        Me.txtC3_Net_YTD_Comments.Multiline = True
        Me.txtC3_Net_YTD_Comments.Name = "txtC3_Net_YTD_Comments"
        Me.txtC3_Net_YTD_Comments.ScrollBars = System.Windows.Forms.ScrollBars.Vertical
        Me.txtC3_Net_YTD_Comments.Size = New System.Drawing.Size(365, 45)
        Me.txtC3_Net_YTD_Comments.TabIndex = 97
        '
        'txtC3OtherDed_J_Desc
        '
        Me.txtC3OtherDed_J_Desc.Font = New System.Drawing.Font("Courier New", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtC3OtherDed_J_Desc.Location = New System.Drawing.Point(470, 646)
        Me.txtC3OtherDed_J_Desc.Name = "txtC3OtherDed_J_Desc"
        Me.txtC3OtherDed_J_Desc.Size = New System.Drawing.Size(286, 21)
        Me.txtC3OtherDed_J_Desc.TabIndex = 88
        '
        'txtC3OtherDed_I_Desc
        '
        Me.txtC3OtherDed_I_Desc.Font = New System.Drawing.Font("Courier New", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtC3OtherDed_I_Desc.Location = New System.Drawing.Point(470, 618)
        Me.txtC3OtherDed_I_Desc.Name = "txtC3OtherDed_I_Desc"
        Me.txtC3OtherDed_I_Desc.Size = New System.Drawing.Size(286, 21)
        Me.txtC3OtherDed_I_Desc.TabIndex = 83
        '
        'txtC3OtherDed_H_Desc
        '
        Me.txtC3OtherDed_H_Desc.Font = New System.Drawing.Font("Courier New", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtC3OtherDed_H_Desc.Location = New System.Drawing.Point(470, 590)
        Me.txtC3OtherDed_H_Desc.Name = "txtC3OtherDed_H_Desc"
        Me.txtC3OtherDed_H_Desc.Size = New System.Drawing.Size(286, 21)
        Me.txtC3OtherDed_H_Desc.TabIndex = 79
        '
        'txtC3OtherDed_G_Desc
        '
        Me.txtC3OtherDed_G_Desc.Font = New System.Drawing.Font("Courier New", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtC3OtherDed_G_Desc.Location = New System.Drawing.Point(470, 564)
        Me.txtC3OtherDed_G_Desc.Name = "txtC3OtherDed_G_Desc"
        Me.txtC3OtherDed_G_Desc.Size = New System.Drawing.Size(286, 21)
        Me.txtC3OtherDed_G_Desc.TabIndex = 75
        '
        'txtC3OtherDed_F_Desc
        '
        Me.txtC3OtherDed_F_Desc.Font = New System.Drawing.Font("Courier New", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtC3OtherDed_F_Desc.Location = New System.Drawing.Point(470, 538)
        Me.txtC3OtherDed_F_Desc.Name = "txtC3OtherDed_F_Desc"
        Me.txtC3OtherDed_F_Desc.Size = New System.Drawing.Size(286, 21)
        Me.txtC3OtherDed_F_Desc.TabIndex = 71
        '
        'txtC3OtherDed_E_Desc
        '
        Me.txtC3OtherDed_E_Desc.Font = New System.Drawing.Font("Courier New", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtC3OtherDed_E_Desc.Location = New System.Drawing.Point(470, 512)
        Me.txtC3OtherDed_E_Desc.Name = "txtC3OtherDed_E_Desc"
        Me.txtC3OtherDed_E_Desc.Size = New System.Drawing.Size(286, 21)
        Me.txtC3OtherDed_E_Desc.TabIndex = 66
        '
        'txtC3OtherDed_D_Desc
        '
        Me.txtC3OtherDed_D_Desc.Font = New System.Drawing.Font("Courier New", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtC3OtherDed_D_Desc.Location = New System.Drawing.Point(470, 486)
        Me.txtC3OtherDed_D_Desc.Name = "txtC3OtherDed_D_Desc"
        Me.txtC3OtherDed_D_Desc.Size = New System.Drawing.Size(286, 21)
        Me.txtC3OtherDed_D_Desc.TabIndex = 62
        '
        'txtC3OtherDed_C_Desc
        '
        Me.txtC3OtherDed_C_Desc.Font = New System.Drawing.Font("Courier New", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtC3OtherDed_C_Desc.Location = New System.Drawing.Point(470, 460)
        Me.txtC3OtherDed_C_Desc.Name = "txtC3OtherDed_C_Desc"
        Me.txtC3OtherDed_C_Desc.Size = New System.Drawing.Size(286, 21)
        Me.txtC3OtherDed_C_Desc.TabIndex = 58
        '
        'txtC3OtherDed_B_Desc
        '
        Me.txtC3OtherDed_B_Desc.Font = New System.Drawing.Font("Courier New", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtC3OtherDed_B_Desc.Location = New System.Drawing.Point(470, 434)
        Me.txtC3OtherDed_B_Desc.Name = "txtC3OtherDed_B_Desc"
        Me.txtC3OtherDed_B_Desc.Size = New System.Drawing.Size(286, 21)
        Me.txtC3OtherDed_B_Desc.TabIndex = 54
        '
        'txtC3OtherDed_A_Desc
        '
        Me.txtC3OtherDed_A_Desc.Font = New System.Drawing.Font("Courier New", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtC3OtherDed_A_Desc.Location = New System.Drawing.Point(470, 408)
        Me.txtC3OtherDed_A_Desc.Name = "txtC3OtherDed_A_Desc"
        Me.txtC3OtherDed_A_Desc.Size = New System.Drawing.Size(286, 21)
        Me.txtC3OtherDed_A_Desc.TabIndex = 50
        '
        'txtC3TaxDed_I_Desc
        '
        Me.txtC3TaxDed_I_Desc.Font = New System.Drawing.Font("Courier New", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtC3TaxDed_I_Desc.Location = New System.Drawing.Point(447, 313)
        Me.txtC3TaxDed_I_Desc.Name = "txtC3TaxDed_I_Desc"
        Me.txtC3TaxDed_I_Desc.Size = New System.Drawing.Size(310, 21)
        Me.txtC3TaxDed_I_Desc.TabIndex = 40
        '
        'txtC3TaxDed_H_Desc
        '
        Me.txtC3TaxDed_H_Desc.Font = New System.Drawing.Font("Courier New", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtC3TaxDed_H_Desc.Location = New System.Drawing.Point(447, 286)
        Me.txtC3TaxDed_H_Desc.Name = "txtC3TaxDed_H_Desc"
        Me.txtC3TaxDed_H_Desc.Size = New System.Drawing.Size(310, 21)
        Me.txtC3TaxDed_H_Desc.TabIndex = 36
        '
        'txtC3TaxDed_G_Desc
        '
        Me.txtC3TaxDed_G_Desc.Font = New System.Drawing.Font("Courier New", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtC3TaxDed_G_Desc.Location = New System.Drawing.Point(447, 260)
        Me.txtC3TaxDed_G_Desc.Name = "txtC3TaxDed_G_Desc"
        Me.txtC3TaxDed_G_Desc.Size = New System.Drawing.Size(310, 21)
        Me.txtC3TaxDed_G_Desc.TabIndex = 32
        '
        'txtC3TaxDed_F_Desc
        '
        Me.txtC3TaxDed_F_Desc.Font = New System.Drawing.Font("Courier New", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtC3TaxDed_F_Desc.Location = New System.Drawing.Point(447, 234)
        Me.txtC3TaxDed_F_Desc.Name = "txtC3TaxDed_F_Desc"
        Me.txtC3TaxDed_F_Desc.Size = New System.Drawing.Size(310, 21)
        Me.txtC3TaxDed_F_Desc.TabIndex = 29
        '
        'txtC3TaxDed_E_Desc
        '
        Me.txtC3TaxDed_E_Desc.Font = New System.Drawing.Font("Courier New", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtC3TaxDed_E_Desc.Location = New System.Drawing.Point(447, 208)
        Me.txtC3TaxDed_E_Desc.Name = "txtC3TaxDed_E_Desc"
        Me.txtC3TaxDed_E_Desc.Size = New System.Drawing.Size(310, 21)
        Me.txtC3TaxDed_E_Desc.TabIndex = 26
        '
        'txtC3TaxDed_D_Desc
        '
        Me.txtC3TaxDed_D_Desc.Font = New System.Drawing.Font("Courier New", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtC3TaxDed_D_Desc.Location = New System.Drawing.Point(447, 182)
        Me.txtC3TaxDed_D_Desc.Name = "txtC3TaxDed_D_Desc"
        Me.txtC3TaxDed_D_Desc.Size = New System.Drawing.Size(310, 21)
        Me.txtC3TaxDed_D_Desc.TabIndex = 23
        '
        'txtC3TaxDed_C_Desc
        '
        Me.txtC3TaxDed_C_Desc.Font = New System.Drawing.Font("Courier New", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtC3TaxDed_C_Desc.Location = New System.Drawing.Point(447, 156)
        Me.txtC3TaxDed_C_Desc.Name = "txtC3TaxDed_C_Desc"
        Me.txtC3TaxDed_C_Desc.Size = New System.Drawing.Size(310, 21)
        Me.txtC3TaxDed_C_Desc.TabIndex = 20
        '
        'txtC3TaxDed_B_Desc
        '
        Me.txtC3TaxDed_B_Desc.Font = New System.Drawing.Font("Courier New", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtC3TaxDed_B_Desc.Location = New System.Drawing.Point(447, 130)
        Me.txtC3TaxDed_B_Desc.Name = "txtC3TaxDed_B_Desc"
        Me.txtC3TaxDed_B_Desc.Size = New System.Drawing.Size(310, 21)
        Me.txtC3TaxDed_B_Desc.TabIndex = 17
        '
        'txtC3TaxDed_A_Desc
        '
        Me.txtC3TaxDed_A_Desc.Font = New System.Drawing.Font("Courier New", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtC3TaxDed_A_Desc.Location = New System.Drawing.Point(447, 104)
        Me.txtC3TaxDed_A_Desc.Name = "txtC3TaxDed_A_Desc"
        Me.txtC3TaxDed_A_Desc.Size = New System.Drawing.Size(310, 21)
        Me.txtC3TaxDed_A_Desc.TabIndex = 14
        '
        'Label40
        '
        Me.Label40.AutoSize = True
        Me.Label40.Location = New System.Drawing.Point(19, 620)
        Me.Label40.Name = "Label40"
        Me.Label40.Size = New System.Drawing.Size(214, 15)
        Me.Label40.TabIndex = 80
        Me.Label40.Text = "i. Medical Reimbursement (flex fund)"
        '
        'Label28
        '
        Me.Label28.AutoSize = True
        Me.Label28.Location = New System.Drawing.Point(19, 647)
        Me.Label28.Name = "Label28"
        Me.Label28.Size = New System.Drawing.Size(51, 15)
        Me.Label28.TabIndex = 84
        Me.Label28.Text = "j. Other:"
        '
        'Label3
        '
        Me.Label3.AutoSize = True
        Me.Label3.Location = New System.Drawing.Point(19, 314)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(13, 15)
        Me.Label3.TabIndex = 37
        Me.Label3.Text = "i."
        '
        'Label39
        '
        Me.Label39.AutoSize = True
        Me.Label39.Location = New System.Drawing.Point(19, 592)
        Me.Label39.Name = "Label39"
        Me.Label39.Size = New System.Drawing.Size(112, 15)
        Me.Label39.TabIndex = 76
        Me.Label39.Text = "h. Wage Execution"
        '
        'Label27
        '
        Me.Label27.AutoSize = True
        Me.Label27.Location = New System.Drawing.Point(19, 287)
        Me.Label27.Name = "Label27"
        Me.Label27.Size = New System.Drawing.Size(17, 15)
        Me.Label27.TabIndex = 33
        Me.Label27.Text = "h."
        '
        'Label49
        '
        Me.Label49.AutoSize = True
        Me.Label49.Location = New System.Drawing.Point(421, 392)
        Me.Label49.Name = "Label49"
        Me.Label49.Size = New System.Drawing.Size(67, 15)
        Me.Label49.TabIndex = 46
        Me.Label49.Text = "Mandatory"
        '
        'Label38
        '
        Me.Label38.AutoSize = True
        Me.Label38.Location = New System.Drawing.Point(19, 566)
        Me.Label38.Name = "Label38"
        Me.Label38.Size = New System.Drawing.Size(60, 15)
        Me.Label38.TabIndex = 72
        Me.Label38.Text = "g. Charity"
        '
        'Label26
        '
        Me.Label26.AutoSize = True
        Me.Label26.Location = New System.Drawing.Point(18, 261)
        Me.Label26.Name = "Label26"
        Me.Label26.Size = New System.Drawing.Size(254, 15)
        Me.Label26.TabIndex = 30
        Me.Label26.Text = "g. Est tax payment in excess of withholding "
        '
        'dtpC3_To
        '
        Me.dtpC3_To.Font = New System.Drawing.Font("Courier New", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.dtpC3_To.Format = System.Windows.Forms.DateTimePickerFormat.[Short]
        Me.dtpC3_To.Location = New System.Drawing.Point(646, 18)
        Me.dtpC3_To.Name = "dtpC3_To"
        Me.dtpC3_To.ShowCheckBox = True
        Me.dtpC3_To.Size = New System.Drawing.Size(113, 21)
        Me.dtpC3_To.TabIndex = 5
        '
        'Label37
        '
        Me.Label37.AutoSize = True
        Me.Label37.Location = New System.Drawing.Point(19, 540)
        Me.Label37.Name = "Label37"
        Me.Label37.Size = New System.Drawing.Size(140, 15)
        Me.Label37.TabIndex = 67
        Me.Label37.Text = "f. Other Plans -- Specify"
        '
        'Label44
        '
        Me.Label44.AutoSize = True
        Me.Label44.Location = New System.Drawing.Point(30, 751)
        Me.Label44.Name = "Label44"
        Me.Label44.Size = New System.Drawing.Size(246, 15)
        Me.Label44.TabIndex = 95
        Me.Label44.Text = "NET AVERAGE EARNED INCOME PER WEEK"
        '
        'Label25
        '
        Me.Label25.AutoSize = True
        Me.Label25.Location = New System.Drawing.Point(19, 235)
        Me.Label25.Name = "Label25"
        Me.Label25.Size = New System.Drawing.Size(73, 15)
        Me.Label25.TabIndex = 27
        Me.Label25.Text = "f. S.U.I/S.D.I."
        '
        'Label43
        '
        Me.Label43.AutoSize = True
        Me.Label43.Location = New System.Drawing.Point(31, 727)
        Me.Label43.Name = "Label43"
        Me.Label43.Size = New System.Drawing.Size(254, 15)
        Me.Label43.TabIndex = 93
        Me.Label43.Text = "NET AVERAGE EARNED INCOME PER MONTH"
        '
        'dtpC3_From
        '
        Me.dtpC3_From.Font = New System.Drawing.Font("Courier New", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.dtpC3_From.Format = System.Windows.Forms.DateTimePickerFormat.[Short]
        Me.dtpC3_From.Location = New System.Drawing.Point(504, 18)
        Me.dtpC3_From.Name = "dtpC3_From"
        Me.dtpC3_From.ShowCheckBox = True
        Me.dtpC3_From.Size = New System.Drawing.Size(113, 21)
        Me.dtpC3_From.TabIndex = 3
        '
        'Label42
        '
        Me.Label42.AutoSize = True
        Me.Label42.Location = New System.Drawing.Point(9, 699)
        Me.Label42.Name = "Label42"
        Me.Label42.Size = New System.Drawing.Size(226, 15)
        Me.Label42.TabIndex = 91
        Me.Label42.Text = "&5. NET YEAR-TO-DATE EARNED INCOME"
        '
        'Label31
        '
        Me.Label31.AutoSize = True
        Me.Label31.Location = New System.Drawing.Point(9, 393)
        Me.Label31.Name = "Label31"
        Me.Label31.Size = New System.Drawing.Size(136, 15)
        Me.Label31.TabIndex = 45
        Me.Label31.Text = "&4. OTHER DEDUCTIONS"
        '
        'Label41
        '
        Me.Label41.AutoSize = True
        Me.Label41.Location = New System.Drawing.Point(128, 673)
        Me.Label41.Name = "Label41"
        Me.Label41.Size = New System.Drawing.Size(45, 15)
        Me.Label41.TabIndex = 89
        Me.Label41.Text = "TOTAL"
        '
        'Label30
        '
        Me.Label30.AutoSize = True
        Me.Label30.Location = New System.Drawing.Point(9, 365)
        Me.Label30.Name = "Label30"
        Me.Label30.Size = New System.Drawing.Size(193, 15)
        Me.Label30.TabIndex = 43
        Me.Label30.Text = "&3. GROSS INCOME NET OF TAXES"
        '
        'Label29
        '
        Me.Label29.AutoSize = True
        Me.Label29.Location = New System.Drawing.Point(128, 340)
        Me.Label29.Name = "Label29"
        Me.Label29.Size = New System.Drawing.Size(45, 15)
        Me.Label29.TabIndex = 41
        Me.Label29.Text = "TOTAL"
        '
        'Label36
        '
        Me.Label36.AutoSize = True
        Me.Label36.Location = New System.Drawing.Point(19, 514)
        Me.Label36.Name = "Label36"
        Me.Label36.Size = New System.Drawing.Size(160, 15)
        Me.Label36.TabIndex = 63
        Me.Label36.Text = "e. Pension/Retirement Plan"
        '
        'Label24
        '
        Me.Label24.AutoSize = True
        Me.Label24.Location = New System.Drawing.Point(19, 209)
        Me.Label24.Name = "Label24"
        Me.Label24.Size = New System.Drawing.Size(73, 15)
        Me.Label24.TabIndex = 24
        Me.Label24.Text = "e. Medicare"
        '
        'Label17
        '
        Me.Label17.AutoSize = True
        Me.Label17.Location = New System.Drawing.Point(620, 21)
        Me.Label17.Name = "Label17"
        Me.Label17.Size = New System.Drawing.Size(21, 15)
        Me.Label17.TabIndex = 4
        Me.Label17.Text = "To"
        '
        'Label35
        '
        Me.Label35.AutoSize = True
        Me.Label35.Location = New System.Drawing.Point(19, 488)
        Me.Label35.Name = "Label35"
        Me.Label35.Size = New System.Drawing.Size(91, 15)
        Me.Label35.TabIndex = 59
        Me.Label35.Text = "d. 401(k) Plans"
        '
        'Label23
        '
        Me.Label23.AutoSize = True
        Me.Label23.Location = New System.Drawing.Point(19, 183)
        Me.Label23.Name = "Label23"
        Me.Label23.Size = New System.Drawing.Size(45, 15)
        Me.Label23.TabIndex = 21
        Me.Label23.Text = "d. FICA"
        '
        'Label16
        '
        Me.Label16.AutoSize = True
        Me.Label16.Location = New System.Drawing.Point(467, 21)
        Me.Label16.Name = "Label16"
        Me.Label16.Size = New System.Drawing.Size(36, 15)
        Me.Label16.TabIndex = 2
        Me.Label16.Text = "From"
        '
        'ucaC3OtherDed_J_Amt
        '
        Me.ucaC3OtherDed_J_Amt.BackColor = System.Drawing.Color.Transparent
        Me.ucaC3OtherDed_J_Amt.Font = New System.Drawing.Font("Courier New", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ucaC3OtherDed_J_Amt.Location = New System.Drawing.Point(303, 643)
        Me.ucaC3OtherDed_J_Amt.Name = "ucaC3OtherDed_J_Amt"
        Me.ucaC3OtherDed_J_Amt.ShowCalc = True
        Me.ucaC3OtherDed_J_Amt.ShowHelp = True
        Me.ucaC3OtherDed_J_Amt.Size = New System.Drawing.Size(114, 32)
        Me.ucaC3OtherDed_J_Amt.TabIndex = 86
        '
        'ucaC3OtherDed_I_Amt
        '
        Me.ucaC3OtherDed_I_Amt.BackColor = System.Drawing.Color.Transparent
        Me.ucaC3OtherDed_I_Amt.Font = New System.Drawing.Font("Courier New", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ucaC3OtherDed_I_Amt.Location = New System.Drawing.Point(303, 615)
        Me.ucaC3OtherDed_I_Amt.Name = "ucaC3OtherDed_I_Amt"
        Me.ucaC3OtherDed_I_Amt.ShowCalc = True
        Me.ucaC3OtherDed_I_Amt.ShowHelp = True
        Me.ucaC3OtherDed_I_Amt.Size = New System.Drawing.Size(114, 32)
        Me.ucaC3OtherDed_I_Amt.TabIndex = 81
        '
        'ucaC3TaxDed_I_Amt
        '
        Me.ucaC3TaxDed_I_Amt.BackColor = System.Drawing.Color.Transparent
        Me.ucaC3TaxDed_I_Amt.Font = New System.Drawing.Font("Courier New", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ucaC3TaxDed_I_Amt.Location = New System.Drawing.Point(303, 310)
        Me.ucaC3TaxDed_I_Amt.Name = "ucaC3TaxDed_I_Amt"
        Me.ucaC3TaxDed_I_Amt.ShowCalc = True
        Me.ucaC3TaxDed_I_Amt.ShowHelp = True
        Me.ucaC3TaxDed_I_Amt.Size = New System.Drawing.Size(114, 32)
        Me.ucaC3TaxDed_I_Amt.TabIndex = 39
        '
        'ucaC3OtherDed_H_Amt
        '
        Me.ucaC3OtherDed_H_Amt.BackColor = System.Drawing.Color.Transparent
        Me.ucaC3OtherDed_H_Amt.Font = New System.Drawing.Font("Courier New", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ucaC3OtherDed_H_Amt.Location = New System.Drawing.Point(303, 587)
        Me.ucaC3OtherDed_H_Amt.Name = "ucaC3OtherDed_H_Amt"
        Me.ucaC3OtherDed_H_Amt.ShowCalc = True
        Me.ucaC3OtherDed_H_Amt.ShowHelp = True
        Me.ucaC3OtherDed_H_Amt.Size = New System.Drawing.Size(114, 32)
        Me.ucaC3OtherDed_H_Amt.TabIndex = 77
        '
        'ucaC3TaxDed_H_Amt
        '
        Me.ucaC3TaxDed_H_Amt.BackColor = System.Drawing.Color.Transparent
        Me.ucaC3TaxDed_H_Amt.Font = New System.Drawing.Font("Courier New", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ucaC3TaxDed_H_Amt.Location = New System.Drawing.Point(303, 282)
        Me.ucaC3TaxDed_H_Amt.Name = "ucaC3TaxDed_H_Amt"
        Me.ucaC3TaxDed_H_Amt.ShowCalc = True
        Me.ucaC3TaxDed_H_Amt.ShowHelp = True
        Me.ucaC3TaxDed_H_Amt.Size = New System.Drawing.Size(114, 32)
        Me.ucaC3TaxDed_H_Amt.TabIndex = 35
        '
        'Label34
        '
        Me.Label34.AutoSize = True
        Me.Label34.Location = New System.Drawing.Point(19, 462)
        Me.Label34.Name = "Label34"
        Me.Label34.Size = New System.Drawing.Size(84, 15)
        Me.Label34.TabIndex = 55
        Me.Label34.Text = "c. Union Dues"
        '
        'Label22
        '
        Me.Label22.AutoSize = True
        Me.Label22.Location = New System.Drawing.Point(19, 157)
        Me.Label22.Name = "Label22"
        Me.Label22.Size = New System.Drawing.Size(168, 15)
        Me.Label22.TabIndex = 18
        Me.Label22.Text = "c. Other State Income Taxes"
        '
        'ucaC3OtherDed_G_Amt
        '
        Me.ucaC3OtherDed_G_Amt.BackColor = System.Drawing.Color.Transparent
        Me.ucaC3OtherDed_G_Amt.Font = New System.Drawing.Font("Courier New", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ucaC3OtherDed_G_Amt.Location = New System.Drawing.Point(303, 561)
        Me.ucaC3OtherDed_G_Amt.Name = "ucaC3OtherDed_G_Amt"
        Me.ucaC3OtherDed_G_Amt.ShowCalc = True
        Me.ucaC3OtherDed_G_Amt.ShowHelp = True
        Me.ucaC3OtherDed_G_Amt.Size = New System.Drawing.Size(114, 32)
        Me.ucaC3OtherDed_G_Amt.TabIndex = 73
        '
        'ucaC3TaxDed_G_Amt
        '
        Me.ucaC3TaxDed_G_Amt.BackColor = System.Drawing.Color.Transparent
        Me.ucaC3TaxDed_G_Amt.Font = New System.Drawing.Font("Courier New", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ucaC3TaxDed_G_Amt.Location = New System.Drawing.Point(303, 256)
        Me.ucaC3TaxDed_G_Amt.Name = "ucaC3TaxDed_G_Amt"
        Me.ucaC3TaxDed_G_Amt.ShowCalc = True
        Me.ucaC3TaxDed_G_Amt.ShowHelp = True
        Me.ucaC3TaxDed_G_Amt.Size = New System.Drawing.Size(114, 32)
        Me.ucaC3TaxDed_G_Amt.TabIndex = 31
        '
        'ucaC3OtherDed_F_Amt
        '
        Me.ucaC3OtherDed_F_Amt.BackColor = System.Drawing.Color.Transparent
        Me.ucaC3OtherDed_F_Amt.Font = New System.Drawing.Font("Courier New", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ucaC3OtherDed_F_Amt.Location = New System.Drawing.Point(303, 535)
        Me.ucaC3OtherDed_F_Amt.Name = "ucaC3OtherDed_F_Amt"
        Me.ucaC3OtherDed_F_Amt.ShowCalc = True
        Me.ucaC3OtherDed_F_Amt.ShowHelp = True
        Me.ucaC3OtherDed_F_Amt.Size = New System.Drawing.Size(114, 32)
        Me.ucaC3OtherDed_F_Amt.TabIndex = 69
        '
        'Label18
        '
        Me.Label18.AutoSize = True
        Me.Label18.Location = New System.Drawing.Point(7, 61)
        Me.Label18.Name = "Label18"
        Me.Label18.Size = New System.Drawing.Size(120, 15)
        Me.Label18.TabIndex = 6
        Me.Label18.Text = "&2. TAX DEDUCTIONS"
        '
        'Label33
        '
        Me.Label33.AutoSize = True
        Me.Label33.Location = New System.Drawing.Point(19, 436)
        Me.Label33.Name = "Label33"
        Me.Label33.Size = New System.Drawing.Size(101, 15)
        Me.Label33.TabIndex = 51
        Me.Label33.Text = "b. Life Insurance"
        '
        'ucaC3TaxDed_F_Amt
        '
        Me.ucaC3TaxDed_F_Amt.BackColor = System.Drawing.Color.Transparent
        Me.ucaC3TaxDed_F_Amt.Font = New System.Drawing.Font("Courier New", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ucaC3TaxDed_F_Amt.Location = New System.Drawing.Point(303, 230)
        Me.ucaC3TaxDed_F_Amt.Name = "ucaC3TaxDed_F_Amt"
        Me.ucaC3TaxDed_F_Amt.ShowCalc = True
        Me.ucaC3TaxDed_F_Amt.ShowHelp = True
        Me.ucaC3TaxDed_F_Amt.Size = New System.Drawing.Size(114, 32)
        Me.ucaC3TaxDed_F_Amt.TabIndex = 28
        '
        'ucaC3OtherDed_E_Amt
        '
        Me.ucaC3OtherDed_E_Amt.BackColor = System.Drawing.Color.Transparent
        Me.ucaC3OtherDed_E_Amt.Font = New System.Drawing.Font("Courier New", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ucaC3OtherDed_E_Amt.Location = New System.Drawing.Point(303, 509)
        Me.ucaC3OtherDed_E_Amt.Name = "ucaC3OtherDed_E_Amt"
        Me.ucaC3OtherDed_E_Amt.ShowCalc = True
        Me.ucaC3OtherDed_E_Amt.ShowHelp = True
        Me.ucaC3OtherDed_E_Amt.Size = New System.Drawing.Size(114, 32)
        Me.ucaC3OtherDed_E_Amt.TabIndex = 64
        '
        'Label21
        '
        Me.Label21.AutoSize = True
        Me.Label21.Location = New System.Drawing.Point(19, 131)
        Me.Label21.Name = "Label21"
        Me.Label21.Size = New System.Drawing.Size(124, 15)
        Me.Label21.TabIndex = 15
        Me.Label21.Text = "b. N.J. Income Taxes"
        '
        'ucaC3TaxDed_E_Amt
        '
        Me.ucaC3TaxDed_E_Amt.BackColor = System.Drawing.Color.Transparent
        Me.ucaC3TaxDed_E_Amt.Font = New System.Drawing.Font("Courier New", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ucaC3TaxDed_E_Amt.Location = New System.Drawing.Point(303, 204)
        Me.ucaC3TaxDed_E_Amt.Name = "ucaC3TaxDed_E_Amt"
        Me.ucaC3TaxDed_E_Amt.ShowCalc = True
        Me.ucaC3TaxDed_E_Amt.ShowHelp = True
        Me.ucaC3TaxDed_E_Amt.Size = New System.Drawing.Size(114, 32)
        Me.ucaC3TaxDed_E_Amt.TabIndex = 25
        '
        'ucaC3OtherDed_D_Amt
        '
        Me.ucaC3OtherDed_D_Amt.BackColor = System.Drawing.Color.Transparent
        Me.ucaC3OtherDed_D_Amt.Font = New System.Drawing.Font("Courier New", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ucaC3OtherDed_D_Amt.Location = New System.Drawing.Point(303, 483)
        Me.ucaC3OtherDed_D_Amt.Name = "ucaC3OtherDed_D_Amt"
        Me.ucaC3OtherDed_D_Amt.ShowCalc = True
        Me.ucaC3OtherDed_D_Amt.ShowHelp = True
        Me.ucaC3OtherDed_D_Amt.Size = New System.Drawing.Size(114, 32)
        Me.ucaC3OtherDed_D_Amt.TabIndex = 60
        '
        'Label15
        '
        Me.Label15.AutoSize = True
        Me.Label15.Location = New System.Drawing.Point(5, 19)
        Me.Label15.Name = "Label15"
        Me.Label15.Size = New System.Drawing.Size(161, 15)
        Me.Label15.TabIndex = 0
        Me.Label15.Text = "&1. GROSS EARNED INCOME:"
        '
        'Label32
        '
        Me.Label32.AutoSize = True
        Me.Label32.Location = New System.Drawing.Point(19, 410)
        Me.Label32.Name = "Label32"
        Me.Label32.Size = New System.Drawing.Size(210, 15)
        Me.Label32.TabIndex = 47
        Me.Label32.Text = "a. Hospitalization/Medical Insurance"
        '
        'ucaC3TaxDed_D_Amt
        '
        Me.ucaC3TaxDed_D_Amt.BackColor = System.Drawing.Color.Transparent
        Me.ucaC3TaxDed_D_Amt.Font = New System.Drawing.Font("Courier New", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ucaC3TaxDed_D_Amt.Location = New System.Drawing.Point(303, 178)
        Me.ucaC3TaxDed_D_Amt.Name = "ucaC3TaxDed_D_Amt"
        Me.ucaC3TaxDed_D_Amt.ShowCalc = True
        Me.ucaC3TaxDed_D_Amt.ShowHelp = True
        Me.ucaC3TaxDed_D_Amt.Size = New System.Drawing.Size(114, 32)
        Me.ucaC3TaxDed_D_Amt.TabIndex = 22
        '
        'ucaC3OtherDed_C_Amt
        '
        Me.ucaC3OtherDed_C_Amt.BackColor = System.Drawing.Color.Transparent
        Me.ucaC3OtherDed_C_Amt.Font = New System.Drawing.Font("Courier New", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ucaC3OtherDed_C_Amt.Location = New System.Drawing.Point(303, 457)
        Me.ucaC3OtherDed_C_Amt.Name = "ucaC3OtherDed_C_Amt"
        Me.ucaC3OtherDed_C_Amt.ShowCalc = True
        Me.ucaC3OtherDed_C_Amt.ShowHelp = True
        Me.ucaC3OtherDed_C_Amt.Size = New System.Drawing.Size(114, 32)
        Me.ucaC3OtherDed_C_Amt.TabIndex = 56
        '
        'Label20
        '
        Me.Label20.AutoSize = True
        Me.Label20.Location = New System.Drawing.Point(19, 105)
        Me.Label20.Name = "Label20"
        Me.Label20.Size = New System.Drawing.Size(151, 15)
        Me.Label20.TabIndex = 12
        Me.Label20.Text = "a. Federal  Income  Taxes"
        '
        'ucaC3TaxDed_C_Amt
        '
        Me.ucaC3TaxDed_C_Amt.BackColor = System.Drawing.Color.Transparent
        Me.ucaC3TaxDed_C_Amt.Font = New System.Drawing.Font("Courier New", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ucaC3TaxDed_C_Amt.Location = New System.Drawing.Point(303, 152)
        Me.ucaC3TaxDed_C_Amt.Name = "ucaC3TaxDed_C_Amt"
        Me.ucaC3TaxDed_C_Amt.ShowCalc = True
        Me.ucaC3TaxDed_C_Amt.ShowHelp = True
        Me.ucaC3TaxDed_C_Amt.Size = New System.Drawing.Size(114, 32)
        Me.ucaC3TaxDed_C_Amt.TabIndex = 19
        '
        'ucaC3OtherDed_B_Amt
        '
        Me.ucaC3OtherDed_B_Amt.BackColor = System.Drawing.Color.Transparent
        Me.ucaC3OtherDed_B_Amt.Font = New System.Drawing.Font("Courier New", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ucaC3OtherDed_B_Amt.Location = New System.Drawing.Point(303, 431)
        Me.ucaC3OtherDed_B_Amt.Name = "ucaC3OtherDed_B_Amt"
        Me.ucaC3OtherDed_B_Amt.ShowCalc = True
        Me.ucaC3OtherDed_B_Amt.ShowHelp = True
        Me.ucaC3OtherDed_B_Amt.Size = New System.Drawing.Size(114, 32)
        Me.ucaC3OtherDed_B_Amt.TabIndex = 52
        '
        'Label19
        '
        Me.Label19.AutoSize = True
        Me.Label19.Location = New System.Drawing.Point(19, 79)
        Me.Label19.Name = "Label19"
        Me.Label19.Size = New System.Drawing.Size(136, 15)
        Me.Label19.TabIndex = 10
        Me.Label19.Text = "Number of dependents"
        '
        'ucaC3TaxDed_B_Amt
        '
        Me.ucaC3TaxDed_B_Amt.BackColor = System.Drawing.Color.Transparent
        Me.ucaC3TaxDed_B_Amt.Font = New System.Drawing.Font("Courier New", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ucaC3TaxDed_B_Amt.Location = New System.Drawing.Point(303, 126)
        Me.ucaC3TaxDed_B_Amt.Name = "ucaC3TaxDed_B_Amt"
        Me.ucaC3TaxDed_B_Amt.ShowCalc = True
        Me.ucaC3TaxDed_B_Amt.ShowHelp = True
        Me.ucaC3TaxDed_B_Amt.Size = New System.Drawing.Size(114, 32)
        Me.ucaC3TaxDed_B_Amt.TabIndex = 16
        '
        'ucaC3OtherDed_A_Amt
        '
        Me.ucaC3OtherDed_A_Amt.BackColor = System.Drawing.Color.Transparent
        Me.ucaC3OtherDed_A_Amt.Font = New System.Drawing.Font("Courier New", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ucaC3OtherDed_A_Amt.Location = New System.Drawing.Point(303, 405)
        Me.ucaC3OtherDed_A_Amt.Name = "ucaC3OtherDed_A_Amt"
        Me.ucaC3OtherDed_A_Amt.ShowCalc = True
        Me.ucaC3OtherDed_A_Amt.ShowHelp = True
        Me.ucaC3OtherDed_A_Amt.Size = New System.Drawing.Size(114, 32)
        Me.ucaC3OtherDed_A_Amt.TabIndex = 48
        '
        'Label14
        '
        Me.Label14.Location = New System.Drawing.Point(525, 45)
        Me.Label14.Name = "Label14"
        Me.Label14.Size = New System.Drawing.Size(164, 35)
        Me.Label14.TabIndex = 8
        Me.Label14.Text = "Number of weeks for which income has been received:"
        '
        'ucaC3TaxDed_A_Amt
        '
        Me.ucaC3TaxDed_A_Amt.BackColor = System.Drawing.Color.Transparent
        Me.ucaC3TaxDed_A_Amt.Font = New System.Drawing.Font("Courier New", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ucaC3TaxDed_A_Amt.Location = New System.Drawing.Point(303, 100)
        Me.ucaC3TaxDed_A_Amt.Name = "ucaC3TaxDed_A_Amt"
        Me.ucaC3TaxDed_A_Amt.ShowCalc = True
        Me.ucaC3TaxDed_A_Amt.ShowHelp = True
        Me.ucaC3TaxDed_A_Amt.Size = New System.Drawing.Size(114, 32)
        Me.ucaC3TaxDed_A_Amt.TabIndex = 13
        '
        'ucaC3_GrossEarnedIncome
        '
        Me.ucaC3_GrossEarnedIncome.BackColor = System.Drawing.Color.Transparent
        Me.ucaC3_GrossEarnedIncome.Font = New System.Drawing.Font("Courier New", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ucaC3_GrossEarnedIncome.Location = New System.Drawing.Point(303, 17)
        Me.ucaC3_GrossEarnedIncome.Name = "ucaC3_GrossEarnedIncome"
        Me.ucaC3_GrossEarnedIncome.ShowCalc = True
        Me.ucaC3_GrossEarnedIncome.ShowHelp = True
        Me.ucaC3_GrossEarnedIncome.Size = New System.Drawing.Size(114, 32)
        Me.ucaC3_GrossEarnedIncome.TabIndex = 1
        '
        'uneC1_NetIncome_S
        '
        Appearance9.BackColor = System.Drawing.Color.Red
        Appearance9.BackColorDisabled = System.Drawing.Color.Red
        Appearance9.FontData.BoldAsString = "False"
        Appearance9.FontData.Name = "Courier New"
        Appearance9.ForeColorDisabled = System.Drawing.Color.White
        Me.uneC1_NetIncome_S.Appearance = Appearance9
        Me.uneC1_NetIncome_S.BackColor = System.Drawing.Color.Red
        Me.uneC1_NetIncome_S.Enabled = False
        Me.uneC1_NetIncome_S.Font = New System.Drawing.Font("Courier New", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.uneC1_NetIncome_S.FormatString = "#,##0;-#,##0"
        Me.uneC1_NetIncome_S.Location = New System.Drawing.Point(645, 135)
        Me.uneC1_NetIncome_S.MaskInput = "-nnn,nnn,nnn"
        Me.uneC1_NetIncome_S.Name = "uneC1_NetIncome_S"
        Me.uneC1_NetIncome_S.Nullable = True
        Me.uneC1_NetIncome_S.PromptChar = Global.Microsoft.VisualBasic.ChrW(32)
        Me.uneC1_NetIncome_S.Size = New System.Drawing.Size(92, 23)
        Me.uneC1_NetIncome_S.SpinButtonAlignment = Infragistics.Win.ButtonAlignment.Right
        Me.uneC1_NetIncome_S.TabIndex = 17
        Me.uneC1_NetIncome_S.TabNavigation = Infragistics.Win.UltraWinMaskedEdit.MaskedEditTabNavigation.NextControl
        Me.uneC1_NetIncome_S.Value = Nothing
        '
        'uneC1_NetIncome_Y
        '
        Appearance10.BackColor = System.Drawing.Color.Red
        Appearance10.BackColorDisabled = System.Drawing.Color.Red
        Appearance10.FontData.BoldAsString = "False"
        Appearance10.FontData.Name = "Courier New"
        Appearance10.ForeColorDisabled = System.Drawing.Color.White
        Me.uneC1_NetIncome_Y.Appearance = Appearance10
        Me.uneC1_NetIncome_Y.BackColor = System.Drawing.Color.Red
        Me.uneC1_NetIncome_Y.Enabled = False
        Me.uneC1_NetIncome_Y.Font = New System.Drawing.Font("Courier New", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.uneC1_NetIncome_Y.FormatString = "#,##0;-#,##0"
        Me.uneC1_NetIncome_Y.Location = New System.Drawing.Point(372, 135)
        Me.uneC1_NetIncome_Y.MaskInput = "-nnn,nnn,nnn"
        Me.uneC1_NetIncome_Y.Name = "uneC1_NetIncome_Y"
        Me.uneC1_NetIncome_Y.Nullable = True
        Me.uneC1_NetIncome_Y.PromptChar = Global.Microsoft.VisualBasic.ChrW(32)
        Me.uneC1_NetIncome_Y.Size = New System.Drawing.Size(92, 23)
        Me.uneC1_NetIncome_Y.SpinButtonAlignment = Infragistics.Win.ButtonAlignment.Right
        Me.uneC1_NetIncome_Y.TabIndex = 9
        Me.uneC1_NetIncome_Y.TabNavigation = Infragistics.Win.UltraWinMaskedEdit.MaskedEditTabNavigation.NextControl
        Me.uneC1_NetIncome_Y.Value = Nothing
        '
        'txtC2_Ded_Comments
        '
        Me.txtC2_Ded_Comments.Font = New System.Drawing.Font("Courier New", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtC2_Ded_Comments.Location = New System.Drawing.Point(73, 267)
        Me.txtC2_Ded_Comments.Multiline = True
        Me.txtC2_Ded_Comments.Name = "txtC2_Ded_Comments"
        Me.txtC2_Ded_Comments.ScrollBars = System.Windows.Forms.ScrollBars.Vertical
        Me.txtC2_Ded_Comments.Size = New System.Drawing.Size(683, 45)
        Me.txtC2_Ded_Comments.TabIndex = 25
        '
        'chkC2_Other_Ded
        '
        Me.chkC2_Other_Ded.AutoSize = True
        Me.chkC2_Other_Ded.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.chkC2_Other_Ded.Location = New System.Drawing.Point(325, 242)
        Me.chkC2_Other_Ded.Name = "chkC2_Other_Ded"
        Me.chkC2_Other_Ded.Size = New System.Drawing.Size(58, 19)
        Me.chkC2_Other_Ded.TabIndex = 21
        Me.chkC2_Other_Ded.Text = "Other"
        Me.chkC2_Other_Ded.UseVisualStyleBackColor = True
        '
        'chkC2_SUI_Ded
        '
        Me.chkC2_SUI_Ded.AutoSize = True
        Me.chkC2_SUI_Ded.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.chkC2_SUI_Ded.Location = New System.Drawing.Point(254, 242)
        Me.chkC2_SUI_Ded.Name = "chkC2_SUI_Ded"
        Me.chkC2_SUI_Ded.Size = New System.Drawing.Size(51, 19)
        Me.chkC2_SUI_Ded.TabIndex = 20
        Me.chkC2_SUI_Ded.Text = "S.U.I"
        Me.chkC2_SUI_Ded.UseVisualStyleBackColor = True
        '
        'chkC2_FICA_Ded
        '
        Me.chkC2_FICA_Ded.AutoSize = True
        Me.chkC2_FICA_Ded.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.chkC2_FICA_Ded.Location = New System.Drawing.Point(174, 242)
        Me.chkC2_FICA_Ded.Name = "chkC2_FICA_Ded"
        Me.chkC2_FICA_Ded.Size = New System.Drawing.Size(60, 19)
        Me.chkC2_FICA_Ded.TabIndex = 19
        Me.chkC2_FICA_Ded.Text = "F.I.C.A"
        Me.chkC2_FICA_Ded.UseVisualStyleBackColor = True
        '
        'chkC2_State_Ded
        '
        Me.chkC2_State_Ded.AutoSize = True
        Me.chkC2_State_Ded.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.chkC2_State_Ded.Location = New System.Drawing.Point(98, 242)
        Me.chkC2_State_Ded.Name = "chkC2_State_Ded"
        Me.chkC2_State_Ded.Size = New System.Drawing.Size(56, 19)
        Me.chkC2_State_Ded.TabIndex = 18
        Me.chkC2_State_Ded.Text = "State"
        Me.chkC2_State_Ded.UseVisualStyleBackColor = True
        '
        'chkC2_Fed_Ded
        '
        Me.chkC2_Fed_Ded.AutoSize = True
        Me.chkC2_Fed_Ded.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.chkC2_Fed_Ded.Location = New System.Drawing.Point(7, 242)
        Me.chkC2_Fed_Ded.Name = "chkC2_Fed_Ded"
        Me.chkC2_Fed_Ded.Size = New System.Drawing.Size(71, 19)
        Me.chkC2_Fed_Ded.TabIndex = 17
        Me.chkC2_Fed_Ded.Text = "Federal "
        Me.chkC2_Fed_Ded.UseVisualStyleBackColor = True
        '
        'Label13
        '
        Me.Label13.AutoSize = True
        Me.Label13.Location = New System.Drawing.Point(5, 223)
        Me.Label13.Name = "Label13"
        Me.Label13.Size = New System.Drawing.Size(327, 15)
        Me.Label13.TabIndex = 16
        Me.Label13.Text = "2. Deductions per week.  Check all types of withholdings:"
        '
        'txtC2_Bonus_Comments
        '
        Me.txtC2_Bonus_Comments.Font = New System.Drawing.Font("Courier New", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtC2_Bonus_Comments.Location = New System.Drawing.Point(87, 126)
        Me.txtC2_Bonus_Comments.Margin = New System.Windows.Forms.Padding(4)
        Me.txtC2_Bonus_Comments.Name = "txtC2_Bonus_Comments"
        Me.txtC2_Bonus_Comments.Size = New System.Drawing.Size(669, 21)
        Me.txtC2_Bonus_Comments.TabIndex = 13
        '
        'chkC1_OtherTaxReturn
        '
        Me.chkC1_OtherTaxReturn.AutoSize = True
        Me.chkC1_OtherTaxReturn.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.chkC1_OtherTaxReturn.Location = New System.Drawing.Point(602, 237)
        Me.chkC1_OtherTaxReturn.Name = "chkC1_OtherTaxReturn"
        Me.chkC1_OtherTaxReturn.Size = New System.Drawing.Size(58, 19)
        Me.chkC1_OtherTaxReturn.TabIndex = 28
        Me.chkC1_OtherTaxReturn.Text = "Other"
        Me.chkC1_OtherTaxReturn.UseVisualStyleBackColor = True
        '
        'chkC1_W2
        '
        Me.chkC1_W2.AutoSize = True
        Me.chkC1_W2.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.chkC1_W2.Location = New System.Drawing.Point(497, 237)
        Me.chkC1_W2.Name = "chkC1_W2"
        Me.chkC1_W2.Size = New System.Drawing.Size(49, 19)
        Me.chkC1_W2.TabIndex = 27
        Me.chkC1_W2.Text = "W-2"
        Me.chkC1_W2.UseVisualStyleBackColor = True
        '
        'chkC1_StateTaxReturn
        '
        Me.chkC1_StateTaxReturn.AutoSize = True
        Me.chkC1_StateTaxReturn.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.chkC1_StateTaxReturn.Location = New System.Drawing.Point(320, 237)
        Me.chkC1_StateTaxReturn.Name = "chkC1_StateTaxReturn"
        Me.chkC1_StateTaxReturn.Size = New System.Drawing.Size(121, 19)
        Me.chkC1_StateTaxReturn.TabIndex = 26
        Me.chkC1_StateTaxReturn.Text = "State Tax Return"
        Me.chkC1_StateTaxReturn.UseVisualStyleBackColor = True
        '
        'lblSpouse
        '
        Me.lblSpouse.AutoSize = True
        Me.lblSpouse.Location = New System.Drawing.Point(654, 25)
        Me.lblSpouse.Name = "lblSpouse"
        Me.lblSpouse.Size = New System.Drawing.Size(72, 15)
        Me.lblSpouse.TabIndex = 3
        Me.lblSpouse.Text = "Other Party"
        '
        'grpPresentEarnedIncome
        '
        Me.grpPresentEarnedIncome.Controls.Add(Me.PartC2_Net_EN)
        Me.grpPresentEarnedIncome.Controls.Add(Me.PartC2_Deduction_EN)
        Me.grpPresentEarnedIncome.Controls.Add(Me.PartC2_AttachBasis_EN)
        Me.grpPresentEarnedIncome.Controls.Add(Me.PartC2_AttachStatement_EN)
        Me.grpPresentEarnedIncome.Controls.Add(Me.PartC2_Income_EN)
        Me.grpPresentEarnedIncome.Controls.Add(Me.Label52)
        Me.grpPresentEarnedIncome.Controls.Add(Me.btnIncomeCalc)
        Me.grpPresentEarnedIncome.Controls.Add(Me.btnC2_ImportIncomeFromWS)
        Me.grpPresentEarnedIncome.Controls.Add(Me.btnIncomeCalcYours)
        Me.grpPresentEarnedIncome.Controls.Add(Me.txtC2_Net_Comments)
        Me.grpPresentEarnedIncome.Controls.Add(Me.Label48)
        Me.grpPresentEarnedIncome.Controls.Add(Me.txtC2_Ded_Comments)
        Me.grpPresentEarnedIncome.Controls.Add(Me.uneC2_NetIncome_S)
        Me.grpPresentEarnedIncome.Controls.Add(Me.uneC2_NetIncome_Y)
        Me.grpPresentEarnedIncome.Controls.Add(Me.lblComments)
        Me.grpPresentEarnedIncome.Controls.Add(Me.chkC2_Other_Ded)
        Me.grpPresentEarnedIncome.Controls.Add(Me.chkC2_SUI_Ded)
        Me.grpPresentEarnedIncome.Controls.Add(Me.chkC2_FICA_Ded)
        Me.grpPresentEarnedIncome.Controls.Add(Me.txtC2_Bonus_Comments)
        Me.grpPresentEarnedIncome.Controls.Add(Me.chkC2_State_Ded)
        Me.grpPresentEarnedIncome.Controls.Add(Me.optC2_NotPaidToYou)
        Me.grpPresentEarnedIncome.Controls.Add(Me.chkC2_Fed_Ded)
        Me.grpPresentEarnedIncome.Controls.Add(Me.optC2_NotIncluded)
        Me.grpPresentEarnedIncome.Controls.Add(Me.optC2_Included)
        Me.grpPresentEarnedIncome.Controls.Add(Me.Label8)
        Me.grpPresentEarnedIncome.Controls.Add(Me.Label9)
        Me.grpPresentEarnedIncome.Controls.Add(Me.Label12)
        Me.grpPresentEarnedIncome.Controls.Add(Me.Label46)
        Me.grpPresentEarnedIncome.Controls.Add(Me.Label53)
        Me.grpPresentEarnedIncome.Controls.Add(Me.Label11)
        Me.grpPresentEarnedIncome.Controls.Add(Me.Label10)
        Me.grpPresentEarnedIncome.Controls.Add(Me.ucaC2_Deductions_S)
        Me.grpPresentEarnedIncome.Controls.Add(Me.ucaC2_Deductions_Y)
        Me.grpPresentEarnedIncome.Controls.Add(Me.ucaC2_Income_S)
        Me.grpPresentEarnedIncome.Controls.Add(Me.ucaC2_Income_Y)
        Me.grpPresentEarnedIncome.Controls.Add(Me.Label47)
        Me.grpPresentEarnedIncome.Controls.Add(Me.Label13)
        Me.grpPresentEarnedIncome.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.grpPresentEarnedIncome.Location = New System.Drawing.Point(4, 294)
        Me.grpPresentEarnedIncome.Name = "grpPresentEarnedIncome"
        Me.grpPresentEarnedIncome.Size = New System.Drawing.Size(770, 393)
        Me.grpPresentEarnedIncome.TabIndex = 2
        Me.grpPresentEarnedIncome.TabStop = False
        Me.grpPresentEarnedIncome.Text = "2. &Present Earned Income and Expenses"
        '
        'PartC2_Net_EN
        '
        Me.PartC2_Net_EN.Location = New System.Drawing.Point(483, 317)
        Me.PartC2_Net_EN.Name = "PartC2_Net_EN"
        Me.PartC2_Net_EN.Size = New System.Drawing.Size(20, 21)
        Me.PartC2_Net_EN.TabIndex = 166
        Me.PartC2_Net_EN.TabStop = False
        Me.PartC2_Net_EN.UseVisualStyleBackColor = True
        '
        'PartC2_Deduction_EN
        '
        Me.PartC2_Deduction_EN.Location = New System.Drawing.Point(482, 240)
        Me.PartC2_Deduction_EN.Name = "PartC2_Deduction_EN"
        Me.PartC2_Deduction_EN.Size = New System.Drawing.Size(20, 21)
        Me.PartC2_Deduction_EN.TabIndex = 166
        Me.PartC2_Deduction_EN.TabStop = False
        Me.PartC2_Deduction_EN.UseVisualStyleBackColor = True
        '
        'PartC2_AttachBasis_EN
        '
        Me.PartC2_AttachBasis_EN.Location = New System.Drawing.Point(209, 165)
        Me.PartC2_AttachBasis_EN.Name = "PartC2_AttachBasis_EN"
        Me.PartC2_AttachBasis_EN.Size = New System.Drawing.Size(20, 21)
        Me.PartC2_AttachBasis_EN.TabIndex = 166
        Me.PartC2_AttachBasis_EN.TabStop = False
        Me.PartC2_AttachBasis_EN.UseVisualStyleBackColor = True
        '
        'PartC2_AttachStatement_EN
        '
        Me.PartC2_AttachStatement_EN.Location = New System.Drawing.Point(447, 183)
        Me.PartC2_AttachStatement_EN.Name = "PartC2_AttachStatement_EN"
        Me.PartC2_AttachStatement_EN.Size = New System.Drawing.Size(20, 21)
        Me.PartC2_AttachStatement_EN.TabIndex = 166
        Me.PartC2_AttachStatement_EN.TabStop = False
        Me.PartC2_AttachStatement_EN.UseVisualStyleBackColor = True
        '
        'PartC2_Income_EN
        '
        Me.PartC2_Income_EN.Location = New System.Drawing.Point(482, 65)
        Me.PartC2_Income_EN.Name = "PartC2_Income_EN"
        Me.PartC2_Income_EN.Size = New System.Drawing.Size(20, 21)
        Me.PartC2_Income_EN.TabIndex = 166
        Me.PartC2_Income_EN.TabStop = False
        Me.PartC2_Income_EN.UseVisualStyleBackColor = True
        '
        'Label52
        '
        Me.Label52.AutoSize = True
        Me.Label52.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label52.ForeColor = System.Drawing.Color.Blue
        Me.Label52.Location = New System.Drawing.Point(7, 205)
        Me.Label52.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label52.Name = "Label52"
        Me.Label52.Size = New System.Drawing.Size(613, 15)
        Me.Label52.TabIndex = 15
        Me.Label52.Text = "(After completing CIS, click on CIS Attachments to prepare Commissions/Bonuses No" & _
            "t Included Statement)."
        '
        'btnIncomeCalc
        '
        Me.btnIncomeCalc.BackColor = System.Drawing.Color.LightSkyBlue
        Me.btnIncomeCalc.Location = New System.Drawing.Point(641, 31)
        Me.btnIncomeCalc.Name = "btnIncomeCalc"
        Me.btnIncomeCalc.Size = New System.Drawing.Size(94, 27)
        Me.btnIncomeCalc.TabIndex = 4
        Me.btnIncomeCalc.Text = "Income Calc"
        Me.btnIncomeCalc.UseVisualStyleBackColor = False
        '
        'btnC2_ImportIncomeFromWS
        '
        Me.btnC2_ImportIncomeFromWS.BackColor = System.Drawing.Color.LightSkyBlue
        Me.btnC2_ImportIncomeFromWS.Location = New System.Drawing.Point(291, 34)
        Me.btnC2_ImportIncomeFromWS.Name = "btnC2_ImportIncomeFromWS"
        Me.btnC2_ImportIncomeFromWS.Size = New System.Drawing.Size(206, 25)
        Me.btnC2_ImportIncomeFromWS.TabIndex = 2
        Me.btnC2_ImportIncomeFromWS.Text = "Import Income From WorkSheet"
        Me.btnC2_ImportIncomeFromWS.UseVisualStyleBackColor = False
        '
        'btnIncomeCalcYours
        '
        Me.btnIncomeCalcYours.BackColor = System.Drawing.Color.LightSkyBlue
        Me.btnIncomeCalcYours.Location = New System.Drawing.Point(503, 34)
        Me.btnIncomeCalcYours.Name = "btnIncomeCalcYours"
        Me.btnIncomeCalcYours.Size = New System.Drawing.Size(94, 25)
        Me.btnIncomeCalcYours.TabIndex = 3
        Me.btnIncomeCalcYours.Text = "Income Calc"
        Me.btnIncomeCalcYours.UseVisualStyleBackColor = False
        '
        'txtC2_Net_Comments
        '
        Me.txtC2_Net_Comments.Font = New System.Drawing.Font("Courier New", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtC2_Net_Comments.Location = New System.Drawing.Point(73, 343)
        Me.txtC2_Net_Comments.Multiline = True
        Me.txtC2_Net_Comments.Name = "txtC2_Net_Comments"
        Me.txtC2_Net_Comments.ScrollBars = System.Windows.Forms.ScrollBars.Vertical
        Me.txtC2_Net_Comments.Size = New System.Drawing.Size(683, 44)
        Me.txtC2_Net_Comments.TabIndex = 30
        '
        'Label48
        '
        Me.Label48.AutoSize = True
        Me.Label48.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label48.Location = New System.Drawing.Point(3, 345)
        Me.Label48.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label48.Name = "Label48"
        Me.Label48.Size = New System.Drawing.Size(69, 15)
        Me.Label48.TabIndex = 29
        Me.Label48.Text = "Comments"
        '
        'uneC2_NetIncome_S
        '
        Appearance11.BackColor = System.Drawing.Color.Red
        Appearance11.BackColorDisabled = System.Drawing.Color.Red
        Appearance11.FontData.BoldAsString = "False"
        Appearance11.FontData.Name = "Courier New"
        Appearance11.ForeColorDisabled = System.Drawing.Color.White
        Me.uneC2_NetIncome_S.Appearance = Appearance11
        Me.uneC2_NetIncome_S.BackColor = System.Drawing.Color.Red
        Me.uneC2_NetIncome_S.Enabled = False
        Me.uneC2_NetIncome_S.Font = New System.Drawing.Font("Courier New", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.uneC2_NetIncome_S.FormatString = "#,##0;-#,##0"
        Me.uneC2_NetIncome_S.Location = New System.Drawing.Point(644, 317)
        Me.uneC2_NetIncome_S.MaskInput = "-nnn,nnn,nnn"
        Me.uneC2_NetIncome_S.Name = "uneC2_NetIncome_S"
        Me.uneC2_NetIncome_S.Nullable = True
        Me.uneC2_NetIncome_S.PromptChar = Global.Microsoft.VisualBasic.ChrW(32)
        Me.uneC2_NetIncome_S.Size = New System.Drawing.Size(92, 23)
        Me.uneC2_NetIncome_S.SpinButtonAlignment = Infragistics.Win.ButtonAlignment.Right
        Me.uneC2_NetIncome_S.TabIndex = 28
        Me.uneC2_NetIncome_S.TabNavigation = Infragistics.Win.UltraWinMaskedEdit.MaskedEditTabNavigation.NextControl
        Me.uneC2_NetIncome_S.Value = Nothing
        '
        'uneC2_NetIncome_Y
        '
        Appearance12.BackColor = System.Drawing.Color.Red
        Appearance12.BackColorDisabled = System.Drawing.Color.Red
        Appearance12.FontData.BoldAsString = "False"
        Appearance12.FontData.Name = "Courier New"
        Appearance12.ForeColorDisabled = System.Drawing.Color.White
        Me.uneC2_NetIncome_Y.Appearance = Appearance12
        Me.uneC2_NetIncome_Y.BackColor = System.Drawing.Color.Red
        Me.uneC2_NetIncome_Y.Enabled = False
        Me.uneC2_NetIncome_Y.Font = New System.Drawing.Font("Courier New", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.uneC2_NetIncome_Y.FormatString = "#,##0;-#,##0"
        Me.uneC2_NetIncome_Y.Location = New System.Drawing.Point(506, 317)
        Me.uneC2_NetIncome_Y.MaskInput = "-nnn,nnn,nnn"
        Me.uneC2_NetIncome_Y.Name = "uneC2_NetIncome_Y"
        Me.uneC2_NetIncome_Y.Nullable = True
        Me.uneC2_NetIncome_Y.PromptChar = Global.Microsoft.VisualBasic.ChrW(32)
        Me.uneC2_NetIncome_Y.Size = New System.Drawing.Size(92, 23)
        Me.uneC2_NetIncome_Y.SpinButtonAlignment = Infragistics.Win.ButtonAlignment.Right
        Me.uneC2_NetIncome_Y.TabIndex = 27
        Me.uneC2_NetIncome_Y.TabNavigation = Infragistics.Win.UltraWinMaskedEdit.MaskedEditTabNavigation.NextControl
        Me.uneC2_NetIncome_Y.Value = Nothing
        '
        'optC2_NotPaidToYou
        '
        Me.optC2_NotPaidToYou.AutoSize = True
        Me.optC2_NotPaidToYou.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.optC2_NotPaidToYou.Location = New System.Drawing.Point(257, 104)
        Me.optC2_NotPaidToYou.Margin = New System.Windows.Forms.Padding(4)
        Me.optC2_NotPaidToYou.Name = "optC2_NotPaidToYou"
        Me.optC2_NotPaidToYou.Size = New System.Drawing.Size(111, 19)
        Me.optC2_NotPaidToYou.TabIndex = 11
        Me.optC2_NotPaidToYou.TabStop = True
        Me.optC2_NotPaidToYou.Text = "Not paid to you."
        Me.optC2_NotPaidToYou.UseVisualStyleBackColor = True
        '
        'optC2_NotIncluded
        '
        Me.optC2_NotIncluded.AutoSize = True
        Me.optC2_NotIncluded.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.optC2_NotIncluded.Location = New System.Drawing.Point(122, 104)
        Me.optC2_NotIncluded.Margin = New System.Windows.Forms.Padding(4)
        Me.optC2_NotIncluded.Name = "optC2_NotIncluded"
        Me.optC2_NotIncluded.Size = New System.Drawing.Size(95, 19)
        Me.optC2_NotIncluded.TabIndex = 10
        Me.optC2_NotIncluded.TabStop = True
        Me.optC2_NotIncluded.Text = "Not included"
        Me.optC2_NotIncluded.UseVisualStyleBackColor = True
        '
        'optC2_Included
        '
        Me.optC2_Included.AutoSize = True
        Me.optC2_Included.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.optC2_Included.Location = New System.Drawing.Point(9, 104)
        Me.optC2_Included.Margin = New System.Windows.Forms.Padding(4)
        Me.optC2_Included.Name = "optC2_Included"
        Me.optC2_Included.Size = New System.Drawing.Size(73, 19)
        Me.optC2_Included.TabIndex = 9
        Me.optC2_Included.TabStop = True
        Me.optC2_Included.Text = "Included"
        Me.optC2_Included.UseVisualStyleBackColor = True
        '
        'Label8
        '
        Me.Label8.AutoSize = True
        Me.Label8.Location = New System.Drawing.Point(544, 12)
        Me.Label8.Name = "Label8"
        Me.Label8.Size = New System.Drawing.Size(40, 15)
        Me.Label8.TabIndex = 0
        Me.Label8.Text = "Yours"
        '
        'Label9
        '
        Me.Label9.AutoSize = True
        Me.Label9.Location = New System.Drawing.Point(637, 12)
        Me.Label9.Name = "Label9"
        Me.Label9.Size = New System.Drawing.Size(131, 15)
        Me.Label9.TabIndex = 1
        Me.Label9.Text = "Other Party (if known)"
        '
        'Label12
        '
        Me.Label12.AutoSize = True
        Me.Label12.Location = New System.Drawing.Point(8, 129)
        Me.Label12.Name = "Label12"
        Me.Label12.Size = New System.Drawing.Size(72, 15)
        Me.Label12.TabIndex = 12
        Me.Label12.Text = "Comments:"
        '
        'Label46
        '
        Me.Label46.Location = New System.Drawing.Point(7, 151)
        Me.Label46.Name = "Label46"
        Me.Label46.Size = New System.Drawing.Size(695, 37)
        Me.Label46.TabIndex = 14
        Me.Label46.Text = "For Commissions, bonuses not included,  ATTACH details of basis thereof, includin" & _
            "g, but not limited to, percentage overrides, timing of payments, etc. "
        '
        'Label53
        '
        Me.Label53.AutoSize = True
        Me.Label53.Location = New System.Drawing.Point(8, 186)
        Me.Label53.Name = "Label53"
        Me.Label53.Size = New System.Drawing.Size(440, 15)
        Me.Label53.TabIndex = 8
        Me.Label53.Text = "ATTACH copies of last three statements of such bonuses, commissions, etc."
        '
        'Label11
        '
        Me.Label11.AutoSize = True
        Me.Label11.Location = New System.Drawing.Point(6, 87)
        Me.Label11.Name = "Label11"
        Me.Label11.Size = New System.Drawing.Size(216, 15)
        Me.Label11.TabIndex = 8
        Me.Label11.Text = "Commissions and bonuses, etc., are:"
        '
        'Label10
        '
        Me.Label10.AutoSize = True
        Me.Label10.Location = New System.Drawing.Point(5, 67)
        Me.Label10.Name = "Label10"
        Me.Label10.Size = New System.Drawing.Size(475, 15)
        Me.Label10.TabIndex = 5
        Me.Label10.Text = "1. Average Gross weekly income (based on last 3 pay periods - ATTACH pay stubs) "
        '
        'ucaC2_Deductions_S
        '
        Me.ucaC2_Deductions_S.BackColor = System.Drawing.Color.Transparent
        Me.ucaC2_Deductions_S.Font = New System.Drawing.Font("Courier New", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ucaC2_Deductions_S.Location = New System.Drawing.Point(641, 236)
        Me.ucaC2_Deductions_S.Name = "ucaC2_Deductions_S"
        Me.ucaC2_Deductions_S.ShowCalc = True
        Me.ucaC2_Deductions_S.ShowHelp = True
        Me.ucaC2_Deductions_S.Size = New System.Drawing.Size(117, 32)
        Me.ucaC2_Deductions_S.TabIndex = 23
        '
        'ucaC2_Deductions_Y
        '
        Me.ucaC2_Deductions_Y.BackColor = System.Drawing.Color.Transparent
        Me.ucaC2_Deductions_Y.Font = New System.Drawing.Font("Courier New", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ucaC2_Deductions_Y.Location = New System.Drawing.Point(500, 236)
        Me.ucaC2_Deductions_Y.Name = "ucaC2_Deductions_Y"
        Me.ucaC2_Deductions_Y.ShowCalc = True
        Me.ucaC2_Deductions_Y.ShowHelp = True
        Me.ucaC2_Deductions_Y.Size = New System.Drawing.Size(116, 32)
        Me.ucaC2_Deductions_Y.TabIndex = 22
        '
        'ucaC2_Income_S
        '
        Me.ucaC2_Income_S.BackColor = System.Drawing.Color.Transparent
        Me.ucaC2_Income_S.Font = New System.Drawing.Font("Courier New", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ucaC2_Income_S.Location = New System.Drawing.Point(640, 61)
        Me.ucaC2_Income_S.Name = "ucaC2_Income_S"
        Me.ucaC2_Income_S.ShowCalc = True
        Me.ucaC2_Income_S.ShowHelp = True
        Me.ucaC2_Income_S.Size = New System.Drawing.Size(118, 32)
        Me.ucaC2_Income_S.TabIndex = 7
        '
        'ucaC2_Income_Y
        '
        Me.ucaC2_Income_Y.BackColor = System.Drawing.Color.Transparent
        Me.ucaC2_Income_Y.Font = New System.Drawing.Font("Courier New", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ucaC2_Income_Y.Location = New System.Drawing.Point(501, 61)
        Me.ucaC2_Income_Y.Name = "ucaC2_Income_Y"
        Me.ucaC2_Income_Y.ShowCalc = True
        Me.ucaC2_Income_Y.ShowHelp = True
        Me.ucaC2_Income_Y.Size = New System.Drawing.Size(115, 32)
        Me.ucaC2_Income_Y.TabIndex = 6
        '
        'Label47
        '
        Me.Label47.AutoSize = True
        Me.Label47.Location = New System.Drawing.Point(6, 318)
        Me.Label47.Name = "Label47"
        Me.Label47.Size = New System.Drawing.Size(212, 15)
        Me.Label47.TabIndex = 26
        Me.Label47.Text = "3. Net Average weekly income (1 - 2)"
        '
        'lblYours
        '
        Me.lblYours.AutoSize = True
        Me.lblYours.Location = New System.Drawing.Point(410, 25)
        Me.lblYours.Name = "lblYours"
        Me.lblYours.Size = New System.Drawing.Size(40, 15)
        Me.lblYours.TabIndex = 1
        Me.lblYours.Text = "Yours"
        '
        'lblJoint
        '
        Me.lblJoint.AutoSize = True
        Me.lblJoint.Location = New System.Drawing.Point(535, 25)
        Me.lblJoint.Name = "lblJoint"
        Me.lblJoint.Size = New System.Drawing.Size(35, 15)
        Me.lblJoint.TabIndex = 2
        Me.lblJoint.Text = "Joint"
        '
        'chkC1_FedTaxReturn
        '
        Me.chkC1_FedTaxReturn.AutoSize = True
        Me.chkC1_FedTaxReturn.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.chkC1_FedTaxReturn.Location = New System.Drawing.Point(131, 237)
        Me.chkC1_FedTaxReturn.Name = "chkC1_FedTaxReturn"
        Me.chkC1_FedTaxReturn.Size = New System.Drawing.Size(133, 19)
        Me.chkC1_FedTaxReturn.TabIndex = 25
        Me.chkC1_FedTaxReturn.Text = "Federal Tax Return"
        Me.chkC1_FedTaxReturn.UseVisualStyleBackColor = True
        '
        'Label6
        '
        Me.Label6.AutoSize = True
        Me.Label6.Location = New System.Drawing.Point(7, 162)
        Me.Label6.Name = "Label6"
        Me.Label6.Size = New System.Drawing.Size(636, 15)
        Me.Label6.TabIndex = 21
        Me.Label6.Text = "ATTACH to this form a corporate benefits statement as well as a statement of all " & _
            "fringe benefits of employment."
        '
        'grpLastYearsIncome
        '
        Me.grpLastYearsIncome.Controls.Add(Me.PartC1_AttachTax_EN)
        Me.grpLastYearsIncome.Controls.Add(Me.PartC1_AttachBen_EN)
        Me.grpLastYearsIncome.Controls.Add(Me.PartC1_TotalIncome_EN)
        Me.grpLastYearsIncome.Controls.Add(Me.PartC1_UnEarnedIncome_EN)
        Me.grpLastYearsIncome.Controls.Add(Me.PartC1_EarnedIncome_EN)
        Me.grpLastYearsIncome.Controls.Add(Me.Label45)
        Me.grpLastYearsIncome.Controls.Add(Me.btnTaxAllocation)
        Me.grpLastYearsIncome.Controls.Add(Me.btnW2Calc)
        Me.grpLastYearsIncome.Controls.Add(Me.cboC1_CalYear)
        Me.grpLastYearsIncome.Controls.Add(Me.uneC1_NetIncome_S)
        Me.grpLastYearsIncome.Controls.Add(Me.uneC1_NetIncome_J)
        Me.grpLastYearsIncome.Controls.Add(Me.uneC1_NetIncome_Y)
        Me.grpLastYearsIncome.Controls.Add(Me.chkC1_OtherTaxReturn)
        Me.grpLastYearsIncome.Controls.Add(Me.chkC1_W2)
        Me.grpLastYearsIncome.Controls.Add(Me.chkC1_StateTaxReturn)
        Me.grpLastYearsIncome.Controls.Add(Me.chkC1_FedTaxReturn)
        Me.grpLastYearsIncome.Controls.Add(Me.ucaC1_TotalIncomeTaxes_S)
        Me.grpLastYearsIncome.Controls.Add(Me.ucaC1_TotalIncomeTaxes_J)
        Me.grpLastYearsIncome.Controls.Add(Me.ucaC1_UnEarnedIncome_S)
        Me.grpLastYearsIncome.Controls.Add(Me.ucaC1_UnEarnedIncome_J)
        Me.grpLastYearsIncome.Controls.Add(Me.ucaC1_TotalIncomeTaxes_Y)
        Me.grpLastYearsIncome.Controls.Add(Me.ucaC1_EarnedIncome_S)
        Me.grpLastYearsIncome.Controls.Add(Me.ucaC1_UnEarnedIncome_Y)
        Me.grpLastYearsIncome.Controls.Add(Me.ucaC1_EarnedIncome_J)
        Me.grpLastYearsIncome.Controls.Add(Me.ucaC1_EarnedIncome_Y)
        Me.grpLastYearsIncome.Controls.Add(Me.lblSpouse)
        Me.grpLastYearsIncome.Controls.Add(Me.lblJoint)
        Me.grpLastYearsIncome.Controls.Add(Me.lblYours)
        Me.grpLastYearsIncome.Controls.Add(Me.Label6)
        Me.grpLastYearsIncome.Controls.Add(Me.Label5)
        Me.grpLastYearsIncome.Controls.Add(Me.Label7)
        Me.grpLastYearsIncome.Controls.Add(Me.Label4)
        Me.grpLastYearsIncome.Controls.Add(Me.Label2)
        Me.grpLastYearsIncome.Controls.Add(Me.Label1)
        Me.grpLastYearsIncome.Controls.Add(Me.lblGrossEarnedIncome)
        Me.grpLastYearsIncome.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.grpLastYearsIncome.Location = New System.Drawing.Point(3, 28)
        Me.grpLastYearsIncome.Name = "grpLastYearsIncome"
        Me.grpLastYearsIncome.Size = New System.Drawing.Size(770, 262)
        Me.grpLastYearsIncome.TabIndex = 1
        Me.grpLastYearsIncome.TabStop = False
        Me.grpLastYearsIncome.Text = "1. &Last Year's Income"
        '
        'PartC1_AttachTax_EN
        '
        Me.PartC1_AttachTax_EN.Location = New System.Drawing.Point(565, 216)
        Me.PartC1_AttachTax_EN.Name = "PartC1_AttachTax_EN"
        Me.PartC1_AttachTax_EN.Size = New System.Drawing.Size(20, 21)
        Me.PartC1_AttachTax_EN.TabIndex = 166
        Me.PartC1_AttachTax_EN.TabStop = False
        Me.PartC1_AttachTax_EN.UseVisualStyleBackColor = True
        '
        'PartC1_AttachBen_EN
        '
        Me.PartC1_AttachBen_EN.Location = New System.Drawing.Point(640, 161)
        Me.PartC1_AttachBen_EN.Name = "PartC1_AttachBen_EN"
        Me.PartC1_AttachBen_EN.Size = New System.Drawing.Size(20, 21)
        Me.PartC1_AttachBen_EN.TabIndex = 166
        Me.PartC1_AttachBen_EN.TabStop = False
        Me.PartC1_AttachBen_EN.UseVisualStyleBackColor = True
        '
        'PartC1_TotalIncome_EN
        '
        Me.PartC1_TotalIncome_EN.Location = New System.Drawing.Point(350, 107)
        Me.PartC1_TotalIncome_EN.Name = "PartC1_TotalIncome_EN"
        Me.PartC1_TotalIncome_EN.Size = New System.Drawing.Size(20, 21)
        Me.PartC1_TotalIncome_EN.TabIndex = 166
        Me.PartC1_TotalIncome_EN.TabStop = False
        Me.PartC1_TotalIncome_EN.UseVisualStyleBackColor = True
        '
        'PartC1_UnEarnedIncome_EN
        '
        Me.PartC1_UnEarnedIncome_EN.Location = New System.Drawing.Point(350, 76)
        Me.PartC1_UnEarnedIncome_EN.Name = "PartC1_UnEarnedIncome_EN"
        Me.PartC1_UnEarnedIncome_EN.Size = New System.Drawing.Size(20, 21)
        Me.PartC1_UnEarnedIncome_EN.TabIndex = 166
        Me.PartC1_UnEarnedIncome_EN.TabStop = False
        Me.PartC1_UnEarnedIncome_EN.UseVisualStyleBackColor = True
        '
        'PartC1_EarnedIncome_EN
        '
        Me.PartC1_EarnedIncome_EN.Location = New System.Drawing.Point(350, 44)
        Me.PartC1_EarnedIncome_EN.Name = "PartC1_EarnedIncome_EN"
        Me.PartC1_EarnedIncome_EN.Size = New System.Drawing.Size(20, 21)
        Me.PartC1_EarnedIncome_EN.TabIndex = 166
        Me.PartC1_EarnedIncome_EN.TabStop = False
        Me.PartC1_EarnedIncome_EN.UseVisualStyleBackColor = True
        '
        'Label45
        '
        Me.Label45.AutoSize = True
        Me.Label45.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label45.ForeColor = System.Drawing.Color.Blue
        Me.Label45.Location = New System.Drawing.Point(7, 178)
        Me.Label45.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label45.Name = "Label45"
        Me.Label45.Size = New System.Drawing.Size(446, 15)
        Me.Label45.TabIndex = 22
        Me.Label45.Text = "(After completing CIS, click on CIS Attachments to prepare Benefit Statement)"
        '
        'btnTaxAllocation
        '
        Me.btnTaxAllocation.BackColor = System.Drawing.Color.LightSkyBlue
        Me.btnTaxAllocation.Location = New System.Drawing.Point(131, 19)
        Me.btnTaxAllocation.Name = "btnTaxAllocation"
        Me.btnTaxAllocation.Size = New System.Drawing.Size(105, 25)
        Me.btnTaxAllocation.TabIndex = 0
        Me.btnTaxAllocation.Text = "Tax Allocation"
        Me.btnTaxAllocation.UseVisualStyleBackColor = False
        '
        'btnW2Calc
        '
        Me.btnW2Calc.BackColor = System.Drawing.Color.LightSkyBlue
        Me.btnW2Calc.Location = New System.Drawing.Point(8, 19)
        Me.btnW2Calc.Name = "btnW2Calc"
        Me.btnW2Calc.Size = New System.Drawing.Size(119, 25)
        Me.btnW2Calc.TabIndex = 0
        Me.btnW2Calc.Text = "Income/Tax Calc"
        Me.btnW2Calc.UseVisualStyleBackColor = False
        '
        'cboC1_CalYear
        '
        Me.cboC1_CalYear.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cboC1_CalYear.Font = New System.Drawing.Font("Courier New", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cboC1_CalYear.FormattingEnabled = True
        Me.cboC1_CalYear.Location = New System.Drawing.Point(255, 45)
        Me.cboC1_CalYear.Name = "cboC1_CalYear"
        Me.cboC1_CalYear.Size = New System.Drawing.Size(62, 23)
        Me.cboC1_CalYear.TabIndex = 5
        '
        'ucaC1_TotalIncomeTaxes_S
        '
        Me.ucaC1_TotalIncomeTaxes_S.BackColor = System.Drawing.Color.Transparent
        Me.ucaC1_TotalIncomeTaxes_S.Font = New System.Drawing.Font("Courier New", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ucaC1_TotalIncomeTaxes_S.Location = New System.Drawing.Point(642, 104)
        Me.ucaC1_TotalIncomeTaxes_S.Name = "ucaC1_TotalIncomeTaxes_S"
        Me.ucaC1_TotalIncomeTaxes_S.ShowCalc = True
        Me.ucaC1_TotalIncomeTaxes_S.ShowHelp = True
        Me.ucaC1_TotalIncomeTaxes_S.Size = New System.Drawing.Size(115, 32)
        Me.ucaC1_TotalIncomeTaxes_S.TabIndex = 16
        '
        'ucaC1_TotalIncomeTaxes_J
        '
        Me.ucaC1_TotalIncomeTaxes_J.BackColor = System.Drawing.Color.Transparent
        Me.ucaC1_TotalIncomeTaxes_J.Font = New System.Drawing.Font("Courier New", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ucaC1_TotalIncomeTaxes_J.Location = New System.Drawing.Point(498, 104)
        Me.ucaC1_TotalIncomeTaxes_J.Name = "ucaC1_TotalIncomeTaxes_J"
        Me.ucaC1_TotalIncomeTaxes_J.ShowCalc = True
        Me.ucaC1_TotalIncomeTaxes_J.ShowHelp = True
        Me.ucaC1_TotalIncomeTaxes_J.Size = New System.Drawing.Size(116, 32)
        Me.ucaC1_TotalIncomeTaxes_J.TabIndex = 12
        '
        'ucaC1_UnEarnedIncome_S
        '
        Me.ucaC1_UnEarnedIncome_S.BackColor = System.Drawing.Color.Transparent
        Me.ucaC1_UnEarnedIncome_S.Font = New System.Drawing.Font("Courier New", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ucaC1_UnEarnedIncome_S.Location = New System.Drawing.Point(642, 73)
        Me.ucaC1_UnEarnedIncome_S.Name = "ucaC1_UnEarnedIncome_S"
        Me.ucaC1_UnEarnedIncome_S.ShowCalc = True
        Me.ucaC1_UnEarnedIncome_S.ShowHelp = True
        Me.ucaC1_UnEarnedIncome_S.Size = New System.Drawing.Size(115, 32)
        Me.ucaC1_UnEarnedIncome_S.TabIndex = 15
        '
        'ucaC1_UnEarnedIncome_J
        '
        Me.ucaC1_UnEarnedIncome_J.BackColor = System.Drawing.Color.Transparent
        Me.ucaC1_UnEarnedIncome_J.Font = New System.Drawing.Font("Courier New", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ucaC1_UnEarnedIncome_J.Location = New System.Drawing.Point(498, 73)
        Me.ucaC1_UnEarnedIncome_J.Name = "ucaC1_UnEarnedIncome_J"
        Me.ucaC1_UnEarnedIncome_J.ShowCalc = True
        Me.ucaC1_UnEarnedIncome_J.ShowHelp = True
        Me.ucaC1_UnEarnedIncome_J.Size = New System.Drawing.Size(116, 32)
        Me.ucaC1_UnEarnedIncome_J.TabIndex = 11
        '
        'ucaC1_TotalIncomeTaxes_Y
        '
        Me.ucaC1_TotalIncomeTaxes_Y.BackColor = System.Drawing.Color.Transparent
        Me.ucaC1_TotalIncomeTaxes_Y.Font = New System.Drawing.Font("Courier New", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ucaC1_TotalIncomeTaxes_Y.Location = New System.Drawing.Point(369, 104)
        Me.ucaC1_TotalIncomeTaxes_Y.Name = "ucaC1_TotalIncomeTaxes_Y"
        Me.ucaC1_TotalIncomeTaxes_Y.ShowCalc = True
        Me.ucaC1_TotalIncomeTaxes_Y.ShowHelp = True
        Me.ucaC1_TotalIncomeTaxes_Y.Size = New System.Drawing.Size(115, 32)
        Me.ucaC1_TotalIncomeTaxes_Y.TabIndex = 8
        '
        'ucaC1_EarnedIncome_S
        '
        Me.ucaC1_EarnedIncome_S.BackColor = System.Drawing.Color.Transparent
        Me.ucaC1_EarnedIncome_S.Font = New System.Drawing.Font("Courier New", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ucaC1_EarnedIncome_S.Location = New System.Drawing.Point(642, 41)
        Me.ucaC1_EarnedIncome_S.Name = "ucaC1_EarnedIncome_S"
        Me.ucaC1_EarnedIncome_S.ShowCalc = True
        Me.ucaC1_EarnedIncome_S.ShowHelp = True
        Me.ucaC1_EarnedIncome_S.Size = New System.Drawing.Size(115, 32)
        Me.ucaC1_EarnedIncome_S.TabIndex = 14
        '
        'ucaC1_UnEarnedIncome_Y
        '
        Me.ucaC1_UnEarnedIncome_Y.BackColor = System.Drawing.Color.Transparent
        Me.ucaC1_UnEarnedIncome_Y.Font = New System.Drawing.Font("Courier New", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ucaC1_UnEarnedIncome_Y.Location = New System.Drawing.Point(369, 72)
        Me.ucaC1_UnEarnedIncome_Y.Name = "ucaC1_UnEarnedIncome_Y"
        Me.ucaC1_UnEarnedIncome_Y.ShowCalc = True
        Me.ucaC1_UnEarnedIncome_Y.ShowHelp = True
        Me.ucaC1_UnEarnedIncome_Y.Size = New System.Drawing.Size(115, 32)
        Me.ucaC1_UnEarnedIncome_Y.TabIndex = 7
        '
        'ucaC1_EarnedIncome_J
        '
        Me.ucaC1_EarnedIncome_J.BackColor = System.Drawing.Color.Transparent
        Me.ucaC1_EarnedIncome_J.Font = New System.Drawing.Font("Courier New", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ucaC1_EarnedIncome_J.Location = New System.Drawing.Point(498, 41)
        Me.ucaC1_EarnedIncome_J.Name = "ucaC1_EarnedIncome_J"
        Me.ucaC1_EarnedIncome_J.ShowCalc = True
        Me.ucaC1_EarnedIncome_J.ShowHelp = True
        Me.ucaC1_EarnedIncome_J.Size = New System.Drawing.Size(116, 32)
        Me.ucaC1_EarnedIncome_J.TabIndex = 10
        '
        'ucaC1_EarnedIncome_Y
        '
        Me.ucaC1_EarnedIncome_Y.BackColor = System.Drawing.Color.Transparent
        Me.ucaC1_EarnedIncome_Y.Font = New System.Drawing.Font("Courier New", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ucaC1_EarnedIncome_Y.Location = New System.Drawing.Point(369, 41)
        Me.ucaC1_EarnedIncome_Y.Name = "ucaC1_EarnedIncome_Y"
        Me.ucaC1_EarnedIncome_Y.ShowCalc = True
        Me.ucaC1_EarnedIncome_Y.ShowHelp = True
        Me.ucaC1_EarnedIncome_Y.Size = New System.Drawing.Size(115, 32)
        Me.ucaC1_EarnedIncome_Y.TabIndex = 6
        '
        'Label5
        '
        Me.Label5.Location = New System.Drawing.Point(6, 202)
        Me.Label5.Name = "Label5"
        Me.Label5.Size = New System.Drawing.Size(758, 33)
        Me.Label5.TabIndex = 23
        Me.Label5.Text = resources.GetString("Label5.Text")
        '
        'Label7
        '
        Me.Label7.AutoSize = True
        Me.Label7.Location = New System.Drawing.Point(6, 239)
        Me.Label7.Name = "Label7"
        Me.Label7.Size = New System.Drawing.Size(112, 15)
        Me.Label7.TabIndex = 24
        Me.Label7.Text = "Check if attached: "
        '
        'Label4
        '
        Me.Label4.AutoSize = True
        Me.Label4.Location = New System.Drawing.Point(6, 142)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(139, 15)
        Me.Label4.TabIndex = 20
        Me.Label4.Text = "4. Net income (1 + 2 - 3)"
        '
        'Label2
        '
        Me.Label2.Location = New System.Drawing.Point(6, 95)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(351, 47)
        Me.Label2.TabIndex = 19
        Me.Label2.Text = "3. Total Income Taxes paid on above income  (including        Fed, State, FICA, an" & _
            "d SUI).  If Joint Return use middle column."
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.Location = New System.Drawing.Point(6, 73)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(194, 15)
        Me.Label1.TabIndex = 18
        Me.Label1.Text = "2. Unearned income (same year) "
        '
        'lblGrossEarnedIncome
        '
        Me.lblGrossEarnedIncome.AutoSize = True
        Me.lblGrossEarnedIncome.Location = New System.Drawing.Point(6, 48)
        Me.lblGrossEarnedIncome.Name = "lblGrossEarnedIncome"
        Me.lblGrossEarnedIncome.Size = New System.Drawing.Size(247, 15)
        Me.lblGrossEarnedIncome.TabIndex = 4
        Me.lblGrossEarnedIncome.Text = "1. Gross earned income last calendar year"
        '
        'lblPartC
        '
        Me.lblPartC.AutoSize = True
        Me.lblPartC.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblPartC.Location = New System.Drawing.Point(0, 5)
        Me.lblPartC.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.lblPartC.Name = "lblPartC"
        Me.lblPartC.Size = New System.Drawing.Size(210, 16)
        Me.lblPartC.TabIndex = 0
        Me.lblPartC.Text = "PART &C. INCOME INFORMATION"
        '
        'lblNotes
        '
        Me.lblNotes.AutoSize = True
        Me.lblNotes.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblNotes.Location = New System.Drawing.Point(1, 1857)
        Me.lblNotes.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.lblNotes.Name = "lblNotes"
        Me.lblNotes.Size = New System.Drawing.Size(328, 15)
        Me.lblNotes.TabIndex = 5
        Me.lblNotes.Text = "Notes (for internal use only - will not be printed with CIS) :"
        '
        'txtNotes
        '
        Me.txtNotes.Font = New System.Drawing.Font("Courier New", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtNotes.Location = New System.Drawing.Point(4, 1875)
        Me.txtNotes.Multiline = True
        Me.txtNotes.Name = "txtNotes"
        Me.txtNotes.ScrollBars = System.Windows.Forms.ScrollBars.Vertical
        Me.txtNotes.Size = New System.Drawing.Size(770, 78)
        Me.txtNotes.TabIndex = 6
        '
        'grpGrossUnEarnedIncome
        '
        Me.grpGrossUnEarnedIncome.Controls.Add(Me.UnEarnedIncome_Total_EN)
        Me.grpGrossUnEarnedIncome.Controls.Add(Me.uneGrossUnEarnedIncome)
        Me.grpGrossUnEarnedIncome.Controls.Add(Me.Label50)
        Me.grpGrossUnEarnedIncome.Controls.Add(Me.Label51)
        Me.grpGrossUnEarnedIncome.Controls.Add(Me.pnlUnearnedIncome)
        Me.grpGrossUnEarnedIncome.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.grpGrossUnEarnedIncome.Location = New System.Drawing.Point(3, 1526)
        Me.grpGrossUnEarnedIncome.Name = "grpGrossUnEarnedIncome"
        Me.grpGrossUnEarnedIncome.Size = New System.Drawing.Size(772, 323)
        Me.grpGrossUnEarnedIncome.TabIndex = 4
        Me.grpGrossUnEarnedIncome.TabStop = False
        Me.grpGrossUnEarnedIncome.Text = "4. Your Year-to-date gross unearned income "
        '
        'UnEarnedIncome_Total_EN
        '
        Me.UnEarnedIncome_Total_EN.Location = New System.Drawing.Point(745, 294)
        Me.UnEarnedIncome_Total_EN.Name = "UnEarnedIncome_Total_EN"
        Me.UnEarnedIncome_Total_EN.Size = New System.Drawing.Size(20, 21)
        Me.UnEarnedIncome_Total_EN.TabIndex = 167
        Me.UnEarnedIncome_Total_EN.TabStop = False
        Me.UnEarnedIncome_Total_EN.UseVisualStyleBackColor = True
        '
        'uneGrossUnEarnedIncome
        '
        Appearance13.BackColor = System.Drawing.Color.Red
        Appearance13.BackColorDisabled = System.Drawing.Color.Red
        Appearance13.FontData.BoldAsString = "False"
        Appearance13.FontData.Name = "Courier New"
        Appearance13.ForeColorDisabled = System.Drawing.Color.White
        Me.uneGrossUnEarnedIncome.Appearance = Appearance13
        Me.uneGrossUnEarnedIncome.BackColor = System.Drawing.Color.Red
        Me.uneGrossUnEarnedIncome.Enabled = False
        Me.uneGrossUnEarnedIncome.Font = New System.Drawing.Font("Courier New", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.uneGrossUnEarnedIncome.FormatString = "#,##0;-#,##0"
        Me.uneGrossUnEarnedIncome.Location = New System.Drawing.Point(632, 293)
        Me.uneGrossUnEarnedIncome.MaskInput = "-nnn,nnn,nnn,nnn,nnn"
        Me.uneGrossUnEarnedIncome.Name = "uneGrossUnEarnedIncome"
        Me.uneGrossUnEarnedIncome.PromptChar = Global.Microsoft.VisualBasic.ChrW(32)
        Me.uneGrossUnEarnedIncome.Size = New System.Drawing.Size(112, 23)
        Me.uneGrossUnEarnedIncome.TabIndex = 164
        Me.uneGrossUnEarnedIncome.TabNavigation = Infragistics.Win.UltraWinMaskedEdit.MaskedEditTabNavigation.NextControl
        Me.uneGrossUnEarnedIncome.TabStop = False
        '
        'Label50
        '
        Me.Label50.AutoSize = True
        Me.Label50.Location = New System.Drawing.Point(343, 296)
        Me.Label50.Name = "Label50"
        Me.Label50.Size = New System.Drawing.Size(287, 15)
        Me.Label50.TabIndex = 2
        Me.Label50.Text = "TOTAL GROSS UNEARNED INCOME YEAR TO DATE"
        '
        'Label51
        '
        Me.Label51.ForeColor = System.Drawing.Color.Blue
        Me.Label51.Location = New System.Drawing.Point(6, 17)
        Me.Label51.Name = "Label51"
        Me.Label51.Size = New System.Drawing.Size(767, 35)
        Me.Label51.TabIndex = 0
        Me.Label51.Text = "(including, but not limited to, income from unemployment, disability and/or socia" & _
            "l security payments, interests, dividends, rental income and any other miscellan" & _
            "eous unearned income)"
        '
        'pnlUnearnedIncome
        '
        Me.pnlUnearnedIncome.Font = New System.Drawing.Font("Courier New", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.pnlUnearnedIncome.Location = New System.Drawing.Point(3, 55)
        Me.pnlUnearnedIncome.Name = "pnlUnearnedIncome"
        Me.pnlUnearnedIncome.Size = New System.Drawing.Size(764, 233)
        Me.pnlUnearnedIncome.TabIndex = 1
        '
        'PartC1ToC4
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(96.0!, 96.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Dpi
        Me.AutoScroll = True
        Me.BackColor = System.Drawing.Color.Transparent
        Me.Controls.Add(Me.grpGrossUnEarnedIncome)
        Me.Controls.Add(Me.lblNotes)
        Me.Controls.Add(Me.grpYearToDateEarnedIncome)
        Me.Controls.Add(Me.grpPresentEarnedIncome)
        Me.Controls.Add(Me.txtNotes)
        Me.Controls.Add(Me.grpLastYearsIncome)
        Me.Controls.Add(Me.lblPartC)
        Me.Name = "PartC1ToC4"
        Me.Size = New System.Drawing.Size(780, 1958)
        CType(Me.uneC1_NetIncome_J, System.ComponentModel.ISupportInitialize).EndInit()
        Me.grpYearToDateEarnedIncome.ResumeLayout(False)
        Me.grpYearToDateEarnedIncome.PerformLayout()
        CType(Me.uceC3_NetAvIncPerWeek, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.uceC3_NetAvIncPerMo, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.uceC3_NetYTDEarnedIncome, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.uceC3OtherDed_Total, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.uceC3GrossIncNetTaxes, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.uceC3TaxDed_Total, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.uceC3_NumWeeks, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.uneC1_NetIncome_S, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.uneC1_NetIncome_Y, System.ComponentModel.ISupportInitialize).EndInit()
        Me.grpPresentEarnedIncome.ResumeLayout(False)
        Me.grpPresentEarnedIncome.PerformLayout()
        CType(Me.uneC2_NetIncome_S, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.uneC2_NetIncome_Y, System.ComponentModel.ISupportInitialize).EndInit()
        Me.grpLastYearsIncome.ResumeLayout(False)
        Me.grpLastYearsIncome.PerformLayout()
        Me.grpGrossUnEarnedIncome.ResumeLayout(False)
        Me.grpGrossUnEarnedIncome.PerformLayout()
        CType(Me.uneGrossUnEarnedIncome, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
End Class
End Namespace
