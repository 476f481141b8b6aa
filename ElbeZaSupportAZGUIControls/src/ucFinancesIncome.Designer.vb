Partial Class ucFinancesIncome
    Inherits System.Windows.Forms.UserControl

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(ucFinancesIncome))
        Dim Appearance41 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim Appearance3 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim Appearance4 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim Appearance40 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim Appearance39 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Me.mskAttZip = New Infragistics.Win.UltraWinMaskedEdit.UltraMaskedEdit
        Me.grpLabels_ = New System.Windows.Forms.GroupBox
        Me.Label1 = New System.Windows.Forms.Label
        Me.Label21 = New System.Windows.Forms.Label
        Me.Label22 = New System.Windows.Forms.Label
        Me.Label24 = New System.Windows.Forms.Label
        Me.grpPayrollIncome = New System.Windows.Forms.GroupBox
        Me.Fin_PI_NetMthlyPay_EN = New System.Windows.Forms.Button
        Me.uneNetMonthlyPay = New Infragistics.Win.UltraWinEditors.UltraCurrencyEditor
        Me.Fin_PI_NetPayPerPeriod_EN = New System.Windows.Forms.Button
        Me.uneNetPayPerPeriod = New Infragistics.Win.UltraWinEditors.UltraCurrencyEditor
        Me.Label13 = New System.Windows.Forms.Label
        Me.Label16 = New System.Windows.Forms.Label
        Me.grpItemizedDeductions = New System.Windows.Forms.GroupBox
        Me.Fin_PI_TotalDed_EN = New System.Windows.Forms.Button
        Me.uneTotalDeductions = New Infragistics.Win.UltraWinEditors.UltraCurrencyEditor
        Me.Label42 = New System.Windows.Forms.Label
        Me.EN_PI_Other4 = New System.Windows.Forms.Button
        Me.txtPI_Other4 = New System.Windows.Forms.TextBox
        Me.EN_PI_Other3 = New System.Windows.Forms.Button
        Me.txtPI_Other3 = New System.Windows.Forms.TextBox
        Me.EN_PI_Other2 = New System.Windows.Forms.Button
        Me.txtPI_Other2 = New System.Windows.Forms.TextBox
        Me.EN_PI_Other1 = New System.Windows.Forms.Button
        Me.ucPI_Other4 = New ElbeZa.SupportAZ.AmountCtl.ucAmount
        Me.txtPI_Other1 = New System.Windows.Forms.TextBox
        Me.ucPI_Other3 = New ElbeZa.SupportAZ.AmountCtl.ucAmount
        Me.Label27 = New System.Windows.Forms.Label
        Me.ucPI_Other2 = New ElbeZa.SupportAZ.AmountCtl.ucAmount
        Me.ucFICA = New ElbeZa.SupportAZ.AmountCtl.ucAmount
        Me.ucPI_Other1 = New ElbeZa.SupportAZ.AmountCtl.ucAmount
        Me.ucHealthIns = New ElbeZa.SupportAZ.AmountCtl.ucAmount
        Me.ucUnionDues = New ElbeZa.SupportAZ.AmountCtl.ucAmount
        Me.ucMandRetirement = New ElbeZa.SupportAZ.AmountCtl.ucAmount
        Me.ucStateIncTax = New ElbeZa.SupportAZ.AmountCtl.ucAmount
        Me.ucLocalWageTax = New ElbeZa.SupportAZ.AmountCtl.ucAmount
        Me.ucFedWitholding = New ElbeZa.SupportAZ.AmountCtl.ucAmount
        Me.EN_PI_FICA = New System.Windows.Forms.Button
        Me.Label4 = New System.Windows.Forms.Label
        Me.EN_PI_HealthIns = New System.Windows.Forms.Button
        Me.Label12 = New System.Windows.Forms.Label
        Me.EN_PI_UnionDues = New System.Windows.Forms.Button
        Me.Label11 = New System.Windows.Forms.Label
        Me.EN_PI_MandRet = New System.Windows.Forms.Button
        Me.Label8 = New System.Windows.Forms.Label
        Me.EN_PI_StIncTax = New System.Windows.Forms.Button
        Me.Label7 = New System.Windows.Forms.Label
        Me.EN_PI_LocalWageTax = New System.Windows.Forms.Button
        Me.Label6 = New System.Windows.Forms.Label
        Me.EN_PI_FedWH = New System.Windows.Forms.Button
        Me.Label2 = New System.Windows.Forms.Label
        Me.ucGrossPerPayPeriod = New ElbeZa.SupportAZ.AmountCtl.ucAmount
        Me.PayRate_EN = New System.Windows.Forms.Button
        Me.cboPayRate = New System.Windows.Forms.ComboBox
        Me.cboPayPeriod = New System.Windows.Forms.ComboBox
        Me.Label51 = New System.Windows.Forms.Label
        Me.Label5 = New System.Windows.Forms.Label
        Me.GrossPay_EN = New System.Windows.Forms.Button
        Me.Label9 = New System.Windows.Forms.Label
        Me.Label10 = New System.Windows.Forms.Label
        Me.ucaRateOfPay = New ElbeZa.SupportAZ.AmountCtl.ucAmount
        Me.grpOtherIncome = New System.Windows.Forms.GroupBox
        Me.uccOI_Other4 = New ElbeZa.SupportAZ.CalcAmountCtl.ucCalcAmount
        Me.uccOI_Other2 = New ElbeZa.SupportAZ.CalcAmountCtl.ucCalcAmount
        Me.uccOI_Other3 = New ElbeZa.SupportAZ.CalcAmountCtl.ucCalcAmount
        Me.uccOI_Other1 = New ElbeZa.SupportAZ.CalcAmountCtl.ucCalcAmount
        Me.uccWorkComp = New ElbeZa.SupportAZ.CalcAmountCtl.ucCalcAmount
        Me.HouseholdContribuFromOther = New ElbeZa.SupportAZ.CalcAmountCtl.ucCalcAmount
        Me.uccRentalIncome = New ElbeZa.SupportAZ.CalcAmountCtl.ucCalcAmount
        Me.uccSpousalPayment = New ElbeZa.SupportAZ.CalcAmountCtl.ucCalcAmount
        Me.uccGiftsPrizes = New ElbeZa.SupportAZ.CalcAmountCtl.ucCalcAmount
        Me.uccUnemploymentComp = New ElbeZa.SupportAZ.CalcAmountCtl.ucCalcAmount
        Me.uccSSB = New ElbeZa.SupportAZ.CalcAmountCtl.ucCalcAmount
        Me.uccSelfEmpIncome = New ElbeZa.SupportAZ.CalcAmountCtl.ucCalcAmount
        Me.uccTips = New ElbeZa.SupportAZ.CalcAmountCtl.ucCalcAmount
        Me.uccCommissions = New ElbeZa.SupportAZ.CalcAmountCtl.ucCalcAmount
        Me.txtOI_Other4 = New System.Windows.Forms.TextBox
        Me.txtOI_Other3 = New System.Windows.Forms.TextBox
        Me.txtOI_Other2 = New System.Windows.Forms.TextBox
        Me.txtOI_Other1 = New System.Windows.Forms.TextBox
        Me.Other4_EN = New System.Windows.Forms.Button
        Me.Other3_EN = New System.Windows.Forms.Button
        Me.Other2_EN = New System.Windows.Forms.Button
        Me.Other1_EN = New System.Windows.Forms.Button
        Me.WorkComp_EN = New System.Windows.Forms.Button
        Me.HouseholdContribuFromOther_EN = New System.Windows.Forms.Button
        Me.RentalIncome_EN = New System.Windows.Forms.Button
        Me.SpousalPayment_EN = New System.Windows.Forms.Button
        Me.GiftsPrizes_EN = New System.Windows.Forms.Button
        Me.UnemploymentComp_EN = New System.Windows.Forms.Button
        Me.SSB_EN = New System.Windows.Forms.Button
        Me.SelfEmpIncome_EN = New System.Windows.Forms.Button
        Me.Tips_EN = New System.Windows.Forms.Button
        Me.Commissions_EN = New System.Windows.Forms.Button
        Me.Label33 = New System.Windows.Forms.Label
        Me.Label56 = New System.Windows.Forms.Label
        Me.Label34 = New System.Windows.Forms.Label
        Me.Label30 = New System.Windows.Forms.Label
        Me.Label28 = New System.Windows.Forms.Label
        Me.Label20 = New System.Windows.Forms.Label
        Me.Label19 = New System.Windows.Forms.Label
        Me.Label32 = New System.Windows.Forms.Label
        Me.Label31 = New System.Windows.Forms.Label
        Me.Label25 = New System.Windows.Forms.Label
        Me.Label3 = New System.Windows.Forms.Label
        Me.Label29 = New System.Windows.Forms.Label
        Me.Label23 = New System.Windows.Forms.Label
        Me.Label35 = New System.Windows.Forms.Label
        Me.uneTotalMonthlyIncome = New Infragistics.Win.UltraWinEditors.UltraCurrencyEditor
        Me.grpSelfEmpIncome = New System.Windows.Forms.GroupBox
        Me.grpBusinessInfo = New System.Windows.Forms.GroupBox
        Me.unePercentOwn = New Infragistics.Win.UltraWinEditors.UltraCurrencyEditor
        Me.uneGrossBussRevenue = New ElbeZa.SupportAZ.AmountCtl.ucAmount
        Me.dtBusinIncorporation = New System.Windows.Forms.DateTimePicker
        Me.uneOutStandingShares = New Infragistics.Win.UltraWinEditors.UltraNumericEditor
        Me.uneNuberOfShares = New Infragistics.Win.UltraWinEditors.UltraNumericEditor
        Me.txtBusPhone = New System.Windows.Forms.TextBox
        Me.Label37 = New System.Windows.Forms.Label
        Me.Label57 = New System.Windows.Forms.Label
        Me.Label39 = New System.Windows.Forms.Label
        Me.Label38 = New System.Windows.Forms.Label
        Me.Label47 = New System.Windows.Forms.Label
        Me.cboState = New System.Windows.Forms.ComboBox
        Me.Label48 = New System.Windows.Forms.Label
        Me.GrossBussRevenue_EN = New System.Windows.Forms.Button
        Me.OutStandingShares_EN = New System.Windows.Forms.Button
        Me.NuberOfShares_EN = New System.Windows.Forms.Button
        Me.PercentOwn_EN = New System.Windows.Forms.Button
        Me.NatureOfBusiness_EN = New System.Windows.Forms.Button
        Me.NatureOfInte_EN = New System.Windows.Forms.Button
        Me.IncorpDt_EN = New System.Windows.Forms.Button
        Me.State_EN = New System.Windows.Forms.Button
        Me.BusNature_EN = New System.Windows.Forms.Button
        Me.BusinessName_EN = New System.Windows.Forms.Button
        Me.mskBusZip = New Infragistics.Win.UltraWinMaskedEdit.UltraMaskedEdit
        Me.Label40 = New System.Windows.Forms.Label
        Me.txtBusState = New System.Windows.Forms.TextBox
        Me.Label41 = New System.Windows.Forms.Label
        Me.txtBusCity = New System.Windows.Forms.TextBox
        Me.Label43 = New System.Windows.Forms.Label
        Me.txtBusAdd2 = New System.Windows.Forms.TextBox
        Me.Label44 = New System.Windows.Forms.Label
        Me.txtBusAdd1 = New System.Windows.Forms.TextBox
        Me.Label45 = New System.Windows.Forms.Label
        Me.txtNatureOfBusiness = New System.Windows.Forms.TextBox
        Me.txtNatureOfInte = New System.Windows.Forms.TextBox
        Me.txtBusinessEntity = New System.Windows.Forms.TextBox
        Me.Label50 = New System.Windows.Forms.Label
        Me.Label49 = New System.Windows.Forms.Label
        Me.Label59 = New System.Windows.Forms.Label
        Me.Label58 = New System.Windows.Forms.Label
        Me.txtBusName = New System.Windows.Forms.TextBox
        Me.Label46 = New System.Windows.Forms.Label
        Me.Label36 = New System.Windows.Forms.Label
        Me.Label55 = New System.Windows.Forms.Label
        Me.txtInternalNotes = New System.Windows.Forms.TextBox
        Me.TotalGrossMoIncome_EN = New System.Windows.Forms.Button
        Me.GroupBox1 = New System.Windows.Forms.GroupBox
        Me.txtEPBE_Other = New System.Windows.Forms.TextBox
        Me.uccOtherEmployerExpPaid = New ElbeZa.SupportAZ.CalcAmountCtl.ucCalcAmount
        Me.uccAutoMobile_Misc = New ElbeZa.SupportAZ.CalcAmountCtl.ucCalcAmount
        Me.uccLodging = New ElbeZa.SupportAZ.CalcAmountCtl.ucCalcAmount
        Me.uccAutoMob_Allowance = New ElbeZa.SupportAZ.CalcAmountCtl.ucCalcAmount
        Me.OtherEmployerExpPaid_EN = New System.Windows.Forms.Button
        Me.Lodging_EN = New System.Windows.Forms.Button
        Me.AutoMobileMisc_EN = New System.Windows.Forms.Button
        Me.Label18 = New System.Windows.Forms.Label
        Me.Label17 = New System.Windows.Forms.Label
        Me.AutoMobAllowance_EN = New System.Windows.Forms.Button
        Me.Label15 = New System.Windows.Forms.Label
        Me.Label14 = New System.Windows.Forms.Label
        Me.ExpenssPaidByEmployer_EN = New System.Windows.Forms.Button
        Me.Label26 = New System.Windows.Forms.Label
        Me.grpLabels_.SuspendLayout()
        Me.grpPayrollIncome.SuspendLayout()
        CType(Me.uneNetMonthlyPay, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.uneNetPayPerPeriod, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.grpItemizedDeductions.SuspendLayout()
        CType(Me.uneTotalDeductions, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.grpOtherIncome.SuspendLayout()
        CType(Me.uneTotalMonthlyIncome, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.grpSelfEmpIncome.SuspendLayout()
        Me.grpBusinessInfo.SuspendLayout()
        CType(Me.unePercentOwn, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.uneOutStandingShares, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.uneNuberOfShares, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.GroupBox1.SuspendLayout()
        Me.SuspendLayout()
        '
        'mskAttZip
        '
        Me.mskAttZip.Location = New System.Drawing.Point(0, 0)
        Me.mskAttZip.Name = "mskAttZip"
        Me.mskAttZip.Size = New System.Drawing.Size(100, 20)
        Me.mskAttZip.TabIndex = 0
        '
        'grpLabels_
        '
        Me.grpLabels_.Controls.Add(Me.Label1)
        Me.grpLabels_.Controls.Add(Me.Label21)
        Me.grpLabels_.Controls.Add(Me.Label22)
        Me.grpLabels_.Controls.Add(Me.Label24)
        Me.grpLabels_.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.grpLabels_.Location = New System.Drawing.Point(2, 5)
        Me.grpLabels_.Margin = New System.Windows.Forms.Padding(4)
        Me.grpLabels_.Name = "grpLabels_"
        Me.grpLabels_.Padding = New System.Windows.Forms.Padding(4)
        Me.grpLabels_.Size = New System.Drawing.Size(752, 92)
        Me.grpLabels_.TabIndex = 0
        Me.grpLabels_.TabStop = False
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.Image = CType(resources.GetObject("Label1.Image"), System.Drawing.Image)
        Me.Label1.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.Label1.Location = New System.Drawing.Point(9, 71)
        Me.Label1.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(299, 15)
        Me.Label1.TabIndex = 15
        Me.Label1.Text = "     Attach copies of your two most recent pay stubs."
        '
        'Label21
        '
        Me.Label21.AutoSize = True
        Me.Label21.Image = CType(resources.GetObject("Label21.Image"), System.Drawing.Image)
        Me.Label21.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.Label21.Location = New System.Drawing.Point(9, 52)
        Me.Label21.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label21.Name = "Label21"
        Me.Label21.Size = New System.Drawing.Size(382, 15)
        Me.Label21.TabIndex = 7
        Me.Label21.Text = "     Use a monthly average for items that vary from month to month."
        '
        'Label22
        '
        Me.Label22.AutoSize = True
        Me.Label22.Image = CType(resources.GetObject("Label22.Image"), System.Drawing.Image)
        Me.Label22.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.Label22.Location = New System.Drawing.Point(9, 33)
        Me.Label22.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label22.Name = "Label22"
        Me.Label22.Size = New System.Drawing.Size(617, 15)
        Me.Label22.TabIndex = 3
        Me.Label22.Text = "     List all income payable to you individually and all non-wage income payable j" & _
            "ointly to you and your spouse."
        '
        'Label24
        '
        Me.Label24.AutoSize = True
        Me.Label24.Image = My.Resources.Main.bullet_black
        Me.Label24.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.Label24.Location = New System.Drawing.Point(10, 15)
        Me.Label24.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label24.Name = "Label24"
        Me.Label24.Size = New System.Drawing.Size(546, 15)
        Me.Label24.TabIndex = 0
        Me.Label24.Text = "     List all income you receive from any source, whether private or governmental," & _
            " taxable or not."
        '
        'grpPayrollIncome
        '
        Me.grpPayrollIncome.Controls.Add(Me.Fin_PI_NetMthlyPay_EN)
        Me.grpPayrollIncome.Controls.Add(Me.uneNetMonthlyPay)
        Me.grpPayrollIncome.Controls.Add(Me.Fin_PI_NetPayPerPeriod_EN)
        Me.grpPayrollIncome.Controls.Add(Me.uneNetPayPerPeriod)
        Me.grpPayrollIncome.Controls.Add(Me.Label13)
        Me.grpPayrollIncome.Controls.Add(Me.Label16)
        Me.grpPayrollIncome.Controls.Add(Me.grpItemizedDeductions)
        Me.grpPayrollIncome.Controls.Add(Me.ucGrossPerPayPeriod)
        Me.grpPayrollIncome.Controls.Add(Me.PayRate_EN)
        Me.grpPayrollIncome.Controls.Add(Me.cboPayRate)
        Me.grpPayrollIncome.Controls.Add(Me.cboPayPeriod)
        Me.grpPayrollIncome.Controls.Add(Me.Label51)
        Me.grpPayrollIncome.Controls.Add(Me.Label5)
        Me.grpPayrollIncome.Controls.Add(Me.GrossPay_EN)
        Me.grpPayrollIncome.Controls.Add(Me.Label9)
        Me.grpPayrollIncome.Controls.Add(Me.Label10)
        Me.grpPayrollIncome.Controls.Add(Me.ucaRateOfPay)
        Me.grpPayrollIncome.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.grpPayrollIncome.Location = New System.Drawing.Point(2, 104)
        Me.grpPayrollIncome.Margin = New System.Windows.Forms.Padding(4)
        Me.grpPayrollIncome.Name = "grpPayrollIncome"
        Me.grpPayrollIncome.Padding = New System.Windows.Forms.Padding(4)
        Me.grpPayrollIncome.Size = New System.Drawing.Size(752, 541)
        Me.grpPayrollIncome.TabIndex = 0
        Me.grpPayrollIncome.TabStop = False
        Me.grpPayrollIncome.Text = "Payroll Income"
        '
        'Fin_PI_NetMthlyPay_EN
        '
        Me.Fin_PI_NetMthlyPay_EN.Location = New System.Drawing.Point(456, 510)
        Me.Fin_PI_NetMthlyPay_EN.Name = "Fin_PI_NetMthlyPay_EN"
        Me.Fin_PI_NetMthlyPay_EN.Size = New System.Drawing.Size(20, 21)
        Me.Fin_PI_NetMthlyPay_EN.TabIndex = 17
        Me.Fin_PI_NetMthlyPay_EN.TabStop = False
        Me.Fin_PI_NetMthlyPay_EN.UseVisualStyleBackColor = True
        '
        'uneNetMonthlyPay
        '
        Appearance41.BackColor = System.Drawing.Color.Red
        Appearance41.BackColorDisabled = System.Drawing.Color.Red
        Appearance41.FontData.BoldAsString = "False"
        Appearance41.FontData.Name = "Courier New"
        Appearance41.ForeColorDisabled = System.Drawing.Color.White
        Me.uneNetMonthlyPay.Appearance = Appearance41
        Me.uneNetMonthlyPay.BackColor = System.Drawing.Color.Red
        Me.uneNetMonthlyPay.Enabled = False
        Me.uneNetMonthlyPay.Font = New System.Drawing.Font("Courier New", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.uneNetMonthlyPay.FormatString = "#,##0;-#,##0"
        Me.uneNetMonthlyPay.Location = New System.Drawing.Point(357, 508)
        Me.uneNetMonthlyPay.MaskInput = "-nnn,nnn,nnn,nnn,nnn"
        Me.uneNetMonthlyPay.Name = "uneNetMonthlyPay"
        Me.uneNetMonthlyPay.PromptChar = Global.Microsoft.VisualBasic.ChrW(32)
        Me.uneNetMonthlyPay.Size = New System.Drawing.Size(92, 23)
        Me.uneNetMonthlyPay.TabIndex = 16
        Me.uneNetMonthlyPay.TabNavigation = Infragistics.Win.UltraWinMaskedEdit.MaskedEditTabNavigation.NextControl
        Me.uneNetMonthlyPay.TabStop = False
        '
        'Fin_PI_NetPayPerPeriod_EN
        '
        Me.Fin_PI_NetPayPerPeriod_EN.Location = New System.Drawing.Point(456, 480)
        Me.Fin_PI_NetPayPerPeriod_EN.Name = "Fin_PI_NetPayPerPeriod_EN"
        Me.Fin_PI_NetPayPerPeriod_EN.Size = New System.Drawing.Size(20, 21)
        Me.Fin_PI_NetPayPerPeriod_EN.TabIndex = 14
        Me.Fin_PI_NetPayPerPeriod_EN.TabStop = False
        Me.Fin_PI_NetPayPerPeriod_EN.UseVisualStyleBackColor = True
        '
        'uneNetPayPerPeriod
        '
        Appearance3.BackColor = System.Drawing.Color.Red
        Appearance3.BackColorDisabled = System.Drawing.Color.Red
        Appearance3.FontData.BoldAsString = "False"
        Appearance3.FontData.Name = "Courier New"
        Appearance3.ForeColorDisabled = System.Drawing.Color.White
        Me.uneNetPayPerPeriod.Appearance = Appearance3
        Me.uneNetPayPerPeriod.BackColor = System.Drawing.Color.Red
        Me.uneNetPayPerPeriod.Enabled = False
        Me.uneNetPayPerPeriod.Font = New System.Drawing.Font("Courier New", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.uneNetPayPerPeriod.FormatString = "#,##0;-#,##0"
        Me.uneNetPayPerPeriod.Location = New System.Drawing.Point(357, 480)
        Me.uneNetPayPerPeriod.MaskInput = "-nnn,nnn,nnn,nnn,nnn"
        Me.uneNetPayPerPeriod.Name = "uneNetPayPerPeriod"
        Me.uneNetPayPerPeriod.PromptChar = Global.Microsoft.VisualBasic.ChrW(32)
        Me.uneNetPayPerPeriod.Size = New System.Drawing.Size(92, 23)
        Me.uneNetPayPerPeriod.TabIndex = 13
        Me.uneNetPayPerPeriod.TabNavigation = Infragistics.Win.UltraWinMaskedEdit.MaskedEditTabNavigation.NextControl
        Me.uneNetPayPerPeriod.TabStop = False
        '
        'Label13
        '
        Me.Label13.AutoSize = True
        Me.Label13.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label13.Location = New System.Drawing.Point(255, 513)
        Me.Label13.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label13.Name = "Label13"
        Me.Label13.Size = New System.Drawing.Size(100, 15)
        Me.Label13.TabIndex = 15
        Me.Label13.Text = "NET Monthly Pay"
        '
        'Label16
        '
        Me.Label16.AutoSize = True
        Me.Label16.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label16.Location = New System.Drawing.Point(217, 483)
        Me.Label16.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label16.Name = "Label16"
        Me.Label16.Size = New System.Drawing.Size(139, 15)
        Me.Label16.TabIndex = 12
        Me.Label16.Text = "NET Pay per Pay Period"
        '
        'grpItemizedDeductions
        '
        Me.grpItemizedDeductions.Controls.Add(Me.Fin_PI_TotalDed_EN)
        Me.grpItemizedDeductions.Controls.Add(Me.uneTotalDeductions)
        Me.grpItemizedDeductions.Controls.Add(Me.Label42)
        Me.grpItemizedDeductions.Controls.Add(Me.EN_PI_Other4)
        Me.grpItemizedDeductions.Controls.Add(Me.txtPI_Other4)
        Me.grpItemizedDeductions.Controls.Add(Me.EN_PI_Other3)
        Me.grpItemizedDeductions.Controls.Add(Me.txtPI_Other3)
        Me.grpItemizedDeductions.Controls.Add(Me.EN_PI_Other2)
        Me.grpItemizedDeductions.Controls.Add(Me.txtPI_Other2)
        Me.grpItemizedDeductions.Controls.Add(Me.EN_PI_Other1)
        Me.grpItemizedDeductions.Controls.Add(Me.ucPI_Other4)
        Me.grpItemizedDeductions.Controls.Add(Me.txtPI_Other1)
        Me.grpItemizedDeductions.Controls.Add(Me.ucPI_Other3)
        Me.grpItemizedDeductions.Controls.Add(Me.Label27)
        Me.grpItemizedDeductions.Controls.Add(Me.ucPI_Other2)
        Me.grpItemizedDeductions.Controls.Add(Me.ucFICA)
        Me.grpItemizedDeductions.Controls.Add(Me.ucPI_Other1)
        Me.grpItemizedDeductions.Controls.Add(Me.ucHealthIns)
        Me.grpItemizedDeductions.Controls.Add(Me.ucUnionDues)
        Me.grpItemizedDeductions.Controls.Add(Me.ucMandRetirement)
        Me.grpItemizedDeductions.Controls.Add(Me.ucStateIncTax)
        Me.grpItemizedDeductions.Controls.Add(Me.ucLocalWageTax)
        Me.grpItemizedDeductions.Controls.Add(Me.ucFedWitholding)
        Me.grpItemizedDeductions.Controls.Add(Me.EN_PI_FICA)
        Me.grpItemizedDeductions.Controls.Add(Me.Label4)
        Me.grpItemizedDeductions.Controls.Add(Me.EN_PI_HealthIns)
        Me.grpItemizedDeductions.Controls.Add(Me.Label12)
        Me.grpItemizedDeductions.Controls.Add(Me.EN_PI_UnionDues)
        Me.grpItemizedDeductions.Controls.Add(Me.Label11)
        Me.grpItemizedDeductions.Controls.Add(Me.EN_PI_MandRet)
        Me.grpItemizedDeductions.Controls.Add(Me.Label8)
        Me.grpItemizedDeductions.Controls.Add(Me.EN_PI_StIncTax)
        Me.grpItemizedDeductions.Controls.Add(Me.Label7)
        Me.grpItemizedDeductions.Controls.Add(Me.EN_PI_LocalWageTax)
        Me.grpItemizedDeductions.Controls.Add(Me.Label6)
        Me.grpItemizedDeductions.Controls.Add(Me.EN_PI_FedWH)
        Me.grpItemizedDeductions.Controls.Add(Me.Label2)
        Me.grpItemizedDeductions.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.grpItemizedDeductions.Location = New System.Drawing.Point(5, 105)
        Me.grpItemizedDeductions.Margin = New System.Windows.Forms.Padding(4)
        Me.grpItemizedDeductions.Name = "grpItemizedDeductions"
        Me.grpItemizedDeductions.Padding = New System.Windows.Forms.Padding(4)
        Me.grpItemizedDeductions.Size = New System.Drawing.Size(739, 367)
        Me.grpItemizedDeductions.TabIndex = 4
        Me.grpItemizedDeductions.TabStop = False
        Me.grpItemizedDeductions.Text = "Itemized Deductions"
        '
        'Fin_PI_TotalDed_EN
        '
        Me.Fin_PI_TotalDed_EN.Location = New System.Drawing.Point(451, 334)
        Me.Fin_PI_TotalDed_EN.Name = "Fin_PI_TotalDed_EN"
        Me.Fin_PI_TotalDed_EN.Size = New System.Drawing.Size(20, 21)
        Me.Fin_PI_TotalDed_EN.TabIndex = 39
        Me.Fin_PI_TotalDed_EN.TabStop = False
        Me.Fin_PI_TotalDed_EN.UseVisualStyleBackColor = True
        '
        'uneTotalDeductions
        '
        Appearance4.BackColor = System.Drawing.Color.Red
        Appearance4.BackColorDisabled = System.Drawing.Color.Red
        Appearance4.FontData.BoldAsString = "False"
        Appearance4.FontData.Name = "Courier New"
        Appearance4.ForeColorDisabled = System.Drawing.Color.White
        Me.uneTotalDeductions.Appearance = Appearance4
        Me.uneTotalDeductions.BackColor = System.Drawing.Color.Red
        Me.uneTotalDeductions.Enabled = False
        Me.uneTotalDeductions.Font = New System.Drawing.Font("Courier New", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.uneTotalDeductions.FormatString = "#,##0;-#,##0"
        Me.uneTotalDeductions.Location = New System.Drawing.Point(353, 333)
        Me.uneTotalDeductions.MaskInput = "-nnn,nnn,nnn,nnn,nnn"
        Me.uneTotalDeductions.Name = "uneTotalDeductions"
        Me.uneTotalDeductions.PromptChar = Global.Microsoft.VisualBasic.ChrW(32)
        Me.uneTotalDeductions.Size = New System.Drawing.Size(92, 23)
        Me.uneTotalDeductions.TabIndex = 38
        Me.uneTotalDeductions.TabNavigation = Infragistics.Win.UltraWinMaskedEdit.MaskedEditTabNavigation.NextControl
        Me.uneTotalDeductions.TabStop = False
        '
        'Label42
        '
        Me.Label42.AutoSize = True
        Me.Label42.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label42.Location = New System.Drawing.Point(244, 337)
        Me.Label42.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label42.Name = "Label42"
        Me.Label42.Size = New System.Drawing.Size(101, 15)
        Me.Label42.TabIndex = 37
        Me.Label42.Text = "Total Deductions"
        '
        'EN_PI_Other4
        '
        Me.EN_PI_Other4.Location = New System.Drawing.Point(469, 300)
        Me.EN_PI_Other4.Name = "EN_PI_Other4"
        Me.EN_PI_Other4.Size = New System.Drawing.Size(20, 21)
        Me.EN_PI_Other4.TabIndex = 32
        Me.EN_PI_Other4.TabStop = False
        Me.EN_PI_Other4.UseVisualStyleBackColor = True
        '
        'txtPI_Other4
        '
        Me.txtPI_Other4.Font = New System.Drawing.Font("Courier New", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtPI_Other4.Location = New System.Drawing.Point(180, 300)
        Me.txtPI_Other4.MaxLength = 20
        Me.txtPI_Other4.Name = "txtPI_Other4"
        Me.txtPI_Other4.Size = New System.Drawing.Size(164, 21)
        Me.txtPI_Other4.TabIndex = 13
        '
        'EN_PI_Other3
        '
        Me.EN_PI_Other3.Location = New System.Drawing.Point(469, 271)
        Me.EN_PI_Other3.Name = "EN_PI_Other3"
        Me.EN_PI_Other3.Size = New System.Drawing.Size(20, 21)
        Me.EN_PI_Other3.TabIndex = 29
        Me.EN_PI_Other3.TabStop = False
        Me.EN_PI_Other3.UseVisualStyleBackColor = True
        '
        'txtPI_Other3
        '
        Me.txtPI_Other3.Font = New System.Drawing.Font("Courier New", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtPI_Other3.Location = New System.Drawing.Point(180, 271)
        Me.txtPI_Other3.MaxLength = 20
        Me.txtPI_Other3.Name = "txtPI_Other3"
        Me.txtPI_Other3.Size = New System.Drawing.Size(164, 21)
        Me.txtPI_Other3.TabIndex = 11
        '
        'EN_PI_Other2
        '
        Me.EN_PI_Other2.Location = New System.Drawing.Point(469, 243)
        Me.EN_PI_Other2.Name = "EN_PI_Other2"
        Me.EN_PI_Other2.Size = New System.Drawing.Size(20, 21)
        Me.EN_PI_Other2.TabIndex = 26
        Me.EN_PI_Other2.TabStop = False
        Me.EN_PI_Other2.UseVisualStyleBackColor = True
        '
        'txtPI_Other2
        '
        Me.txtPI_Other2.Font = New System.Drawing.Font("Courier New", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtPI_Other2.Location = New System.Drawing.Point(179, 243)
        Me.txtPI_Other2.MaxLength = 20
        Me.txtPI_Other2.Name = "txtPI_Other2"
        Me.txtPI_Other2.Size = New System.Drawing.Size(165, 21)
        Me.txtPI_Other2.TabIndex = 9
        '
        'EN_PI_Other1
        '
        Me.EN_PI_Other1.Location = New System.Drawing.Point(469, 215)
        Me.EN_PI_Other1.Name = "EN_PI_Other1"
        Me.EN_PI_Other1.Size = New System.Drawing.Size(20, 21)
        Me.EN_PI_Other1.TabIndex = 23
        Me.EN_PI_Other1.TabStop = False
        Me.EN_PI_Other1.UseVisualStyleBackColor = True
        '
        'ucPI_Other4
        '
        Me.ucPI_Other4.BackColor = System.Drawing.Color.Transparent
        Me.ucPI_Other4.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ucPI_Other4.Location = New System.Drawing.Point(350, 294)
        Me.ucPI_Other4.Name = "ucPI_Other4"
        Me.ucPI_Other4.ShowCalc = True
        Me.ucPI_Other4.ShowHelp = True
        Me.ucPI_Other4.Size = New System.Drawing.Size(117, 32)
        Me.ucPI_Other4.TabIndex = 14
        '
        'txtPI_Other1
        '
        Me.txtPI_Other1.Font = New System.Drawing.Font("Courier New", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtPI_Other1.Location = New System.Drawing.Point(179, 215)
        Me.txtPI_Other1.MaxLength = 20
        Me.txtPI_Other1.Name = "txtPI_Other1"
        Me.txtPI_Other1.Size = New System.Drawing.Size(165, 21)
        Me.txtPI_Other1.TabIndex = 7
        '
        'ucPI_Other3
        '
        Me.ucPI_Other3.BackColor = System.Drawing.Color.Transparent
        Me.ucPI_Other3.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ucPI_Other3.Location = New System.Drawing.Point(350, 265)
        Me.ucPI_Other3.Name = "ucPI_Other3"
        Me.ucPI_Other3.ShowCalc = True
        Me.ucPI_Other3.ShowHelp = True
        Me.ucPI_Other3.Size = New System.Drawing.Size(117, 32)
        Me.ucPI_Other3.TabIndex = 12
        '
        'Label27
        '
        Me.Label27.AutoSize = True
        Me.Label27.Location = New System.Drawing.Point(136, 218)
        Me.Label27.Name = "Label27"
        Me.Label27.Size = New System.Drawing.Size(39, 15)
        Me.Label27.TabIndex = 36
        Me.Label27.Text = "Other"
        '
        'ucPI_Other2
        '
        Me.ucPI_Other2.BackColor = System.Drawing.Color.Transparent
        Me.ucPI_Other2.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ucPI_Other2.Location = New System.Drawing.Point(350, 237)
        Me.ucPI_Other2.Name = "ucPI_Other2"
        Me.ucPI_Other2.ShowCalc = True
        Me.ucPI_Other2.ShowHelp = True
        Me.ucPI_Other2.Size = New System.Drawing.Size(117, 32)
        Me.ucPI_Other2.TabIndex = 10
        '
        'ucFICA
        '
        Me.ucFICA.BackColor = System.Drawing.Color.Transparent
        Me.ucFICA.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ucFICA.Location = New System.Drawing.Point(350, 37)
        Me.ucFICA.Name = "ucFICA"
        Me.ucFICA.ShowCalc = True
        Me.ucFICA.ShowHelp = True
        Me.ucFICA.Size = New System.Drawing.Size(117, 32)
        Me.ucFICA.TabIndex = 1
        '
        'ucPI_Other1
        '
        Me.ucPI_Other1.BackColor = System.Drawing.Color.Transparent
        Me.ucPI_Other1.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ucPI_Other1.Location = New System.Drawing.Point(350, 209)
        Me.ucPI_Other1.Name = "ucPI_Other1"
        Me.ucPI_Other1.ShowCalc = True
        Me.ucPI_Other1.ShowHelp = True
        Me.ucPI_Other1.Size = New System.Drawing.Size(117, 32)
        Me.ucPI_Other1.TabIndex = 8
        '
        'ucHealthIns
        '
        Me.ucHealthIns.BackColor = System.Drawing.Color.Transparent
        Me.ucHealthIns.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ucHealthIns.Location = New System.Drawing.Point(350, 179)
        Me.ucHealthIns.Name = "ucHealthIns"
        Me.ucHealthIns.ShowCalc = True
        Me.ucHealthIns.ShowHelp = True
        Me.ucHealthIns.Size = New System.Drawing.Size(117, 32)
        Me.ucHealthIns.TabIndex = 6
        '
        'ucUnionDues
        '
        Me.ucUnionDues.BackColor = System.Drawing.Color.Transparent
        Me.ucUnionDues.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ucUnionDues.Location = New System.Drawing.Point(350, 150)
        Me.ucUnionDues.Name = "ucUnionDues"
        Me.ucUnionDues.ShowCalc = True
        Me.ucUnionDues.ShowHelp = True
        Me.ucUnionDues.Size = New System.Drawing.Size(117, 32)
        Me.ucUnionDues.TabIndex = 5
        '
        'ucMandRetirement
        '
        Me.ucMandRetirement.BackColor = System.Drawing.Color.Transparent
        Me.ucMandRetirement.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ucMandRetirement.Location = New System.Drawing.Point(350, 121)
        Me.ucMandRetirement.Name = "ucMandRetirement"
        Me.ucMandRetirement.ShowCalc = True
        Me.ucMandRetirement.ShowHelp = True
        Me.ucMandRetirement.Size = New System.Drawing.Size(117, 32)
        Me.ucMandRetirement.TabIndex = 4
        '
        'ucStateIncTax
        '
        Me.ucStateIncTax.BackColor = System.Drawing.Color.Transparent
        Me.ucStateIncTax.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ucStateIncTax.Location = New System.Drawing.Point(350, 93)
        Me.ucStateIncTax.Name = "ucStateIncTax"
        Me.ucStateIncTax.ShowCalc = True
        Me.ucStateIncTax.ShowHelp = True
        Me.ucStateIncTax.Size = New System.Drawing.Size(117, 32)
        Me.ucStateIncTax.TabIndex = 3
        '
        'ucLocalWageTax
        '
        Me.ucLocalWageTax.BackColor = System.Drawing.Color.Transparent
        Me.ucLocalWageTax.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ucLocalWageTax.Location = New System.Drawing.Point(350, 65)
        Me.ucLocalWageTax.Name = "ucLocalWageTax"
        Me.ucLocalWageTax.ShowCalc = True
        Me.ucLocalWageTax.ShowHelp = True
        Me.ucLocalWageTax.Size = New System.Drawing.Size(117, 32)
        Me.ucLocalWageTax.TabIndex = 2
        '
        'ucFedWitholding
        '
        Me.ucFedWitholding.BackColor = System.Drawing.Color.Transparent
        Me.ucFedWitholding.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ucFedWitholding.Location = New System.Drawing.Point(350, 9)
        Me.ucFedWitholding.Name = "ucFedWitholding"
        Me.ucFedWitholding.ShowCalc = True
        Me.ucFedWitholding.ShowHelp = True
        Me.ucFedWitholding.Size = New System.Drawing.Size(117, 32)
        Me.ucFedWitholding.TabIndex = 0
        '
        'EN_PI_FICA
        '
        Me.EN_PI_FICA.Location = New System.Drawing.Point(469, 43)
        Me.EN_PI_FICA.Name = "EN_PI_FICA"
        Me.EN_PI_FICA.Size = New System.Drawing.Size(20, 21)
        Me.EN_PI_FICA.TabIndex = 5
        Me.EN_PI_FICA.TabStop = False
        Me.EN_PI_FICA.UseVisualStyleBackColor = True
        '
        'Label4
        '
        Me.Label4.AutoSize = True
        Me.Label4.Location = New System.Drawing.Point(314, 46)
        Me.Label4.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(32, 15)
        Me.Label4.TabIndex = 3
        Me.Label4.Text = "FICA"
        '
        'EN_PI_HealthIns
        '
        Me.EN_PI_HealthIns.Location = New System.Drawing.Point(469, 185)
        Me.EN_PI_HealthIns.Name = "EN_PI_HealthIns"
        Me.EN_PI_HealthIns.Size = New System.Drawing.Size(20, 21)
        Me.EN_PI_HealthIns.TabIndex = 20
        Me.EN_PI_HealthIns.TabStop = False
        Me.EN_PI_HealthIns.UseVisualStyleBackColor = True
        '
        'Label12
        '
        Me.Label12.AutoSize = True
        Me.Label12.Location = New System.Drawing.Point(243, 188)
        Me.Label12.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label12.Name = "Label12"
        Me.Label12.Size = New System.Drawing.Size(103, 15)
        Me.Label12.TabIndex = 18
        Me.Label12.Text = "Health Insurance"
        '
        'EN_PI_UnionDues
        '
        Me.EN_PI_UnionDues.Location = New System.Drawing.Point(469, 156)
        Me.EN_PI_UnionDues.Name = "EN_PI_UnionDues"
        Me.EN_PI_UnionDues.Size = New System.Drawing.Size(20, 21)
        Me.EN_PI_UnionDues.TabIndex = 17
        Me.EN_PI_UnionDues.TabStop = False
        Me.EN_PI_UnionDues.UseVisualStyleBackColor = True
        '
        'Label11
        '
        Me.Label11.AutoSize = True
        Me.Label11.Location = New System.Drawing.Point(275, 159)
        Me.Label11.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label11.Name = "Label11"
        Me.Label11.Size = New System.Drawing.Size(71, 15)
        Me.Label11.TabIndex = 15
        Me.Label11.Text = "Union Dues"
        '
        'EN_PI_MandRet
        '
        Me.EN_PI_MandRet.Location = New System.Drawing.Point(469, 127)
        Me.EN_PI_MandRet.Name = "EN_PI_MandRet"
        Me.EN_PI_MandRet.Size = New System.Drawing.Size(20, 21)
        Me.EN_PI_MandRet.TabIndex = 14
        Me.EN_PI_MandRet.TabStop = False
        Me.EN_PI_MandRet.UseVisualStyleBackColor = True
        '
        'Label8
        '
        Me.Label8.AutoSize = True
        Me.Label8.Location = New System.Drawing.Point(213, 130)
        Me.Label8.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label8.Name = "Label8"
        Me.Label8.Size = New System.Drawing.Size(133, 15)
        Me.Label8.TabIndex = 12
        Me.Label8.Text = "Mandatory Retirement"
        '
        'EN_PI_StIncTax
        '
        Me.EN_PI_StIncTax.Location = New System.Drawing.Point(469, 99)
        Me.EN_PI_StIncTax.Name = "EN_PI_StIncTax"
        Me.EN_PI_StIncTax.Size = New System.Drawing.Size(20, 21)
        Me.EN_PI_StIncTax.TabIndex = 11
        Me.EN_PI_StIncTax.TabStop = False
        Me.EN_PI_StIncTax.UseVisualStyleBackColor = True
        '
        'Label7
        '
        Me.Label7.AutoSize = True
        Me.Label7.Location = New System.Drawing.Point(240, 102)
        Me.Label7.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label7.Name = "Label7"
        Me.Label7.Size = New System.Drawing.Size(105, 15)
        Me.Label7.TabIndex = 9
        Me.Label7.Text = "State Income Tax"
        '
        'EN_PI_LocalWageTax
        '
        Me.EN_PI_LocalWageTax.Location = New System.Drawing.Point(469, 71)
        Me.EN_PI_LocalWageTax.Name = "EN_PI_LocalWageTax"
        Me.EN_PI_LocalWageTax.Size = New System.Drawing.Size(20, 21)
        Me.EN_PI_LocalWageTax.TabIndex = 8
        Me.EN_PI_LocalWageTax.TabStop = False
        Me.EN_PI_LocalWageTax.UseVisualStyleBackColor = True
        '
        'Label6
        '
        Me.Label6.AutoSize = True
        Me.Label6.Location = New System.Drawing.Point(248, 74)
        Me.Label6.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label6.Name = "Label6"
        Me.Label6.Size = New System.Drawing.Size(97, 15)
        Me.Label6.TabIndex = 6
        Me.Label6.Text = "Local Wage Tax"
        '
        'EN_PI_FedWH
        '
        Me.EN_PI_FedWH.Location = New System.Drawing.Point(469, 15)
        Me.EN_PI_FedWH.Name = "EN_PI_FedWH"
        Me.EN_PI_FedWH.Size = New System.Drawing.Size(20, 21)
        Me.EN_PI_FedWH.TabIndex = 2
        Me.EN_PI_FedWH.TabStop = False
        Me.EN_PI_FedWH.UseVisualStyleBackColor = True
        '
        'Label2
        '
        Me.Label2.AutoSize = True
        Me.Label2.Location = New System.Drawing.Point(227, 18)
        Me.Label2.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(119, 15)
        Me.Label2.TabIndex = 0
        Me.Label2.Text = "Federal Withholding"
        '
        'ucGrossPerPayPeriod
        '
        Me.ucGrossPerPayPeriod.BackColor = System.Drawing.Color.Transparent
        Me.ucGrossPerPayPeriod.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ucGrossPerPayPeriod.Location = New System.Drawing.Point(357, 41)
        Me.ucGrossPerPayPeriod.Name = "ucGrossPerPayPeriod"
        Me.ucGrossPerPayPeriod.ShowCalc = True
        Me.ucGrossPerPayPeriod.ShowHelp = True
        Me.ucGrossPerPayPeriod.Size = New System.Drawing.Size(117, 32)
        Me.ucGrossPerPayPeriod.TabIndex = 1
        '
        'PayRate_EN
        '
        Me.PayRate_EN.Location = New System.Drawing.Point(604, 73)
        Me.PayRate_EN.Name = "PayRate_EN"
        Me.PayRate_EN.Size = New System.Drawing.Size(20, 21)
        Me.PayRate_EN.TabIndex = 4
        Me.PayRate_EN.TabStop = False
        Me.PayRate_EN.UseVisualStyleBackColor = True
        '
        'cboPayRate
        '
        Me.cboPayRate.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cboPayRate.Font = New System.Drawing.Font("Courier New", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cboPayRate.FormattingEnabled = True
        Me.cboPayRate.Location = New System.Drawing.Point(514, 73)
        Me.cboPayRate.Name = "cboPayRate"
        Me.cboPayRate.Size = New System.Drawing.Size(77, 23)
        Me.cboPayRate.TabIndex = 3
        '
        'cboPayPeriod
        '
        Me.cboPayPeriod.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cboPayPeriod.Font = New System.Drawing.Font("Courier New", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cboPayPeriod.FormattingEnabled = True
        Me.cboPayPeriod.Location = New System.Drawing.Point(355, 15)
        Me.cboPayPeriod.Name = "cboPayPeriod"
        Me.cboPayPeriod.Size = New System.Drawing.Size(139, 23)
        Me.cboPayPeriod.TabIndex = 0
        '
        'Label51
        '
        Me.Label51.AutoSize = True
        Me.Label51.Location = New System.Drawing.Point(483, 78)
        Me.Label51.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label51.Name = "Label51"
        Me.Label51.Size = New System.Drawing.Size(26, 15)
        Me.Label51.TabIndex = 2
        Me.Label51.Text = "per"
        '
        'Label5
        '
        Me.Label5.AutoSize = True
        Me.Label5.Location = New System.Drawing.Point(279, 79)
        Me.Label5.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label5.Name = "Label5"
        Me.Label5.Size = New System.Drawing.Size(70, 15)
        Me.Label5.TabIndex = 2
        Me.Label5.Text = "Rate of pay"
        '
        'GrossPay_EN
        '
        Me.GrossPay_EN.Location = New System.Drawing.Point(474, 47)
        Me.GrossPay_EN.Name = "GrossPay_EN"
        Me.GrossPay_EN.Size = New System.Drawing.Size(20, 21)
        Me.GrossPay_EN.TabIndex = 4
        Me.GrossPay_EN.TabStop = False
        Me.GrossPay_EN.UseVisualStyleBackColor = True
        '
        'Label9
        '
        Me.Label9.AutoSize = True
        Me.Label9.Location = New System.Drawing.Point(198, 50)
        Me.Label9.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label9.Name = "Label9"
        Me.Label9.Size = New System.Drawing.Size(151, 15)
        Me.Label9.TabIndex = 2
        Me.Label9.Text = "Gross Pay per Pay Period"
        '
        'Label10
        '
        Me.Label10.AutoSize = True
        Me.Label10.Location = New System.Drawing.Point(281, 18)
        Me.Label10.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label10.Name = "Label10"
        Me.Label10.Size = New System.Drawing.Size(68, 15)
        Me.Label10.TabIndex = 0
        Me.Label10.Text = "Pay Period"
        '
        'ucaRateOfPay
        '
        Me.ucaRateOfPay.BackColor = System.Drawing.Color.Transparent
        Me.ucaRateOfPay.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ucaRateOfPay.Location = New System.Drawing.Point(357, 69)
        Me.ucaRateOfPay.Name = "ucaRateOfPay"
        Me.ucaRateOfPay.ShowCalc = True
        Me.ucaRateOfPay.ShowHelp = True
        Me.ucaRateOfPay.Size = New System.Drawing.Size(117, 32)
        Me.ucaRateOfPay.TabIndex = 2
        '
        'grpOtherIncome
        '
        Me.grpOtherIncome.Controls.Add(Me.uccOI_Other4)
        Me.grpOtherIncome.Controls.Add(Me.uccOI_Other2)
        Me.grpOtherIncome.Controls.Add(Me.uccOI_Other3)
        Me.grpOtherIncome.Controls.Add(Me.uccOI_Other1)
        Me.grpOtherIncome.Controls.Add(Me.uccWorkComp)
        Me.grpOtherIncome.Controls.Add(Me.HouseholdContribuFromOther)
        Me.grpOtherIncome.Controls.Add(Me.uccRentalIncome)
        Me.grpOtherIncome.Controls.Add(Me.uccSpousalPayment)
        Me.grpOtherIncome.Controls.Add(Me.uccGiftsPrizes)
        Me.grpOtherIncome.Controls.Add(Me.uccUnemploymentComp)
        Me.grpOtherIncome.Controls.Add(Me.uccSSB)
        Me.grpOtherIncome.Controls.Add(Me.uccSelfEmpIncome)
        Me.grpOtherIncome.Controls.Add(Me.uccTips)
        Me.grpOtherIncome.Controls.Add(Me.uccCommissions)
        Me.grpOtherIncome.Controls.Add(Me.txtOI_Other4)
        Me.grpOtherIncome.Controls.Add(Me.txtOI_Other3)
        Me.grpOtherIncome.Controls.Add(Me.txtOI_Other2)
        Me.grpOtherIncome.Controls.Add(Me.txtOI_Other1)
        Me.grpOtherIncome.Controls.Add(Me.Other4_EN)
        Me.grpOtherIncome.Controls.Add(Me.Other3_EN)
        Me.grpOtherIncome.Controls.Add(Me.Other2_EN)
        Me.grpOtherIncome.Controls.Add(Me.Other1_EN)
        Me.grpOtherIncome.Controls.Add(Me.WorkComp_EN)
        Me.grpOtherIncome.Controls.Add(Me.HouseholdContribuFromOther_EN)
        Me.grpOtherIncome.Controls.Add(Me.RentalIncome_EN)
        Me.grpOtherIncome.Controls.Add(Me.SpousalPayment_EN)
        Me.grpOtherIncome.Controls.Add(Me.GiftsPrizes_EN)
        Me.grpOtherIncome.Controls.Add(Me.UnemploymentComp_EN)
        Me.grpOtherIncome.Controls.Add(Me.SSB_EN)
        Me.grpOtherIncome.Controls.Add(Me.SelfEmpIncome_EN)
        Me.grpOtherIncome.Controls.Add(Me.Tips_EN)
        Me.grpOtherIncome.Controls.Add(Me.Commissions_EN)
        Me.grpOtherIncome.Controls.Add(Me.Label33)
        Me.grpOtherIncome.Controls.Add(Me.Label56)
        Me.grpOtherIncome.Controls.Add(Me.Label34)
        Me.grpOtherIncome.Controls.Add(Me.Label30)
        Me.grpOtherIncome.Controls.Add(Me.Label28)
        Me.grpOtherIncome.Controls.Add(Me.Label20)
        Me.grpOtherIncome.Controls.Add(Me.Label19)
        Me.grpOtherIncome.Controls.Add(Me.Label32)
        Me.grpOtherIncome.Controls.Add(Me.Label31)
        Me.grpOtherIncome.Controls.Add(Me.Label25)
        Me.grpOtherIncome.Controls.Add(Me.Label3)
        Me.grpOtherIncome.Controls.Add(Me.Label29)
        Me.grpOtherIncome.Controls.Add(Me.Label23)
        Me.grpOtherIncome.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.grpOtherIncome.Location = New System.Drawing.Point(2, 651)
        Me.grpOtherIncome.Margin = New System.Windows.Forms.Padding(4)
        Me.grpOtherIncome.Name = "grpOtherIncome"
        Me.grpOtherIncome.Padding = New System.Windows.Forms.Padding(4)
        Me.grpOtherIncome.Size = New System.Drawing.Size(752, 662)
        Me.grpOtherIncome.TabIndex = 2
        Me.grpOtherIncome.TabStop = False
        Me.grpOtherIncome.Text = "Other MONTHLY Income"
        '
        'uccOI_Other4
        '
        Me.uccOI_Other4.BackColor = System.Drawing.Color.Transparent
        Me.uccOI_Other4.Location = New System.Drawing.Point(342, 608)
        Me.uccOI_Other4.Name = "uccOI_Other4"
        Me.uccOI_Other4.ShowCalc = True
        Me.uccOI_Other4.ShowHelp = True
        Me.uccOI_Other4.Size = New System.Drawing.Size(128, 27)
        Me.uccOI_Other4.TabIndex = 17
        '
        'uccOI_Other2
        '
        Me.uccOI_Other2.BackColor = System.Drawing.Color.Transparent
        Me.uccOI_Other2.Location = New System.Drawing.Point(342, 548)
        Me.uccOI_Other2.Name = "uccOI_Other2"
        Me.uccOI_Other2.ShowCalc = True
        Me.uccOI_Other2.ShowHelp = True
        Me.uccOI_Other2.Size = New System.Drawing.Size(128, 27)
        Me.uccOI_Other2.TabIndex = 13
        '
        'uccOI_Other3
        '
        Me.uccOI_Other3.BackColor = System.Drawing.Color.Transparent
        Me.uccOI_Other3.Location = New System.Drawing.Point(342, 579)
        Me.uccOI_Other3.Name = "uccOI_Other3"
        Me.uccOI_Other3.ShowCalc = True
        Me.uccOI_Other3.ShowHelp = True
        Me.uccOI_Other3.Size = New System.Drawing.Size(128, 27)
        Me.uccOI_Other3.TabIndex = 15
        '
        'uccOI_Other1
        '
        Me.uccOI_Other1.BackColor = System.Drawing.Color.Transparent
        Me.uccOI_Other1.Location = New System.Drawing.Point(342, 519)
        Me.uccOI_Other1.Name = "uccOI_Other1"
        Me.uccOI_Other1.ShowCalc = True
        Me.uccOI_Other1.ShowHelp = True
        Me.uccOI_Other1.Size = New System.Drawing.Size(128, 27)
        Me.uccOI_Other1.TabIndex = 11
        '
        'uccWorkComp
        '
        Me.uccWorkComp.BackColor = System.Drawing.Color.Transparent
        Me.uccWorkComp.Location = New System.Drawing.Point(342, 315)
        Me.uccWorkComp.Name = "uccWorkComp"
        Me.uccWorkComp.ShowCalc = True
        Me.uccWorkComp.ShowHelp = True
        Me.uccWorkComp.Size = New System.Drawing.Size(128, 27)
        Me.uccWorkComp.TabIndex = 4
        '
        'HouseholdContribuFromOther
        '
        Me.HouseholdContribuFromOther.BackColor = System.Drawing.Color.Transparent
        Me.HouseholdContribuFromOther.Location = New System.Drawing.Point(342, 460)
        Me.HouseholdContribuFromOther.Name = "HouseholdContribuFromOther"
        Me.HouseholdContribuFromOther.ShowCalc = True
        Me.HouseholdContribuFromOther.ShowHelp = True
        Me.HouseholdContribuFromOther.Size = New System.Drawing.Size(128, 27)
        Me.HouseholdContribuFromOther.TabIndex = 9
        '
        'uccRentalIncome
        '
        Me.uccRentalIncome.BackColor = System.Drawing.Color.Transparent
        Me.uccRentalIncome.Location = New System.Drawing.Point(342, 431)
        Me.uccRentalIncome.Name = "uccRentalIncome"
        Me.uccRentalIncome.ShowCalc = True
        Me.uccRentalIncome.ShowHelp = True
        Me.uccRentalIncome.Size = New System.Drawing.Size(128, 27)
        Me.uccRentalIncome.TabIndex = 8
        '
        'uccSpousalPayment
        '
        Me.uccSpousalPayment.BackColor = System.Drawing.Color.Transparent
        Me.uccSpousalPayment.Location = New System.Drawing.Point(342, 402)
        Me.uccSpousalPayment.Name = "uccSpousalPayment"
        Me.uccSpousalPayment.ShowCalc = True
        Me.uccSpousalPayment.ShowHelp = True
        Me.uccSpousalPayment.Size = New System.Drawing.Size(128, 27)
        Me.uccSpousalPayment.TabIndex = 7
        '
        'uccGiftsPrizes
        '
        Me.uccGiftsPrizes.BackColor = System.Drawing.Color.Transparent
        Me.uccGiftsPrizes.Location = New System.Drawing.Point(342, 373)
        Me.uccGiftsPrizes.Name = "uccGiftsPrizes"
        Me.uccGiftsPrizes.ShowCalc = True
        Me.uccGiftsPrizes.ShowHelp = True
        Me.uccGiftsPrizes.Size = New System.Drawing.Size(128, 27)
        Me.uccGiftsPrizes.TabIndex = 6
        '
        'uccUnemploymentComp
        '
        Me.uccUnemploymentComp.BackColor = System.Drawing.Color.Transparent
        Me.uccUnemploymentComp.Location = New System.Drawing.Point(342, 344)
        Me.uccUnemploymentComp.Name = "uccUnemploymentComp"
        Me.uccUnemploymentComp.ShowCalc = True
        Me.uccUnemploymentComp.ShowHelp = True
        Me.uccUnemploymentComp.Size = New System.Drawing.Size(128, 27)
        Me.uccUnemploymentComp.TabIndex = 5
        '
        'uccSSB
        '
        Me.uccSSB.BackColor = System.Drawing.Color.Transparent
        Me.uccSSB.Location = New System.Drawing.Point(342, 286)
        Me.uccSSB.Name = "uccSSB"
        Me.uccSSB.ShowCalc = True
        Me.uccSSB.ShowHelp = True
        Me.uccSSB.Size = New System.Drawing.Size(128, 27)
        Me.uccSSB.TabIndex = 3
        '
        'uccSelfEmpIncome
        '
        Me.uccSelfEmpIncome.BackColor = System.Drawing.Color.Transparent
        Me.uccSelfEmpIncome.Location = New System.Drawing.Point(342, 257)
        Me.uccSelfEmpIncome.Name = "uccSelfEmpIncome"
        Me.uccSelfEmpIncome.ShowCalc = True
        Me.uccSelfEmpIncome.ShowHelp = True
        Me.uccSelfEmpIncome.Size = New System.Drawing.Size(128, 27)
        Me.uccSelfEmpIncome.TabIndex = 2
        '
        'uccTips
        '
        Me.uccTips.BackColor = System.Drawing.Color.Transparent
        Me.uccTips.Location = New System.Drawing.Point(342, 228)
        Me.uccTips.Name = "uccTips"
        Me.uccTips.ShowCalc = True
        Me.uccTips.ShowHelp = True
        Me.uccTips.Size = New System.Drawing.Size(128, 27)
        Me.uccTips.TabIndex = 1
        '
        'uccCommissions
        '
        Me.uccCommissions.BackColor = System.Drawing.Color.Transparent
        Me.uccCommissions.Location = New System.Drawing.Point(342, 199)
        Me.uccCommissions.Name = "uccCommissions"
        Me.uccCommissions.ShowCalc = True
        Me.uccCommissions.ShowHelp = True
        Me.uccCommissions.Size = New System.Drawing.Size(128, 27)
        Me.uccCommissions.TabIndex = 0
        '
        'txtOI_Other4
        '
        Me.txtOI_Other4.Font = New System.Drawing.Font("Courier New", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtOI_Other4.Location = New System.Drawing.Point(149, 608)
        Me.txtOI_Other4.MaxLength = 20
        Me.txtOI_Other4.Name = "txtOI_Other4"
        Me.txtOI_Other4.Size = New System.Drawing.Size(158, 21)
        Me.txtOI_Other4.TabIndex = 16
        '
        'txtOI_Other3
        '
        Me.txtOI_Other3.Font = New System.Drawing.Font("Courier New", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtOI_Other3.Location = New System.Drawing.Point(149, 579)
        Me.txtOI_Other3.MaxLength = 20
        Me.txtOI_Other3.Name = "txtOI_Other3"
        Me.txtOI_Other3.Size = New System.Drawing.Size(158, 21)
        Me.txtOI_Other3.TabIndex = 14
        '
        'txtOI_Other2
        '
        Me.txtOI_Other2.Font = New System.Drawing.Font("Courier New", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtOI_Other2.Location = New System.Drawing.Point(149, 551)
        Me.txtOI_Other2.MaxLength = 20
        Me.txtOI_Other2.Name = "txtOI_Other2"
        Me.txtOI_Other2.Size = New System.Drawing.Size(158, 21)
        Me.txtOI_Other2.TabIndex = 12
        '
        'txtOI_Other1
        '
        Me.txtOI_Other1.Font = New System.Drawing.Font("Courier New", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtOI_Other1.Location = New System.Drawing.Point(148, 522)
        Me.txtOI_Other1.MaxLength = 20
        Me.txtOI_Other1.Name = "txtOI_Other1"
        Me.txtOI_Other1.Size = New System.Drawing.Size(158, 21)
        Me.txtOI_Other1.TabIndex = 10
        '
        'Other4_EN
        '
        Me.Other4_EN.Location = New System.Drawing.Point(311, 608)
        Me.Other4_EN.Name = "Other4_EN"
        Me.Other4_EN.Size = New System.Drawing.Size(20, 21)
        Me.Other4_EN.TabIndex = 44
        Me.Other4_EN.TabStop = False
        Me.Other4_EN.UseVisualStyleBackColor = True
        '
        'Other3_EN
        '
        Me.Other3_EN.Location = New System.Drawing.Point(311, 579)
        Me.Other3_EN.Name = "Other3_EN"
        Me.Other3_EN.Size = New System.Drawing.Size(20, 21)
        Me.Other3_EN.TabIndex = 41
        Me.Other3_EN.TabStop = False
        Me.Other3_EN.UseVisualStyleBackColor = True
        '
        'Other2_EN
        '
        Me.Other2_EN.Location = New System.Drawing.Point(311, 551)
        Me.Other2_EN.Name = "Other2_EN"
        Me.Other2_EN.Size = New System.Drawing.Size(20, 21)
        Me.Other2_EN.TabIndex = 38
        Me.Other2_EN.TabStop = False
        Me.Other2_EN.UseVisualStyleBackColor = True
        '
        'Other1_EN
        '
        Me.Other1_EN.Location = New System.Drawing.Point(312, 522)
        Me.Other1_EN.Name = "Other1_EN"
        Me.Other1_EN.Size = New System.Drawing.Size(20, 21)
        Me.Other1_EN.TabIndex = 35
        Me.Other1_EN.TabStop = False
        Me.Other1_EN.UseVisualStyleBackColor = True
        '
        'WorkComp_EN
        '
        Me.WorkComp_EN.Location = New System.Drawing.Point(310, 318)
        Me.WorkComp_EN.Name = "WorkComp_EN"
        Me.WorkComp_EN.Size = New System.Drawing.Size(20, 21)
        Me.WorkComp_EN.TabIndex = 32
        Me.WorkComp_EN.TabStop = False
        Me.WorkComp_EN.UseVisualStyleBackColor = True
        '
        'HouseholdContribuFromOther_EN
        '
        Me.HouseholdContribuFromOther_EN.Location = New System.Drawing.Point(310, 462)
        Me.HouseholdContribuFromOther_EN.Name = "HouseholdContribuFromOther_EN"
        Me.HouseholdContribuFromOther_EN.Size = New System.Drawing.Size(20, 21)
        Me.HouseholdContribuFromOther_EN.TabIndex = 29
        Me.HouseholdContribuFromOther_EN.TabStop = False
        Me.HouseholdContribuFromOther_EN.UseVisualStyleBackColor = True
        '
        'RentalIncome_EN
        '
        Me.RentalIncome_EN.Location = New System.Drawing.Point(310, 438)
        Me.RentalIncome_EN.Name = "RentalIncome_EN"
        Me.RentalIncome_EN.Size = New System.Drawing.Size(20, 21)
        Me.RentalIncome_EN.TabIndex = 29
        Me.RentalIncome_EN.TabStop = False
        Me.RentalIncome_EN.UseVisualStyleBackColor = True
        '
        'SpousalPayment_EN
        '
        Me.SpousalPayment_EN.Location = New System.Drawing.Point(310, 412)
        Me.SpousalPayment_EN.Name = "SpousalPayment_EN"
        Me.SpousalPayment_EN.Size = New System.Drawing.Size(20, 21)
        Me.SpousalPayment_EN.TabIndex = 29
        Me.SpousalPayment_EN.TabStop = False
        Me.SpousalPayment_EN.UseVisualStyleBackColor = True
        '
        'GiftsPrizes_EN
        '
        Me.GiftsPrizes_EN.Location = New System.Drawing.Point(310, 381)
        Me.GiftsPrizes_EN.Name = "GiftsPrizes_EN"
        Me.GiftsPrizes_EN.Size = New System.Drawing.Size(20, 21)
        Me.GiftsPrizes_EN.TabIndex = 29
        Me.GiftsPrizes_EN.TabStop = False
        Me.GiftsPrizes_EN.UseVisualStyleBackColor = True
        '
        'UnemploymentComp_EN
        '
        Me.UnemploymentComp_EN.Location = New System.Drawing.Point(310, 349)
        Me.UnemploymentComp_EN.Name = "UnemploymentComp_EN"
        Me.UnemploymentComp_EN.Size = New System.Drawing.Size(20, 21)
        Me.UnemploymentComp_EN.TabIndex = 29
        Me.UnemploymentComp_EN.TabStop = False
        Me.UnemploymentComp_EN.UseVisualStyleBackColor = True
        '
        'SSB_EN
        '
        Me.SSB_EN.Location = New System.Drawing.Point(310, 289)
        Me.SSB_EN.Name = "SSB_EN"
        Me.SSB_EN.Size = New System.Drawing.Size(20, 21)
        Me.SSB_EN.TabIndex = 29
        Me.SSB_EN.TabStop = False
        Me.SSB_EN.UseVisualStyleBackColor = True
        '
        'SelfEmpIncome_EN
        '
        Me.SelfEmpIncome_EN.Location = New System.Drawing.Point(310, 260)
        Me.SelfEmpIncome_EN.Name = "SelfEmpIncome_EN"
        Me.SelfEmpIncome_EN.Size = New System.Drawing.Size(20, 21)
        Me.SelfEmpIncome_EN.TabIndex = 26
        Me.SelfEmpIncome_EN.TabStop = False
        Me.SelfEmpIncome_EN.UseVisualStyleBackColor = True
        '
        'Tips_EN
        '
        Me.Tips_EN.Location = New System.Drawing.Point(310, 230)
        Me.Tips_EN.Name = "Tips_EN"
        Me.Tips_EN.Size = New System.Drawing.Size(20, 21)
        Me.Tips_EN.TabIndex = 23
        Me.Tips_EN.TabStop = False
        Me.Tips_EN.UseVisualStyleBackColor = True
        '
        'Commissions_EN
        '
        Me.Commissions_EN.Location = New System.Drawing.Point(310, 200)
        Me.Commissions_EN.Name = "Commissions_EN"
        Me.Commissions_EN.Size = New System.Drawing.Size(20, 21)
        Me.Commissions_EN.TabIndex = 20
        Me.Commissions_EN.TabStop = False
        Me.Commissions_EN.UseVisualStyleBackColor = True
        '
        'Label33
        '
        Me.Label33.AutoSize = True
        Me.Label33.Location = New System.Drawing.Point(20, 322)
        Me.Label33.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label33.Name = "Label33"
        Me.Label33.Size = New System.Drawing.Size(284, 15)
        Me.Label33.TabIndex = 31
        Me.Label33.Text = "Worker's compensation and/or disability income "
        '
        'Label56
        '
        Me.Label56.AutoSize = True
        Me.Label56.Location = New System.Drawing.Point(11, 498)
        Me.Label56.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label56.Name = "Label56"
        Me.Label56.Size = New System.Drawing.Size(465, 15)
        Me.Label56.TabIndex = 15
        Me.Label56.Text = "Other (Include dividends, pensions, interest, trust income, annuities or royalti" & _
            "es.) "
        '
        'Label34
        '
        Me.Label34.AutoSize = True
        Me.Label34.Location = New System.Drawing.Point(2, 466)
        Me.Label34.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label34.Name = "Label34"
        Me.Label34.Size = New System.Drawing.Size(302, 15)
        Me.Label34.TabIndex = 28
        Me.Label34.Text = "Contributions to household living expense by others "
        '
        'Label30
        '
        Me.Label30.AutoSize = True
        Me.Label30.Location = New System.Drawing.Point(94, 440)
        Me.Label30.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label30.Name = "Label30"
        Me.Label30.Size = New System.Drawing.Size(206, 15)
        Me.Label30.TabIndex = 28
        Me.Label30.Text = "Rental income (net after expenses)"
        '
        'Label28
        '
        Me.Label28.AutoSize = True
        Me.Label28.Location = New System.Drawing.Point(129, 414)
        Me.Label28.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label28.Name = "Label28"
        Me.Label28.Size = New System.Drawing.Size(175, 15)
        Me.Label28.TabIndex = 28
        Me.Label28.Text = "Payments from prior spouse  "
        '
        'Label20
        '
        Me.Label20.AutoSize = True
        Me.Label20.Location = New System.Drawing.Point(230, 383)
        Me.Label20.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label20.Name = "Label20"
        Me.Label20.Size = New System.Drawing.Size(74, 15)
        Me.Label20.TabIndex = 28
        Me.Label20.Text = "Gifts/prizes "
        '
        'Label19
        '
        Me.Label19.AutoSize = True
        Me.Label19.Location = New System.Drawing.Point(127, 352)
        Me.Label19.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label19.Name = "Label19"
        Me.Label19.Size = New System.Drawing.Size(177, 15)
        Me.Label19.TabIndex = 28
        Me.Label19.Text = "Unemployment Compensation"
        '
        'Label32
        '
        Me.Label32.AutoSize = True
        Me.Label32.Location = New System.Drawing.Point(160, 293)
        Me.Label32.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label32.Name = "Label32"
        Me.Label32.Size = New System.Drawing.Size(144, 15)
        Me.Label32.TabIndex = 28
        Me.Label32.Text = "Social Security benefits "
        '
        'Label31
        '
        Me.Label31.AutoSize = True
        Me.Label31.Location = New System.Drawing.Point(84, 264)
        Me.Label31.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label31.Name = "Label31"
        Me.Label31.Size = New System.Drawing.Size(220, 15)
        Me.Label31.TabIndex = 25
        Me.Label31.Text = "Self-employment income (see below) "
        '
        'Label25
        '
        Me.Label25.AutoSize = True
        Me.Label25.Location = New System.Drawing.Point(273, 233)
        Me.Label25.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label25.Name = "Label25"
        Me.Label25.Size = New System.Drawing.Size(31, 15)
        Me.Label25.TabIndex = 22
        Me.Label25.Text = "Tips"
        '
        'Label3
        '
        Me.Label3.AutoSize = True
        Me.Label3.Location = New System.Drawing.Point(304, 13)
        Me.Label3.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(48, 15)
        Me.Label3.TabIndex = 2
        Me.Label3.Text = "Source"
        '
        'Label29
        '
        Me.Label29.AutoSize = True
        Me.Label29.Location = New System.Drawing.Point(364, 13)
        Me.Label29.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label29.Name = "Label29"
        Me.Label29.Size = New System.Drawing.Size(98, 15)
        Me.Label29.TabIndex = 2
        Me.Label29.Text = "Monthly Amount"
        '
        'Label23
        '
        Me.Label23.AutoSize = True
        Me.Label23.Location = New System.Drawing.Point(164, 203)
        Me.Label23.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label23.Name = "Label23"
        Me.Label23.Size = New System.Drawing.Size(140, 15)
        Me.Label23.TabIndex = 19
        Me.Label23.Text = "Commissions/bonuses "
        '
        'Label35
        '
        Me.Label35.AutoSize = True
        Me.Label35.Location = New System.Drawing.Point(33, 1326)
        Me.Label35.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label35.Name = "Label35"
        Me.Label35.Size = New System.Drawing.Size(295, 15)
        Me.Label35.TabIndex = 3
        Me.Label35.Text = "Total GROSS Monthly Income (Pay + Other Income) "
        '
        'uneTotalMonthlyIncome
        '
        Appearance40.BackColor = System.Drawing.Color.Red
        Appearance40.BackColorDisabled = System.Drawing.Color.Red
        Appearance40.FontData.BoldAsString = "False"
        Appearance40.FontData.Name = "Courier New"
        Appearance40.ForeColorDisabled = System.Drawing.Color.White
        Me.uneTotalMonthlyIncome.Appearance = Appearance40
        Me.uneTotalMonthlyIncome.BackColor = System.Drawing.Color.Red
        Me.uneTotalMonthlyIncome.Enabled = False
        Me.uneTotalMonthlyIncome.Font = New System.Drawing.Font("Courier New", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.uneTotalMonthlyIncome.FormatString = "#,##0;-#,##0"
        Me.uneTotalMonthlyIncome.Location = New System.Drawing.Point(360, 1321)
        Me.uneTotalMonthlyIncome.MaskInput = "-nnn,nnn,nnn,nnn,nnn"
        Me.uneTotalMonthlyIncome.Name = "uneTotalMonthlyIncome"
        Me.uneTotalMonthlyIncome.PromptChar = Global.Microsoft.VisualBasic.ChrW(32)
        Me.uneTotalMonthlyIncome.Size = New System.Drawing.Size(92, 23)
        Me.uneTotalMonthlyIncome.TabIndex = 5
        Me.uneTotalMonthlyIncome.TabNavigation = Infragistics.Win.UltraWinMaskedEdit.MaskedEditTabNavigation.NextControl
        Me.uneTotalMonthlyIncome.TabStop = False
        '
        'grpSelfEmpIncome
        '
        Me.grpSelfEmpIncome.Controls.Add(Me.grpBusinessInfo)
        Me.grpSelfEmpIncome.Controls.Add(Me.Label36)
        Me.grpSelfEmpIncome.Location = New System.Drawing.Point(3, 1353)
        Me.grpSelfEmpIncome.Name = "grpSelfEmpIncome"
        Me.grpSelfEmpIncome.Size = New System.Drawing.Size(751, 450)
        Me.grpSelfEmpIncome.TabIndex = 3
        Me.grpSelfEmpIncome.TabStop = False
        Me.grpSelfEmpIncome.Text = "Self-Employment Income"
        '
        'grpBusinessInfo
        '
        Me.grpBusinessInfo.Controls.Add(Me.unePercentOwn)
        Me.grpBusinessInfo.Controls.Add(Me.uneGrossBussRevenue)
        Me.grpBusinessInfo.Controls.Add(Me.dtBusinIncorporation)
        Me.grpBusinessInfo.Controls.Add(Me.uneOutStandingShares)
        Me.grpBusinessInfo.Controls.Add(Me.uneNuberOfShares)
        Me.grpBusinessInfo.Controls.Add(Me.txtBusPhone)
        Me.grpBusinessInfo.Controls.Add(Me.Label37)
        Me.grpBusinessInfo.Controls.Add(Me.Label57)
        Me.grpBusinessInfo.Controls.Add(Me.Label39)
        Me.grpBusinessInfo.Controls.Add(Me.Label38)
        Me.grpBusinessInfo.Controls.Add(Me.Label47)
        Me.grpBusinessInfo.Controls.Add(Me.cboState)
        Me.grpBusinessInfo.Controls.Add(Me.Label48)
        Me.grpBusinessInfo.Controls.Add(Me.GrossBussRevenue_EN)
        Me.grpBusinessInfo.Controls.Add(Me.OutStandingShares_EN)
        Me.grpBusinessInfo.Controls.Add(Me.NuberOfShares_EN)
        Me.grpBusinessInfo.Controls.Add(Me.PercentOwn_EN)
        Me.grpBusinessInfo.Controls.Add(Me.NatureOfBusiness_EN)
        Me.grpBusinessInfo.Controls.Add(Me.NatureOfInte_EN)
        Me.grpBusinessInfo.Controls.Add(Me.IncorpDt_EN)
        Me.grpBusinessInfo.Controls.Add(Me.State_EN)
        Me.grpBusinessInfo.Controls.Add(Me.BusNature_EN)
        Me.grpBusinessInfo.Controls.Add(Me.BusinessName_EN)
        Me.grpBusinessInfo.Controls.Add(Me.mskBusZip)
        Me.grpBusinessInfo.Controls.Add(Me.Label40)
        Me.grpBusinessInfo.Controls.Add(Me.txtBusState)
        Me.grpBusinessInfo.Controls.Add(Me.Label41)
        Me.grpBusinessInfo.Controls.Add(Me.txtBusCity)
        Me.grpBusinessInfo.Controls.Add(Me.Label43)
        Me.grpBusinessInfo.Controls.Add(Me.txtBusAdd2)
        Me.grpBusinessInfo.Controls.Add(Me.Label44)
        Me.grpBusinessInfo.Controls.Add(Me.txtBusAdd1)
        Me.grpBusinessInfo.Controls.Add(Me.Label45)
        Me.grpBusinessInfo.Controls.Add(Me.txtNatureOfBusiness)
        Me.grpBusinessInfo.Controls.Add(Me.txtNatureOfInte)
        Me.grpBusinessInfo.Controls.Add(Me.txtBusinessEntity)
        Me.grpBusinessInfo.Controls.Add(Me.Label50)
        Me.grpBusinessInfo.Controls.Add(Me.Label49)
        Me.grpBusinessInfo.Controls.Add(Me.Label59)
        Me.grpBusinessInfo.Controls.Add(Me.Label58)
        Me.grpBusinessInfo.Controls.Add(Me.txtBusName)
        Me.grpBusinessInfo.Controls.Add(Me.Label46)
        Me.grpBusinessInfo.Location = New System.Drawing.Point(8, 51)
        Me.grpBusinessInfo.Name = "grpBusinessInfo"
        Me.grpBusinessInfo.Size = New System.Drawing.Size(735, 390)
        Me.grpBusinessInfo.TabIndex = 0
        Me.grpBusinessInfo.TabStop = False
        Me.grpBusinessInfo.Text = "Business Info"
        '
        'unePercentOwn
        '
        Me.unePercentOwn.Font = New System.Drawing.Font("Courier New", 9.0!)
        Me.unePercentOwn.FormatString = "###.##"
        Me.unePercentOwn.Location = New System.Drawing.Point(229, 265)
        Me.unePercentOwn.MaskInput = "nnn.nn"
        Me.unePercentOwn.Name = "unePercentOwn"
        Me.unePercentOwn.Size = New System.Drawing.Size(62, 23)
        Me.unePercentOwn.TabIndex = 12
        '
        'uneGrossBussRevenue
        '
        Me.uneGrossBussRevenue.BackColor = System.Drawing.Color.Transparent
        Me.uneGrossBussRevenue.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.uneGrossBussRevenue.Location = New System.Drawing.Point(229, 351)
        Me.uneGrossBussRevenue.Name = "uneGrossBussRevenue"
        Me.uneGrossBussRevenue.ShowCalc = True
        Me.uneGrossBussRevenue.ShowHelp = True
        Me.uneGrossBussRevenue.Size = New System.Drawing.Size(117, 32)
        Me.uneGrossBussRevenue.TabIndex = 15
        '
        'dtBusinIncorporation
        '
        Me.dtBusinIncorporation.Font = New System.Drawing.Font("Courier New", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.dtBusinIncorporation.Format = System.Windows.Forms.DateTimePickerFormat.[Short]
        Me.dtBusinIncorporation.Location = New System.Drawing.Point(229, 182)
        Me.dtBusinIncorporation.Name = "dtBusinIncorporation"
        Me.dtBusinIncorporation.ShowCheckBox = True
        Me.dtBusinIncorporation.Size = New System.Drawing.Size(113, 21)
        Me.dtBusinIncorporation.TabIndex = 9
        '
        'uneOutStandingShares
        '
        Me.uneOutStandingShares.Font = New System.Drawing.Font("Courier New", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.uneOutStandingShares.FormatString = "#,##0;-#,##0"
        Me.uneOutStandingShares.Location = New System.Drawing.Point(229, 324)
        Me.uneOutStandingShares.MaskInput = "nnnnnnnnnnnnnnnnnnnnn"
        Me.uneOutStandingShares.Name = "uneOutStandingShares"
        Me.uneOutStandingShares.Nullable = True
        Me.uneOutStandingShares.PromptChar = Global.Microsoft.VisualBasic.ChrW(32)
        Me.uneOutStandingShares.Size = New System.Drawing.Size(92, 23)
        Me.uneOutStandingShares.SpinButtonAlignment = Infragistics.Win.ButtonAlignment.Right
        Me.uneOutStandingShares.TabIndex = 14
        Me.uneOutStandingShares.TabNavigation = Infragistics.Win.UltraWinMaskedEdit.MaskedEditTabNavigation.NextControl
        Me.uneOutStandingShares.Value = Nothing
        '
        'uneNuberOfShares
        '
        Me.uneNuberOfShares.Font = New System.Drawing.Font("Courier New", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.uneNuberOfShares.FormatString = "#,##0;-#,##0"
        Me.uneNuberOfShares.Location = New System.Drawing.Point(229, 295)
        Me.uneNuberOfShares.MaskInput = "nnnnnnnnnnnnnnnnnnnnn"
        Me.uneNuberOfShares.Name = "uneNuberOfShares"
        Me.uneNuberOfShares.Nullable = True
        Me.uneNuberOfShares.PromptChar = Global.Microsoft.VisualBasic.ChrW(32)
        Me.uneNuberOfShares.Size = New System.Drawing.Size(90, 23)
        Me.uneNuberOfShares.SpinButtonAlignment = Infragistics.Win.ButtonAlignment.Right
        Me.uneNuberOfShares.TabIndex = 13
        Me.uneNuberOfShares.TabNavigation = Infragistics.Win.UltraWinMaskedEdit.MaskedEditTabNavigation.NextControl
        Me.uneNuberOfShares.Value = Nothing
        '
        'txtBusPhone
        '
        Me.txtBusPhone.Font = New System.Drawing.Font("Courier New", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtBusPhone.Location = New System.Drawing.Point(229, 95)
        Me.txtBusPhone.Margin = New System.Windows.Forms.Padding(4)
        Me.txtBusPhone.Name = "txtBusPhone"
        Me.txtBusPhone.Size = New System.Drawing.Size(140, 21)
        Me.txtBusPhone.TabIndex = 6
        '
        'Label37
        '
        Me.Label37.AutoSize = True
        Me.Label37.BackColor = System.Drawing.Color.Transparent
        Me.Label37.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Bold)
        Me.Label37.Location = New System.Drawing.Point(34, 155)
        Me.Label37.Name = "Label37"
        Me.Label37.Size = New System.Drawing.Size(188, 15)
        Me.Label37.TabIndex = 15
        Me.Label37.Text = "State of incorporation/formation"
        '
        'Label57
        '
        Me.Label57.AutoSize = True
        Me.Label57.BackColor = System.Drawing.Color.Transparent
        Me.Label57.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Bold)
        Me.Label57.Location = New System.Drawing.Point(105, 241)
        Me.Label57.Name = "Label57"
        Me.Label57.Size = New System.Drawing.Size(117, 15)
        Me.Label57.TabIndex = 15
        Me.Label57.Text = "Nature of business "
        '
        'Label39
        '
        Me.Label39.AutoSize = True
        Me.Label39.BackColor = System.Drawing.Color.Transparent
        Me.Label39.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Bold)
        Me.Label39.Location = New System.Drawing.Point(85, 213)
        Me.Label39.Name = "Label39"
        Me.Label39.Size = New System.Drawing.Size(137, 15)
        Me.Label39.TabIndex = 15
        Me.Label39.Text = "Nature of your interest "
        '
        'Label38
        '
        Me.Label38.AutoSize = True
        Me.Label38.BackColor = System.Drawing.Color.Transparent
        Me.Label38.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Bold)
        Me.Label38.Location = New System.Drawing.Point(38, 183)
        Me.Label38.Name = "Label38"
        Me.Label38.Size = New System.Drawing.Size(184, 15)
        Me.Label38.TabIndex = 15
        Me.Label38.Text = "Date of incorporation/formation"
        '
        'Label47
        '
        Me.Label47.AutoSize = True
        Me.Label47.BackColor = System.Drawing.Color.Transparent
        Me.Label47.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Bold)
        Me.Label47.Location = New System.Drawing.Point(86, 126)
        Me.Label47.Name = "Label47"
        Me.Label47.Size = New System.Drawing.Size(136, 15)
        Me.Label47.TabIndex = 15
        Me.Label47.Text = "Type of business entity"
        '
        'cboState
        '
        Me.cboState.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cboState.Font = New System.Drawing.Font("Courier New", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cboState.FormattingEnabled = True
        Me.cboState.Location = New System.Drawing.Point(229, 152)
        Me.cboState.Name = "cboState"
        Me.cboState.Size = New System.Drawing.Size(140, 23)
        Me.cboState.TabIndex = 8
        '
        'Label48
        '
        Me.Label48.AutoSize = True
        Me.Label48.Location = New System.Drawing.Point(179, 98)
        Me.Label48.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label48.Name = "Label48"
        Me.Label48.Size = New System.Drawing.Size(43, 15)
        Me.Label48.TabIndex = 13
        Me.Label48.Text = "Phone"
        '
        'GrossBussRevenue_EN
        '
        Me.GrossBussRevenue_EN.Location = New System.Drawing.Point(348, 357)
        Me.GrossBussRevenue_EN.Name = "GrossBussRevenue_EN"
        Me.GrossBussRevenue_EN.Size = New System.Drawing.Size(20, 21)
        Me.GrossBussRevenue_EN.TabIndex = 17
        Me.GrossBussRevenue_EN.TabStop = False
        Me.GrossBussRevenue_EN.UseVisualStyleBackColor = True
        '
        'OutStandingShares_EN
        '
        Me.OutStandingShares_EN.Location = New System.Drawing.Point(348, 325)
        Me.OutStandingShares_EN.Name = "OutStandingShares_EN"
        Me.OutStandingShares_EN.Size = New System.Drawing.Size(20, 21)
        Me.OutStandingShares_EN.TabIndex = 17
        Me.OutStandingShares_EN.TabStop = False
        Me.OutStandingShares_EN.UseVisualStyleBackColor = True
        '
        'NuberOfShares_EN
        '
        Me.NuberOfShares_EN.Location = New System.Drawing.Point(348, 297)
        Me.NuberOfShares_EN.Name = "NuberOfShares_EN"
        Me.NuberOfShares_EN.Size = New System.Drawing.Size(20, 21)
        Me.NuberOfShares_EN.TabIndex = 17
        Me.NuberOfShares_EN.TabStop = False
        Me.NuberOfShares_EN.UseVisualStyleBackColor = True
        '
        'PercentOwn_EN
        '
        Me.PercentOwn_EN.Location = New System.Drawing.Point(315, 267)
        Me.PercentOwn_EN.Name = "PercentOwn_EN"
        Me.PercentOwn_EN.Size = New System.Drawing.Size(20, 21)
        Me.PercentOwn_EN.TabIndex = 17
        Me.PercentOwn_EN.TabStop = False
        Me.PercentOwn_EN.UseVisualStyleBackColor = True
        '
        'NatureOfBusiness_EN
        '
        Me.NatureOfBusiness_EN.Location = New System.Drawing.Point(434, 238)
        Me.NatureOfBusiness_EN.Name = "NatureOfBusiness_EN"
        Me.NatureOfBusiness_EN.Size = New System.Drawing.Size(20, 21)
        Me.NatureOfBusiness_EN.TabIndex = 17
        Me.NatureOfBusiness_EN.TabStop = False
        Me.NatureOfBusiness_EN.UseVisualStyleBackColor = True
        '
        'NatureOfInte_EN
        '
        Me.NatureOfInte_EN.Location = New System.Drawing.Point(434, 210)
        Me.NatureOfInte_EN.Name = "NatureOfInte_EN"
        Me.NatureOfInte_EN.Size = New System.Drawing.Size(20, 21)
        Me.NatureOfInte_EN.TabIndex = 17
        Me.NatureOfInte_EN.TabStop = False
        Me.NatureOfInte_EN.UseVisualStyleBackColor = True
        '
        'IncorpDt_EN
        '
        Me.IncorpDt_EN.Location = New System.Drawing.Point(351, 182)
        Me.IncorpDt_EN.Name = "IncorpDt_EN"
        Me.IncorpDt_EN.Size = New System.Drawing.Size(20, 21)
        Me.IncorpDt_EN.TabIndex = 17
        Me.IncorpDt_EN.TabStop = False
        Me.IncorpDt_EN.UseVisualStyleBackColor = True
        '
        'State_EN
        '
        Me.State_EN.Location = New System.Drawing.Point(381, 155)
        Me.State_EN.Name = "State_EN"
        Me.State_EN.Size = New System.Drawing.Size(20, 21)
        Me.State_EN.TabIndex = 17
        Me.State_EN.TabStop = False
        Me.State_EN.UseVisualStyleBackColor = True
        '
        'BusNature_EN
        '
        Me.BusNature_EN.Location = New System.Drawing.Point(434, 123)
        Me.BusNature_EN.Name = "BusNature_EN"
        Me.BusNature_EN.Size = New System.Drawing.Size(20, 21)
        Me.BusNature_EN.TabIndex = 17
        Me.BusNature_EN.TabStop = False
        Me.BusNature_EN.UseVisualStyleBackColor = True
        '
        'BusinessName_EN
        '
        Me.BusinessName_EN.Location = New System.Drawing.Point(434, 13)
        Me.BusinessName_EN.Name = "BusinessName_EN"
        Me.BusinessName_EN.Size = New System.Drawing.Size(20, 21)
        Me.BusinessName_EN.TabIndex = 2
        Me.BusinessName_EN.TabStop = False
        Me.BusinessName_EN.UseVisualStyleBackColor = True
        '
        'mskBusZip
        '
        Appearance39.FontData.BoldAsString = "False"
        Me.mskBusZip.Appearance = Appearance39
        Me.mskBusZip.DataMode = Infragistics.Win.UltraWinMaskedEdit.MaskMode.Raw
        Me.mskBusZip.EditAs = Infragistics.Win.UltraWinMaskedEdit.EditAsType.String
        Me.mskBusZip.InputMask = "99999-9999"
        Me.mskBusZip.Location = New System.Drawing.Point(565, 68)
        Me.mskBusZip.Name = "mskBusZip"
        Me.mskBusZip.PromptChar = Global.Microsoft.VisualBasic.ChrW(32)
        Me.mskBusZip.Size = New System.Drawing.Size(76, 21)
        Me.mskBusZip.TabIndex = 5
        Me.mskBusZip.TabNavigation = Infragistics.Win.UltraWinMaskedEdit.MaskedEditTabNavigation.NextControl
        '
        'Label40
        '
        Me.Label40.AutoSize = True
        Me.Label40.Location = New System.Drawing.Point(538, 71)
        Me.Label40.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label40.Name = "Label40"
        Me.Label40.Size = New System.Drawing.Size(24, 15)
        Me.Label40.TabIndex = 11
        Me.Label40.Text = "Zip"
        '
        'txtBusState
        '
        Me.txtBusState.Font = New System.Drawing.Font("Courier New", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtBusState.Location = New System.Drawing.Point(488, 67)
        Me.txtBusState.Margin = New System.Windows.Forms.Padding(4)
        Me.txtBusState.MaxLength = 2
        Me.txtBusState.Name = "txtBusState"
        Me.txtBusState.Size = New System.Drawing.Size(40, 21)
        Me.txtBusState.TabIndex = 4
        '
        'Label41
        '
        Me.Label41.AutoSize = True
        Me.Label41.Location = New System.Drawing.Point(446, 71)
        Me.Label41.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label41.Name = "Label41"
        Me.Label41.Size = New System.Drawing.Size(37, 15)
        Me.Label41.TabIndex = 9
        Me.Label41.Text = "State"
        '
        'txtBusCity
        '
        Me.txtBusCity.Font = New System.Drawing.Font("Courier New", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtBusCity.Location = New System.Drawing.Point(229, 67)
        Me.txtBusCity.Margin = New System.Windows.Forms.Padding(4)
        Me.txtBusCity.MaxLength = 60
        Me.txtBusCity.Name = "txtBusCity"
        Me.txtBusCity.Size = New System.Drawing.Size(199, 21)
        Me.txtBusCity.TabIndex = 3
        '
        'Label43
        '
        Me.Label43.AutoSize = True
        Me.Label43.Location = New System.Drawing.Point(194, 70)
        Me.Label43.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label43.Name = "Label43"
        Me.Label43.Size = New System.Drawing.Size(28, 15)
        Me.Label43.TabIndex = 7
        Me.Label43.Text = "City"
        '
        'txtBusAdd2
        '
        Me.txtBusAdd2.Font = New System.Drawing.Font("Courier New", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtBusAdd2.Location = New System.Drawing.Point(502, 40)
        Me.txtBusAdd2.Margin = New System.Windows.Forms.Padding(4)
        Me.txtBusAdd2.MaxLength = 60
        Me.txtBusAdd2.Name = "txtBusAdd2"
        Me.txtBusAdd2.Size = New System.Drawing.Size(199, 21)
        Me.txtBusAdd2.TabIndex = 2
        '
        'Label44
        '
        Me.Label44.AutoSize = True
        Me.Label44.Location = New System.Drawing.Point(435, 43)
        Me.Label44.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label44.Name = "Label44"
        Me.Label44.Size = New System.Drawing.Size(62, 15)
        Me.Label44.TabIndex = 5
        Me.Label44.Text = "Address2"
        '
        'txtBusAdd1
        '
        Me.txtBusAdd1.Font = New System.Drawing.Font("Courier New", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtBusAdd1.Location = New System.Drawing.Point(229, 40)
        Me.txtBusAdd1.Margin = New System.Windows.Forms.Padding(4)
        Me.txtBusAdd1.MaxLength = 60
        Me.txtBusAdd1.Name = "txtBusAdd1"
        Me.txtBusAdd1.Size = New System.Drawing.Size(199, 21)
        Me.txtBusAdd1.TabIndex = 1
        '
        'Label45
        '
        Me.Label45.AutoSize = True
        Me.Label45.Location = New System.Drawing.Point(160, 43)
        Me.Label45.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label45.Name = "Label45"
        Me.Label45.Size = New System.Drawing.Size(62, 15)
        Me.Label45.TabIndex = 3
        Me.Label45.Text = "Address1"
        '
        'txtNatureOfBusiness
        '
        Me.txtNatureOfBusiness.Font = New System.Drawing.Font("Courier New", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtNatureOfBusiness.Location = New System.Drawing.Point(229, 238)
        Me.txtNatureOfBusiness.Margin = New System.Windows.Forms.Padding(4)
        Me.txtNatureOfBusiness.MaxLength = 30
        Me.txtNatureOfBusiness.Name = "txtNatureOfBusiness"
        Me.txtNatureOfBusiness.Size = New System.Drawing.Size(199, 21)
        Me.txtNatureOfBusiness.TabIndex = 11
        '
        'txtNatureOfInte
        '
        Me.txtNatureOfInte.Font = New System.Drawing.Font("Courier New", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtNatureOfInte.Location = New System.Drawing.Point(229, 210)
        Me.txtNatureOfInte.Margin = New System.Windows.Forms.Padding(4)
        Me.txtNatureOfInte.MaxLength = 30
        Me.txtNatureOfInte.Name = "txtNatureOfInte"
        Me.txtNatureOfInte.Size = New System.Drawing.Size(199, 21)
        Me.txtNatureOfInte.TabIndex = 10
        '
        'txtBusinessEntity
        '
        Me.txtBusinessEntity.Font = New System.Drawing.Font("Courier New", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtBusinessEntity.Location = New System.Drawing.Point(229, 123)
        Me.txtBusinessEntity.Margin = New System.Windows.Forms.Padding(4)
        Me.txtBusinessEntity.MaxLength = 30
        Me.txtBusinessEntity.Name = "txtBusinessEntity"
        Me.txtBusinessEntity.Size = New System.Drawing.Size(199, 21)
        Me.txtBusinessEntity.TabIndex = 7
        '
        'Label50
        '
        Me.Label50.AutoSize = True
        Me.Label50.Location = New System.Drawing.Point(8, 360)
        Me.Label50.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label50.Name = "Label50"
        Me.Label50.Size = New System.Drawing.Size(214, 15)
        Me.Label50.TabIndex = 21
        Me.Label50.Text = "Gross sales/revenue last 12 months "
        '
        'Label49
        '
        Me.Label49.AutoSize = True
        Me.Label49.Location = New System.Drawing.Point(7, 325)
        Me.Label49.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label49.Name = "Label49"
        Me.Label49.Size = New System.Drawing.Size(215, 15)
        Me.Label49.TabIndex = 21
        Me.Label49.Text = "Total issued and outstanding shares "
        '
        'Label59
        '
        Me.Label59.AutoSize = True
        Me.Label59.Location = New System.Drawing.Point(61, 297)
        Me.Label59.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label59.Name = "Label59"
        Me.Label59.Size = New System.Drawing.Size(161, 15)
        Me.Label59.TabIndex = 21
        Me.Label59.Text = "Number of shares of stock "
        '
        'Label58
        '
        Me.Label58.AutoSize = True
        Me.Label58.Location = New System.Drawing.Point(104, 270)
        Me.Label58.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label58.Name = "Label58"
        Me.Label58.Size = New System.Drawing.Size(118, 15)
        Me.Label58.TabIndex = 21
        Me.Label58.Text = "Percent ownership "
        '
        'txtBusName
        '
        Me.txtBusName.Font = New System.Drawing.Font("Courier New", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtBusName.Location = New System.Drawing.Point(229, 13)
        Me.txtBusName.Margin = New System.Windows.Forms.Padding(4)
        Me.txtBusName.MaxLength = 30
        Me.txtBusName.Name = "txtBusName"
        Me.txtBusName.Size = New System.Drawing.Size(199, 21)
        Me.txtBusName.TabIndex = 0
        '
        'Label46
        '
        Me.Label46.AutoSize = True
        Me.Label46.Location = New System.Drawing.Point(126, 16)
        Me.Label46.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label46.Name = "Label46"
        Me.Label46.Size = New System.Drawing.Size(96, 15)
        Me.Label46.TabIndex = 0
        Me.Label46.Text = "Business Name"
        '
        'Label36
        '
        Me.Label36.ForeColor = System.Drawing.Color.Red
        Me.Label36.Location = New System.Drawing.Point(7, 16)
        Me.Label36.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label36.Name = "Label36"
        Me.Label36.Size = New System.Drawing.Size(724, 35)
        Me.Label36.TabIndex = 0
        Me.Label36.Text = "If you are self-employed, a member of a partnership, or a shareholder of a closel" & _
            "y held corporation, provide the following information:"
        '
        'Label55
        '
        Me.Label55.AutoSize = True
        Me.Label55.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label55.Location = New System.Drawing.Point(5, 1813)
        Me.Label55.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label55.Name = "Label55"
        Me.Label55.Size = New System.Drawing.Size(360, 15)
        Me.Label55.TabIndex = 7
        Me.Label55.Text = "Notes (for internal use only - will not be printed with Finances) :"
        Me.Label55.TextAlign = System.Drawing.ContentAlignment.TopCenter
        '
        'txtInternalNotes
        '
        Me.txtInternalNotes.Font = New System.Drawing.Font("Courier New", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtInternalNotes.Location = New System.Drawing.Point(2, 1829)
        Me.txtInternalNotes.Multiline = True
        Me.txtInternalNotes.Name = "txtInternalNotes"
        Me.txtInternalNotes.ScrollBars = System.Windows.Forms.ScrollBars.Vertical
        Me.txtInternalNotes.Size = New System.Drawing.Size(752, 87)
        Me.txtInternalNotes.TabIndex = 3
        '
        'TotalGrossMoIncome_EN
        '
        Me.TotalGrossMoIncome_EN.Location = New System.Drawing.Point(329, 1321)
        Me.TotalGrossMoIncome_EN.Name = "TotalGrossMoIncome_EN"
        Me.TotalGrossMoIncome_EN.Size = New System.Drawing.Size(20, 21)
        Me.TotalGrossMoIncome_EN.TabIndex = 44
        Me.TotalGrossMoIncome_EN.TabStop = False
        Me.TotalGrossMoIncome_EN.UseVisualStyleBackColor = True
        '
        'GroupBox1
        '
        Me.GroupBox1.Controls.Add(Me.txtEPBE_Other)
        Me.GroupBox1.Controls.Add(Me.uccOtherEmployerExpPaid)
        Me.GroupBox1.Controls.Add(Me.uccAutoMobile_Misc)
        Me.GroupBox1.Controls.Add(Me.uccLodging)
        Me.GroupBox1.Controls.Add(Me.uccAutoMob_Allowance)
        Me.GroupBox1.Controls.Add(Me.OtherEmployerExpPaid_EN)
        Me.GroupBox1.Controls.Add(Me.Lodging_EN)
        Me.GroupBox1.Controls.Add(Me.AutoMobileMisc_EN)
        Me.GroupBox1.Controls.Add(Me.Label18)
        Me.GroupBox1.Controls.Add(Me.Label17)
        Me.GroupBox1.Controls.Add(Me.AutoMobAllowance_EN)
        Me.GroupBox1.Controls.Add(Me.Label15)
        Me.GroupBox1.Controls.Add(Me.Label14)
        Me.GroupBox1.Controls.Add(Me.ExpenssPaidByEmployer_EN)
        Me.GroupBox1.Controls.Add(Me.Label26)
        Me.GroupBox1.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.GroupBox1.Location = New System.Drawing.Point(16, 687)
        Me.GroupBox1.Margin = New System.Windows.Forms.Padding(4)
        Me.GroupBox1.Name = "GroupBox1"
        Me.GroupBox1.Padding = New System.Windows.Forms.Padding(4)
        Me.GroupBox1.Size = New System.Drawing.Size(730, 154)
        Me.GroupBox1.TabIndex = 1
        Me.GroupBox1.TabStop = False
        '
        'txtEPBE_Other
        '
        Me.txtEPBE_Other.Font = New System.Drawing.Font("Courier New", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtEPBE_Other.Location = New System.Drawing.Point(124, 123)
        Me.txtEPBE_Other.MaxLength = 20
        Me.txtEPBE_Other.Name = "txtEPBE_Other"
        Me.txtEPBE_Other.Size = New System.Drawing.Size(165, 21)
        Me.txtEPBE_Other.TabIndex = 18
        '
        'uccOtherEmployerExpPaid
        '
        Me.uccOtherEmployerExpPaid.BackColor = System.Drawing.Color.Transparent
        Me.uccOtherEmployerExpPaid.Location = New System.Drawing.Point(327, 122)
        Me.uccOtherEmployerExpPaid.Name = "uccOtherEmployerExpPaid"
        Me.uccOtherEmployerExpPaid.ShowCalc = True
        Me.uccOtherEmployerExpPaid.ShowHelp = True
        Me.uccOtherEmployerExpPaid.Size = New System.Drawing.Size(128, 27)
        Me.uccOtherEmployerExpPaid.TabIndex = 3
        '
        'uccAutoMobile_Misc
        '
        Me.uccAutoMobile_Misc.BackColor = System.Drawing.Color.Transparent
        Me.uccAutoMobile_Misc.Location = New System.Drawing.Point(327, 64)
        Me.uccAutoMobile_Misc.Name = "uccAutoMobile_Misc"
        Me.uccAutoMobile_Misc.ShowCalc = True
        Me.uccAutoMobile_Misc.ShowHelp = True
        Me.uccAutoMobile_Misc.Size = New System.Drawing.Size(128, 27)
        Me.uccAutoMobile_Misc.TabIndex = 1
        '
        'uccLodging
        '
        Me.uccLodging.BackColor = System.Drawing.Color.Transparent
        Me.uccLodging.Location = New System.Drawing.Point(327, 93)
        Me.uccLodging.Name = "uccLodging"
        Me.uccLodging.ShowCalc = True
        Me.uccLodging.ShowHelp = True
        Me.uccLodging.Size = New System.Drawing.Size(128, 27)
        Me.uccLodging.TabIndex = 2
        '
        'uccAutoMob_Allowance
        '
        Me.uccAutoMob_Allowance.BackColor = System.Drawing.Color.Transparent
        Me.uccAutoMob_Allowance.Location = New System.Drawing.Point(327, 35)
        Me.uccAutoMob_Allowance.Name = "uccAutoMob_Allowance"
        Me.uccAutoMob_Allowance.ShowCalc = True
        Me.uccAutoMob_Allowance.ShowHelp = True
        Me.uccAutoMob_Allowance.Size = New System.Drawing.Size(128, 27)
        Me.uccAutoMob_Allowance.TabIndex = 0
        '
        'OtherEmployerExpPaid_EN
        '
        Me.OtherEmployerExpPaid_EN.Location = New System.Drawing.Point(295, 123)
        Me.OtherEmployerExpPaid_EN.Name = "OtherEmployerExpPaid_EN"
        Me.OtherEmployerExpPaid_EN.Size = New System.Drawing.Size(20, 21)
        Me.OtherEmployerExpPaid_EN.TabIndex = 17
        Me.OtherEmployerExpPaid_EN.TabStop = False
        Me.OtherEmployerExpPaid_EN.UseVisualStyleBackColor = True
        '
        'Lodging_EN
        '
        Me.Lodging_EN.Location = New System.Drawing.Point(295, 95)
        Me.Lodging_EN.Name = "Lodging_EN"
        Me.Lodging_EN.Size = New System.Drawing.Size(20, 21)
        Me.Lodging_EN.TabIndex = 14
        Me.Lodging_EN.TabStop = False
        Me.Lodging_EN.UseVisualStyleBackColor = True
        '
        'AutoMobileMisc_EN
        '
        Me.AutoMobileMisc_EN.Location = New System.Drawing.Point(295, 67)
        Me.AutoMobileMisc_EN.Name = "AutoMobileMisc_EN"
        Me.AutoMobileMisc_EN.Size = New System.Drawing.Size(20, 21)
        Me.AutoMobileMisc_EN.TabIndex = 11
        Me.AutoMobileMisc_EN.TabStop = False
        Me.AutoMobileMisc_EN.UseVisualStyleBackColor = True
        '
        'Label18
        '
        Me.Label18.AutoSize = True
        Me.Label18.Location = New System.Drawing.Point(81, 126)
        Me.Label18.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label18.Name = "Label18"
        Me.Label18.Size = New System.Drawing.Size(39, 15)
        Me.Label18.TabIndex = 16
        Me.Label18.Text = "Other"
        '
        'Label17
        '
        Me.Label17.AutoSize = True
        Me.Label17.Location = New System.Drawing.Point(241, 98)
        Me.Label17.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label17.Name = "Label17"
        Me.Label17.Size = New System.Drawing.Size(52, 15)
        Me.Label17.TabIndex = 13
        Me.Label17.Text = "Lodging"
        '
        'AutoMobAllowance_EN
        '
        Me.AutoMobAllowance_EN.Location = New System.Drawing.Point(295, 39)
        Me.AutoMobAllowance_EN.Name = "AutoMobAllowance_EN"
        Me.AutoMobAllowance_EN.Size = New System.Drawing.Size(20, 21)
        Me.AutoMobAllowance_EN.TabIndex = 8
        Me.AutoMobAllowance_EN.TabStop = False
        Me.AutoMobAllowance_EN.UseVisualStyleBackColor = True
        '
        'Label15
        '
        Me.Label15.AutoSize = True
        Me.Label15.Location = New System.Drawing.Point(13, 70)
        Me.Label15.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label15.Name = "Label15"
        Me.Label15.Size = New System.Drawing.Size(280, 15)
        Me.Label15.TabIndex = 10
        Me.Label15.Text = "Auto expenses, such as gas, repairs, insurance "
        '
        'Label14
        '
        Me.Label14.AutoSize = True
        Me.Label14.Location = New System.Drawing.Point(90, 42)
        Me.Label14.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label14.Name = "Label14"
        Me.Label14.Size = New System.Drawing.Size(202, 15)
        Me.Label14.TabIndex = 7
        Me.Label14.Text = "Automobile provision or allowance"
        '
        'ExpenssPaidByEmployer_EN
        '
        Me.ExpenssPaidByEmployer_EN.Location = New System.Drawing.Point(224, 15)
        Me.ExpenssPaidByEmployer_EN.Name = "ExpenssPaidByEmployer_EN"
        Me.ExpenssPaidByEmployer_EN.Size = New System.Drawing.Size(20, 21)
        Me.ExpenssPaidByEmployer_EN.TabIndex = 5
        Me.ExpenssPaidByEmployer_EN.TabStop = False
        Me.ExpenssPaidByEmployer_EN.UseVisualStyleBackColor = True
        '
        'Label26
        '
        Me.Label26.AutoSize = True
        Me.Label26.Font = New System.Drawing.Font("Arial", 9.0!, CType((System.Drawing.FontStyle.Bold Or System.Drawing.FontStyle.Italic), System.Drawing.FontStyle), System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label26.Location = New System.Drawing.Point(8, 18)
        Me.Label26.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label26.Name = "Label26"
        Me.Label26.Size = New System.Drawing.Size(212, 15)
        Me.Label26.TabIndex = 0
        Me.Label26.Text = "Expenses paid for by your employer"
        '
        'ucFinancesIncome
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(96.0!, 96.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Dpi
        Me.AutoScroll = True
        Me.BackColor = System.Drawing.Color.Transparent
        Me.Controls.Add(Me.GroupBox1)
        Me.Controls.Add(Me.Label55)
        Me.Controls.Add(Me.txtInternalNotes)
        Me.Controls.Add(Me.grpSelfEmpIncome)
        Me.Controls.Add(Me.grpOtherIncome)
        Me.Controls.Add(Me.grpPayrollIncome)
        Me.Controls.Add(Me.uneTotalMonthlyIncome)
        Me.Controls.Add(Me.grpLabels_)
        Me.Controls.Add(Me.Label35)
        Me.Controls.Add(Me.TotalGrossMoIncome_EN)
        Me.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Name = "ucFinancesIncome"
        Me.Size = New System.Drawing.Size(780, 1932)
        Me.grpLabels_.ResumeLayout(False)
        Me.grpLabels_.PerformLayout()
        Me.grpPayrollIncome.ResumeLayout(False)
        Me.grpPayrollIncome.PerformLayout()
        CType(Me.uneNetMonthlyPay, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.uneNetPayPerPeriod, System.ComponentModel.ISupportInitialize).EndInit()
        Me.grpItemizedDeductions.ResumeLayout(False)
        Me.grpItemizedDeductions.PerformLayout()
        CType(Me.uneTotalDeductions, System.ComponentModel.ISupportInitialize).EndInit()
        Me.grpOtherIncome.ResumeLayout(False)
        Me.grpOtherIncome.PerformLayout()
        CType(Me.uneTotalMonthlyIncome, System.ComponentModel.ISupportInitialize).EndInit()
        Me.grpSelfEmpIncome.ResumeLayout(False)
        Me.grpBusinessInfo.ResumeLayout(False)
        Me.grpBusinessInfo.PerformLayout()
        CType(Me.unePercentOwn, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.uneOutStandingShares, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.uneNuberOfShares, System.ComponentModel.ISupportInitialize).EndInit()
        Me.GroupBox1.ResumeLayout(False)
        Me.GroupBox1.PerformLayout()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub

End Class
