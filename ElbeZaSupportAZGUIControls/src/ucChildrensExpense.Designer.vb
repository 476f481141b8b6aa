Partial Class ucChildrensExpense
    Inherits System.Windows.Forms.UserControl

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(ucChildrensExpense))
        Dim Appearance1 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim Appearance2 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim Appearance3 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim Appearance4 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim Appearance5 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim Appearance6 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Me.Label55 = New System.Windows.Forms.Label
        Me.Label1 = New System.Windows.Forms.Label
        Me.grpChildExpenses = New System.Windows.Forms.GroupBox
        Me.grpExtExpenses = New System.Windows.Forms.GroupBox
        Me.cboEE_ForSelf = New System.Windows.Forms.ComboBox
        Me.cboEE_ForChildren = New System.Windows.Forms.ComboBox
        Me.uccEE_ForSelf = New ElbeZa.SupportAZ.CalcAmountCtl.ucCalcAmount
        Me.uccEE_ForChildren = New ElbeZa.SupportAZ.CalcAmountCtl.ucCalcAmount
        Me.txtEE_ExplainForChildren = New System.Windows.Forms.TextBox
        Me.txtEE_ExplainForSelf = New System.Windows.Forms.TextBox
        Me.EEForSelf_EN = New System.Windows.Forms.Button
        Me.EEForChildren_EN = New System.Windows.Forms.Button
        Me.Label33 = New System.Windows.Forms.Label
        Me.Label23 = New System.Windows.Forms.Label
        Me.Label26 = New System.Windows.Forms.Label
        Me.Label20 = New System.Windows.Forms.Label
        Me.grpAlimony = New System.Windows.Forms.GroupBox
        Me.cboAlimony_PaidPrivious = New System.Windows.Forms.ComboBox
        Me.AlimonyPaidPrivious_EN = New System.Windows.Forms.Button
        Me.uccAlimony_PaidPrivious = New ElbeZa.SupportAZ.CalcAmountCtl.ucCalcAmount
        Me.Label32 = New System.Windows.Forms.Label
        Me.grpCOCS = New System.Windows.Forms.GroupBox
        Me.cboCOCS_CashMedicalSupport = New System.Windows.Forms.ComboBox
        Me.cboCOCS_PaidInLast12Month = New System.Windows.Forms.ComboBox
        Me.Label38 = New System.Windows.Forms.Label
        Me.COCSCashMedicalSupport_EN = New System.Windows.Forms.Button
        Me.cboCOCS_ArrearsPayment = New System.Windows.Forms.ComboBox
        Me.uccCOCS_CashMedicalSupport = New ElbeZa.SupportAZ.CalcAmountCtl.ucCalcAmount
        Me.uccCOCS_PaidInLast12Month = New ElbeZa.SupportAZ.CalcAmountCtl.ucCalcAmount
        Me.uccCOCS_ArrearsPayment = New ElbeZa.SupportAZ.CalcAmountCtl.ucCalcAmount
        Me.ucc_COCS_Amt = New ElbeZa.SupportAZ.CalcAmountCtl.ucCalcAmount
        Me.grpCOCSGrid = New Infragistics.Win.Misc.UltraGroupBox
        Me.cboCOCS_Amt = New System.Windows.Forms.ComboBox
        Me.COCSGrid_EN = New System.Windows.Forms.Button
        Me.COCSPaidInLast12Month_EN = New System.Windows.Forms.Button
        Me.COCSArrearsPayment_EN = New System.Windows.Forms.Button
        Me.COCSAmt_EN = New System.Windows.Forms.Button
        Me.Label19 = New System.Windows.Forms.Label
        Me.Label18 = New System.Windows.Forms.Label
        Me.Label15 = New System.Windows.Forms.Label
        Me.Label10 = New System.Windows.Forms.Label
        Me.grpEmployerPretaxProgram = New System.Windows.Forms.GroupBox
        Me.chkCafeteriaPlan_No = New System.Windows.Forms.CheckBox
        Me.chkCafeteriaPlan_Yes = New System.Windows.Forms.CheckBox
        Me.EPPCafeteriaPlan_EN = New System.Windows.Forms.Button
        Me.Label25 = New System.Windows.Forms.Label
        Me.grpHealthIns = New System.Windows.Forms.GroupBox
        Me.uccHICostForChildren = New ElbeZa.SupportAZ.CalcAmountCtl.ucCalcAmount
        Me.uccHICostForAlone = New ElbeZa.SupportAZ.CalcAmountCtl.ucCalcAmount
        Me.uccHIMonthlyCost = New ElbeZa.SupportAZ.CalcAmountCtl.ucCalcAmount
        Me.txtCE_HIPoliceNumber = New System.Windows.Forms.TextBox
        Me.txtCE_HI_Name = New System.Windows.Forms.TextBox
        Me.pnlhealthins = New Infragistics.Win.Misc.UltraGroupBox
        Me.cboHICostForChildren = New System.Windows.Forms.ComboBox
        Me.cboHICostForAlone = New System.Windows.Forms.ComboBox
        Me.cboHITotalMonthlyCost = New System.Windows.Forms.ComboBox
        Me.chkHIEnrollNo = New System.Windows.Forms.CheckBox
        Me.chkHIavailNo = New System.Windows.Forms.CheckBox
        Me.chkHIEnrollYes = New System.Windows.Forms.CheckBox
        Me.chkHIavailYes = New System.Windows.Forms.CheckBox
        Me.HInsEnroll_EN = New System.Windows.Forms.Button
        Me.HIPoliceNumber_EN = New System.Windows.Forms.Button
        Me.HIName_EN = New System.Windows.Forms.Button
        Me.HICostForChildren_EN = New System.Windows.Forms.Button
        Me.HICostForAlone_EN = New System.Windows.Forms.Button
        Me.HIGrID_EN = New System.Windows.Forms.Button
        Me.HITotalCost_EN = New System.Windows.Forms.Button
        Me.Label5 = New System.Windows.Forms.Label
        Me.Label9 = New System.Windows.Forms.Label
        Me.Label8 = New System.Windows.Forms.Label
        Me.Label35 = New System.Windows.Forms.Label
        Me.Label7 = New System.Windows.Forms.Label
        Me.Label6 = New System.Windows.Forms.Label
        Me.Label4 = New System.Windows.Forms.Label
        Me.HInsAvail_EN = New System.Windows.Forms.Button
        Me.Label2 = New System.Windows.Forms.Label
        Me.grpDentalIns = New System.Windows.Forms.GroupBox
        Me.CEDIGrID_EN = New System.Windows.Forms.Button
        Me.uccDICostForChildren = New ElbeZa.SupportAZ.CalcAmountCtl.ucCalcAmount
        Me.Label37 = New System.Windows.Forms.Label
        Me.uccDICostForAlone = New ElbeZa.SupportAZ.CalcAmountCtl.ucCalcAmount
        Me.uccDIMonthlyCost = New ElbeZa.SupportAZ.CalcAmountCtl.ucCalcAmount
        Me.txtCE_DIPoliceNumber = New System.Windows.Forms.TextBox
        Me.txtCE_DI_Name = New System.Windows.Forms.TextBox
        Me.pnlDIGrid = New Infragistics.Win.Misc.UltraGroupBox
        Me.cboDICostForChildren = New System.Windows.Forms.ComboBox
        Me.cboDICostForAlone = New System.Windows.Forms.ComboBox
        Me.cboDITotalMonthlyCost = New System.Windows.Forms.ComboBox
        Me.DIPoliceNumber_EN = New System.Windows.Forms.Button
        Me.DIName_EN = New System.Windows.Forms.Button
        Me.DICostOfChild_EN = New System.Windows.Forms.Button
        Me.DICostForAlone_EN = New System.Windows.Forms.Button
        Me.DITotalCost_EN = New System.Windows.Forms.Button
        Me.Label27 = New System.Windows.Forms.Label
        Me.Label28 = New System.Windows.Forms.Label
        Me.Label29 = New System.Windows.Forms.Label
        Me.Label30 = New System.Windows.Forms.Label
        Me.Label31 = New System.Windows.Forms.Label
        Me.grpCCC = New System.Windows.Forms.GroupBox
        Me.txtCCC_ProviderDetails2 = New System.Windows.Forms.TextBox
        Me.txtCCC_ProviderDetails1 = New System.Windows.Forms.TextBox
        Me.grpCCCGrid = New Infragistics.Win.Misc.UltraGroupBox
        Me.uccCCC_Total = New ElbeZa.SupportAZ.CalcAmountCtl.ucCalcAmount
        Me.cboCCC_Total = New System.Windows.Forms.ComboBox
        Me.CCCNameOfChilds_EN = New System.Windows.Forms.Button
        Me.CCCTotal_EN = New System.Windows.Forms.Button
        Me.Label14 = New System.Windows.Forms.Label
        Me.Label16 = New System.Windows.Forms.Label
        Me.Label17 = New System.Windows.Forms.Label
        Me.grpUnreimbursedExpenses = New System.Windows.Forms.GroupBox
        Me.uneUE_Total = New Infragistics.Win.UltraWinEditors.UltraNumericEditor
        Me.txtUE_Other = New System.Windows.Forms.TextBox
        Me.uccUE_Other = New ElbeZa.SupportAZ.CalcAmountCtl.ucCalcAmount
        Me.uccUE_MedicalSupplies = New ElbeZa.SupportAZ.CalcAmountCtl.ucCalcAmount
        Me.cboUE_Other = New System.Windows.Forms.ComboBox
        Me.cboUE_MedicalSupplies = New System.Windows.Forms.ComboBox
        Me.CUETotal_EN = New System.Windows.Forms.Button
        Me.UNEOther_EN = New System.Windows.Forms.Button
        Me.MedicalSupplies_EN = New System.Windows.Forms.Button
        Me.Label3 = New System.Windows.Forms.Label
        Me.Label11 = New System.Windows.Forms.Label
        Me.Label12 = New System.Windows.Forms.Label
        Me.Label13 = New System.Windows.Forms.Label
        Me.Label21 = New System.Windows.Forms.Label
        Me.Label22 = New System.Windows.Forms.Label
        Me.Label24 = New System.Windows.Forms.Label
        Me.grpLabels_ = New System.Windows.Forms.GroupBox
        Me.Label36 = New System.Windows.Forms.Label
        Me.Label34 = New System.Windows.Forms.Label
        Me.txtNotes = New System.Windows.Forms.TextBox
        Me.Label56 = New System.Windows.Forms.Label
        Me.ChildExpensesTotal_EN = New System.Windows.Forms.Button
        Me.uneChildExpenses_Total = New Infragistics.Win.UltraWinEditors.UltraNumericEditor
        Me.grpChildExpenses.SuspendLayout()
        Me.grpExtExpenses.SuspendLayout()
        Me.grpAlimony.SuspendLayout()
        Me.grpCOCS.SuspendLayout()
        CType(Me.grpCOCSGrid, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.grpEmployerPretaxProgram.SuspendLayout()
        Me.grpHealthIns.SuspendLayout()
        CType(Me.pnlhealthins, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.grpDentalIns.SuspendLayout()
        CType(Me.pnlDIGrid, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.grpCCC.SuspendLayout()
        CType(Me.grpCCCGrid, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.grpUnreimbursedExpenses.SuspendLayout()
        CType(Me.uneUE_Total, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.grpLabels_.SuspendLayout()
        CType(Me.uneChildExpenses_Total, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'Label55
        '
        Me.Label55.AutoSize = True
        Me.Label55.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label55.Location = New System.Drawing.Point(24, 2128)
        Me.Label55.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label55.Name = "Label55"
        Me.Label55.Size = New System.Drawing.Size(360, 15)
        Me.Label55.TabIndex = 16
        Me.Label55.Text = "Notes (for internal use only - will not be printed with Finances) :"
        Me.Label55.TextAlign = System.Drawing.ContentAlignment.TopCenter
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.Image = CType(resources.GetObject("Label1.Image"), System.Drawing.Image)
        Me.Label1.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.Label1.Location = New System.Drawing.Point(9, 91)
        Me.Label1.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(382, 15)
        Me.Label1.TabIndex = 15
        Me.Label1.Text = "     Use a monthly average for items that vary from month to month."
        '
        'grpChildExpenses
        '
        Me.grpChildExpenses.Controls.Add(Me.grpExtExpenses)
        Me.grpChildExpenses.Controls.Add(Me.grpAlimony)
        Me.grpChildExpenses.Controls.Add(Me.grpCOCS)
        Me.grpChildExpenses.Controls.Add(Me.grpEmployerPretaxProgram)
        Me.grpChildExpenses.Controls.Add(Me.grpHealthIns)
        Me.grpChildExpenses.Controls.Add(Me.grpDentalIns)
        Me.grpChildExpenses.Controls.Add(Me.grpCCC)
        Me.grpChildExpenses.Controls.Add(Me.grpUnreimbursedExpenses)
        Me.grpChildExpenses.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.grpChildExpenses.Location = New System.Drawing.Point(15, 148)
        Me.grpChildExpenses.Margin = New System.Windows.Forms.Padding(4)
        Me.grpChildExpenses.Name = "grpChildExpenses"
        Me.grpChildExpenses.Padding = New System.Windows.Forms.Padding(4)
        Me.grpChildExpenses.Size = New System.Drawing.Size(752, 1939)
        Me.grpChildExpenses.TabIndex = 0
        Me.grpChildExpenses.TabStop = False
        '
        'grpExtExpenses
        '
        Me.grpExtExpenses.Controls.Add(Me.cboEE_ForSelf)
        Me.grpExtExpenses.Controls.Add(Me.cboEE_ForChildren)
        Me.grpExtExpenses.Controls.Add(Me.uccEE_ForSelf)
        Me.grpExtExpenses.Controls.Add(Me.uccEE_ForChildren)
        Me.grpExtExpenses.Controls.Add(Me.txtEE_ExplainForChildren)
        Me.grpExtExpenses.Controls.Add(Me.txtEE_ExplainForSelf)
        Me.grpExtExpenses.Controls.Add(Me.EEForSelf_EN)
        Me.grpExtExpenses.Controls.Add(Me.EEForChildren_EN)
        Me.grpExtExpenses.Controls.Add(Me.Label33)
        Me.grpExtExpenses.Controls.Add(Me.Label23)
        Me.grpExtExpenses.Controls.Add(Me.Label26)
        Me.grpExtExpenses.Controls.Add(Me.Label20)
        Me.grpExtExpenses.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.grpExtExpenses.Location = New System.Drawing.Point(5, 1700)
        Me.grpExtExpenses.Margin = New System.Windows.Forms.Padding(4)
        Me.grpExtExpenses.Name = "grpExtExpenses"
        Me.grpExtExpenses.Padding = New System.Windows.Forms.Padding(4)
        Me.grpExtExpenses.Size = New System.Drawing.Size(739, 231)
        Me.grpExtExpenses.TabIndex = 7
        Me.grpExtExpenses.TabStop = False
        Me.grpExtExpenses.Text = "H. Extraordinary Expenses"
        '
        'cboEE_ForSelf
        '
        Me.cboEE_ForSelf.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cboEE_ForSelf.Font = New System.Drawing.Font("Courier New", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cboEE_ForSelf.FormattingEnabled = True
        Me.cboEE_ForSelf.Location = New System.Drawing.Point(502, 134)
        Me.cboEE_ForSelf.Name = "cboEE_ForSelf"
        Me.cboEE_ForSelf.Size = New System.Drawing.Size(119, 23)
        Me.cboEE_ForSelf.TabIndex = 4
        '
        'cboEE_ForChildren
        '
        Me.cboEE_ForChildren.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cboEE_ForChildren.Font = New System.Drawing.Font("Courier New", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cboEE_ForChildren.FormattingEnabled = True
        Me.cboEE_ForChildren.Location = New System.Drawing.Point(502, 24)
        Me.cboEE_ForChildren.Name = "cboEE_ForChildren"
        Me.cboEE_ForChildren.Size = New System.Drawing.Size(119, 23)
        Me.cboEE_ForChildren.TabIndex = 1
        '
        'uccEE_ForSelf
        '
        Me.uccEE_ForSelf.BackColor = System.Drawing.Color.Transparent
        Me.uccEE_ForSelf.Location = New System.Drawing.Point(372, 130)
        Me.uccEE_ForSelf.Name = "uccEE_ForSelf"
        Me.uccEE_ForSelf.ShowCalc = True
        Me.uccEE_ForSelf.ShowHelp = True
        Me.uccEE_ForSelf.Size = New System.Drawing.Size(128, 27)
        Me.uccEE_ForSelf.TabIndex = 3
        '
        'uccEE_ForChildren
        '
        Me.uccEE_ForChildren.BackColor = System.Drawing.Color.Transparent
        Me.uccEE_ForChildren.Location = New System.Drawing.Point(372, 21)
        Me.uccEE_ForChildren.Name = "uccEE_ForChildren"
        Me.uccEE_ForChildren.ShowCalc = True
        Me.uccEE_ForChildren.ShowHelp = True
        Me.uccEE_ForChildren.Size = New System.Drawing.Size(128, 27)
        Me.uccEE_ForChildren.TabIndex = 0
        '
        'txtEE_ExplainForChildren
        '
        Me.txtEE_ExplainForChildren.Font = New System.Drawing.Font("Courier New", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtEE_ExplainForChildren.Location = New System.Drawing.Point(16, 73)
        Me.txtEE_ExplainForChildren.Margin = New System.Windows.Forms.Padding(4)
        Me.txtEE_ExplainForChildren.Multiline = True
        Me.txtEE_ExplainForChildren.Name = "txtEE_ExplainForChildren"
        Me.txtEE_ExplainForChildren.ScrollBars = System.Windows.Forms.ScrollBars.Vertical
        Me.txtEE_ExplainForChildren.Size = New System.Drawing.Size(680, 50)
        Me.txtEE_ExplainForChildren.TabIndex = 2
        '
        'txtEE_ExplainForSelf
        '
        Me.txtEE_ExplainForSelf.Font = New System.Drawing.Font("Courier New", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtEE_ExplainForSelf.Location = New System.Drawing.Point(16, 173)
        Me.txtEE_ExplainForSelf.Margin = New System.Windows.Forms.Padding(4)
        Me.txtEE_ExplainForSelf.Multiline = True
        Me.txtEE_ExplainForSelf.Name = "txtEE_ExplainForSelf"
        Me.txtEE_ExplainForSelf.ScrollBars = System.Windows.Forms.ScrollBars.Vertical
        Me.txtEE_ExplainForSelf.Size = New System.Drawing.Size(680, 50)
        Me.txtEE_ExplainForSelf.TabIndex = 5
        '
        'EEForSelf_EN
        '
        Me.EEForSelf_EN.Location = New System.Drawing.Point(628, 137)
        Me.EEForSelf_EN.Name = "EEForSelf_EN"
        Me.EEForSelf_EN.Size = New System.Drawing.Size(20, 21)
        Me.EEForSelf_EN.TabIndex = 45
        Me.EEForSelf_EN.TabStop = False
        Me.EEForSelf_EN.UseVisualStyleBackColor = True
        '
        'EEForChildren_EN
        '
        Me.EEForChildren_EN.Location = New System.Drawing.Point(628, 24)
        Me.EEForChildren_EN.Name = "EEForChildren_EN"
        Me.EEForChildren_EN.Size = New System.Drawing.Size(20, 21)
        Me.EEForChildren_EN.TabIndex = 45
        Me.EEForChildren_EN.TabStop = False
        Me.EEForChildren_EN.UseVisualStyleBackColor = True
        '
        'Label33
        '
        Me.Label33.AutoSize = True
        Me.Label33.Location = New System.Drawing.Point(18, 151)
        Me.Label33.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label33.Name = "Label33"
        Me.Label33.Size = New System.Drawing.Size(51, 15)
        Me.Label33.TabIndex = 44
        Me.Label33.Text = "Explain:"
        '
        'Label23
        '
        Me.Label23.AutoSize = True
        Me.Label23.Location = New System.Drawing.Point(18, 54)
        Me.Label23.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label23.Name = "Label23"
        Me.Label23.Size = New System.Drawing.Size(51, 15)
        Me.Label23.TabIndex = 44
        Me.Label23.Text = "Explain:"
        '
        'Label26
        '
        Me.Label26.AutoSize = True
        Me.Label26.Location = New System.Drawing.Point(322, 139)
        Me.Label26.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label26.Name = "Label26"
        Me.Label26.Size = New System.Drawing.Size(50, 15)
        Me.Label26.TabIndex = 44
        Me.Label26.Text = "For Self"
        '
        'Label20
        '
        Me.Label20.AutoSize = True
        Me.Label20.Location = New System.Drawing.Point(107, 26)
        Me.Label20.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label20.Name = "Label20"
        Me.Label20.Size = New System.Drawing.Size(267, 15)
        Me.Label20.TabIndex = 44
        Me.Label20.Text = "For Children (educational/special needs/other)"
        '
        'grpAlimony
        '
        Me.grpAlimony.Controls.Add(Me.cboAlimony_PaidPrivious)
        Me.grpAlimony.Controls.Add(Me.AlimonyPaidPrivious_EN)
        Me.grpAlimony.Controls.Add(Me.uccAlimony_PaidPrivious)
        Me.grpAlimony.Controls.Add(Me.Label32)
        Me.grpAlimony.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.grpAlimony.Location = New System.Drawing.Point(5, 1627)
        Me.grpAlimony.Margin = New System.Windows.Forms.Padding(4)
        Me.grpAlimony.Name = "grpAlimony"
        Me.grpAlimony.Padding = New System.Windows.Forms.Padding(4)
        Me.grpAlimony.Size = New System.Drawing.Size(739, 68)
        Me.grpAlimony.TabIndex = 6
        Me.grpAlimony.TabStop = False
        Me.grpAlimony.Text = "G. Alimony"
        '
        'cboAlimony_PaidPrivious
        '
        Me.cboAlimony_PaidPrivious.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cboAlimony_PaidPrivious.Font = New System.Drawing.Font("Courier New", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cboAlimony_PaidPrivious.FormattingEnabled = True
        Me.cboAlimony_PaidPrivious.Location = New System.Drawing.Point(502, 26)
        Me.cboAlimony_PaidPrivious.Name = "cboAlimony_PaidPrivious"
        Me.cboAlimony_PaidPrivious.Size = New System.Drawing.Size(119, 23)
        Me.cboAlimony_PaidPrivious.TabIndex = 1
        '
        'AlimonyPaidPrivious_EN
        '
        Me.AlimonyPaidPrivious_EN.Location = New System.Drawing.Point(628, 29)
        Me.AlimonyPaidPrivious_EN.Name = "AlimonyPaidPrivious_EN"
        Me.AlimonyPaidPrivious_EN.Size = New System.Drawing.Size(20, 21)
        Me.AlimonyPaidPrivious_EN.TabIndex = 45
        Me.AlimonyPaidPrivious_EN.TabStop = False
        Me.AlimonyPaidPrivious_EN.UseVisualStyleBackColor = True
        '
        'uccAlimony_PaidPrivious
        '
        Me.uccAlimony_PaidPrivious.BackColor = System.Drawing.Color.Transparent
        Me.uccAlimony_PaidPrivious.Location = New System.Drawing.Point(372, 23)
        Me.uccAlimony_PaidPrivious.Name = "uccAlimony_PaidPrivious"
        Me.uccAlimony_PaidPrivious.ShowCalc = True
        Me.uccAlimony_PaidPrivious.ShowHelp = True
        Me.uccAlimony_PaidPrivious.Size = New System.Drawing.Size(128, 27)
        Me.uccAlimony_PaidPrivious.TabIndex = 0
        '
        'Label32
        '
        Me.Label32.Location = New System.Drawing.Point(8, 24)
        Me.Label32.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label32.Name = "Label32"
        Me.Label32.Size = New System.Drawing.Size(365, 42)
        Me.Label32.TabIndex = 44
        Me.Label32.Text = "Court ordered spousal maintenance/support you actually pay to previous spouse"
        '
        'grpCOCS
        '
        Me.grpCOCS.Controls.Add(Me.cboCOCS_CashMedicalSupport)
        Me.grpCOCS.Controls.Add(Me.cboCOCS_PaidInLast12Month)
        Me.grpCOCS.Controls.Add(Me.Label38)
        Me.grpCOCS.Controls.Add(Me.COCSCashMedicalSupport_EN)
        Me.grpCOCS.Controls.Add(Me.cboCOCS_ArrearsPayment)
        Me.grpCOCS.Controls.Add(Me.uccCOCS_CashMedicalSupport)
        Me.grpCOCS.Controls.Add(Me.uccCOCS_PaidInLast12Month)
        Me.grpCOCS.Controls.Add(Me.uccCOCS_ArrearsPayment)
        Me.grpCOCS.Controls.Add(Me.ucc_COCS_Amt)
        Me.grpCOCS.Controls.Add(Me.grpCOCSGrid)
        Me.grpCOCS.Controls.Add(Me.cboCOCS_Amt)
        Me.grpCOCS.Controls.Add(Me.COCSGrid_EN)
        Me.grpCOCS.Controls.Add(Me.COCSPaidInLast12Month_EN)
        Me.grpCOCS.Controls.Add(Me.COCSArrearsPayment_EN)
        Me.grpCOCS.Controls.Add(Me.COCSAmt_EN)
        Me.grpCOCS.Controls.Add(Me.Label19)
        Me.grpCOCS.Controls.Add(Me.Label18)
        Me.grpCOCS.Controls.Add(Me.Label15)
        Me.grpCOCS.Controls.Add(Me.Label10)
        Me.grpCOCS.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.grpCOCS.Location = New System.Drawing.Point(6, 1293)
        Me.grpCOCS.Margin = New System.Windows.Forms.Padding(4)
        Me.grpCOCS.Name = "grpCOCS"
        Me.grpCOCS.Padding = New System.Windows.Forms.Padding(4)
        Me.grpCOCS.Size = New System.Drawing.Size(739, 329)
        Me.grpCOCS.TabIndex = 5
        Me.grpCOCS.TabStop = False
        Me.grpCOCS.Text = "F. Court Ordered Child Support"
        '
        'cboCOCS_CashMedicalSupport
        '
        Me.cboCOCS_CashMedicalSupport.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cboCOCS_CashMedicalSupport.Font = New System.Drawing.Font("Courier New", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cboCOCS_CashMedicalSupport.FormattingEnabled = True
        Me.cboCOCS_CashMedicalSupport.Location = New System.Drawing.Point(501, 58)
        Me.cboCOCS_CashMedicalSupport.Name = "cboCOCS_CashMedicalSupport"
        Me.cboCOCS_CashMedicalSupport.Size = New System.Drawing.Size(119, 23)
        Me.cboCOCS_CashMedicalSupport.TabIndex = 3
        '
        'cboCOCS_PaidInLast12Month
        '
        Me.cboCOCS_PaidInLast12Month.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cboCOCS_PaidInLast12Month.Font = New System.Drawing.Font("Courier New", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cboCOCS_PaidInLast12Month.FormattingEnabled = True
        Me.cboCOCS_PaidInLast12Month.Location = New System.Drawing.Point(501, 118)
        Me.cboCOCS_PaidInLast12Month.Name = "cboCOCS_PaidInLast12Month"
        Me.cboCOCS_PaidInLast12Month.Size = New System.Drawing.Size(119, 23)
        Me.cboCOCS_PaidInLast12Month.TabIndex = 7
        '
        'Label38
        '
        Me.Label38.Location = New System.Drawing.Point(7, 55)
        Me.Label38.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label38.Name = "Label38"
        Me.Label38.Size = New System.Drawing.Size(365, 42)
        Me.Label38.TabIndex = 44
        Me.Label38.Text = "Court ordered cash medical support for child(ren) not common to the parties"
        '
        'COCSCashMedicalSupport_EN
        '
        Me.COCSCashMedicalSupport_EN.Location = New System.Drawing.Point(627, 58)
        Me.COCSCashMedicalSupport_EN.Name = "COCSCashMedicalSupport_EN"
        Me.COCSCashMedicalSupport_EN.Size = New System.Drawing.Size(20, 21)
        Me.COCSCashMedicalSupport_EN.TabIndex = 45
        Me.COCSCashMedicalSupport_EN.TabStop = False
        Me.COCSCashMedicalSupport_EN.UseVisualStyleBackColor = True
        '
        'cboCOCS_ArrearsPayment
        '
        Me.cboCOCS_ArrearsPayment.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cboCOCS_ArrearsPayment.Font = New System.Drawing.Font("Courier New", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cboCOCS_ArrearsPayment.FormattingEnabled = True
        Me.cboCOCS_ArrearsPayment.Location = New System.Drawing.Point(501, 86)
        Me.cboCOCS_ArrearsPayment.Name = "cboCOCS_ArrearsPayment"
        Me.cboCOCS_ArrearsPayment.Size = New System.Drawing.Size(119, 23)
        Me.cboCOCS_ArrearsPayment.TabIndex = 5
        '
        'uccCOCS_CashMedicalSupport
        '
        Me.uccCOCS_CashMedicalSupport.BackColor = System.Drawing.Color.Transparent
        Me.uccCOCS_CashMedicalSupport.Location = New System.Drawing.Point(371, 55)
        Me.uccCOCS_CashMedicalSupport.Name = "uccCOCS_CashMedicalSupport"
        Me.uccCOCS_CashMedicalSupport.ShowCalc = True
        Me.uccCOCS_CashMedicalSupport.ShowHelp = True
        Me.uccCOCS_CashMedicalSupport.Size = New System.Drawing.Size(128, 27)
        Me.uccCOCS_CashMedicalSupport.TabIndex = 2
        '
        'uccCOCS_PaidInLast12Month
        '
        Me.uccCOCS_PaidInLast12Month.BackColor = System.Drawing.Color.Transparent
        Me.uccCOCS_PaidInLast12Month.Location = New System.Drawing.Point(371, 115)
        Me.uccCOCS_PaidInLast12Month.Name = "uccCOCS_PaidInLast12Month"
        Me.uccCOCS_PaidInLast12Month.ShowCalc = True
        Me.uccCOCS_PaidInLast12Month.ShowHelp = True
        Me.uccCOCS_PaidInLast12Month.Size = New System.Drawing.Size(128, 27)
        Me.uccCOCS_PaidInLast12Month.TabIndex = 6
        '
        'uccCOCS_ArrearsPayment
        '
        Me.uccCOCS_ArrearsPayment.BackColor = System.Drawing.Color.Transparent
        Me.uccCOCS_ArrearsPayment.Location = New System.Drawing.Point(371, 86)
        Me.uccCOCS_ArrearsPayment.Name = "uccCOCS_ArrearsPayment"
        Me.uccCOCS_ArrearsPayment.ShowCalc = True
        Me.uccCOCS_ArrearsPayment.ShowHelp = True
        Me.uccCOCS_ArrearsPayment.Size = New System.Drawing.Size(128, 27)
        Me.uccCOCS_ArrearsPayment.TabIndex = 4
        '
        'ucc_COCS_Amt
        '
        Me.ucc_COCS_Amt.BackColor = System.Drawing.Color.Transparent
        Me.ucc_COCS_Amt.Location = New System.Drawing.Point(371, 24)
        Me.ucc_COCS_Amt.Name = "ucc_COCS_Amt"
        Me.ucc_COCS_Amt.ShowCalc = True
        Me.ucc_COCS_Amt.ShowHelp = True
        Me.ucc_COCS_Amt.Size = New System.Drawing.Size(128, 27)
        Me.ucc_COCS_Amt.TabIndex = 0
        '
        'grpCOCSGrid
        '
        Me.grpCOCSGrid.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Appearance1.FontData.BoldAsString = "True"
        Me.grpCOCSGrid.HeaderAppearance = Appearance1
        Me.grpCOCSGrid.Location = New System.Drawing.Point(11, 175)
        Me.grpCOCSGrid.Name = "grpCOCSGrid"
        Me.grpCOCSGrid.Size = New System.Drawing.Size(725, 145)
        Me.grpCOCSGrid.TabIndex = 8
        Me.grpCOCSGrid.ViewStyle = Infragistics.Win.Misc.GroupBoxViewStyle.Office2003
        '
        'cboCOCS_Amt
        '
        Me.cboCOCS_Amt.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cboCOCS_Amt.Font = New System.Drawing.Font("Courier New", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cboCOCS_Amt.FormattingEnabled = True
        Me.cboCOCS_Amt.Location = New System.Drawing.Point(501, 25)
        Me.cboCOCS_Amt.Name = "cboCOCS_Amt"
        Me.cboCOCS_Amt.Size = New System.Drawing.Size(119, 23)
        Me.cboCOCS_Amt.TabIndex = 1
        '
        'COCSGrid_EN
        '
        Me.COCSGrid_EN.Location = New System.Drawing.Point(675, 149)
        Me.COCSGrid_EN.Name = "COCSGrid_EN"
        Me.COCSGrid_EN.Size = New System.Drawing.Size(20, 21)
        Me.COCSGrid_EN.TabIndex = 45
        Me.COCSGrid_EN.TabStop = False
        Me.COCSGrid_EN.UseVisualStyleBackColor = True
        '
        'COCSPaidInLast12Month_EN
        '
        Me.COCSPaidInLast12Month_EN.Location = New System.Drawing.Point(627, 118)
        Me.COCSPaidInLast12Month_EN.Name = "COCSPaidInLast12Month_EN"
        Me.COCSPaidInLast12Month_EN.Size = New System.Drawing.Size(20, 21)
        Me.COCSPaidInLast12Month_EN.TabIndex = 45
        Me.COCSPaidInLast12Month_EN.TabStop = False
        Me.COCSPaidInLast12Month_EN.UseVisualStyleBackColor = True
        '
        'COCSArrearsPayment_EN
        '
        Me.COCSArrearsPayment_EN.Location = New System.Drawing.Point(627, 86)
        Me.COCSArrearsPayment_EN.Name = "COCSArrearsPayment_EN"
        Me.COCSArrearsPayment_EN.Size = New System.Drawing.Size(20, 21)
        Me.COCSArrearsPayment_EN.TabIndex = 45
        Me.COCSArrearsPayment_EN.TabStop = False
        Me.COCSArrearsPayment_EN.UseVisualStyleBackColor = True
        '
        'COCSAmt_EN
        '
        Me.COCSAmt_EN.Location = New System.Drawing.Point(627, 28)
        Me.COCSAmt_EN.Name = "COCSAmt_EN"
        Me.COCSAmt_EN.Size = New System.Drawing.Size(20, 21)
        Me.COCSAmt_EN.TabIndex = 45
        Me.COCSAmt_EN.TabStop = False
        Me.COCSAmt_EN.UseVisualStyleBackColor = True
        '
        'Label19
        '
        Me.Label19.AutoSize = True
        Me.Label19.Location = New System.Drawing.Point(8, 151)
        Me.Label19.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label19.Name = "Label19"
        Me.Label19.Size = New System.Drawing.Size(665, 15)
        Me.Label19.TabIndex = 44
        Me.Label19.Text = "Name(s) and relationship of minor child(ren) who you support or who live with you," & _
            " but are not common to the parties"
        '
        'Label18
        '
        Me.Label18.AutoSize = True
        Me.Label18.Location = New System.Drawing.Point(86, 121)
        Me.Label18.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label18.Name = "Label18"
        Me.Label18.Size = New System.Drawing.Size(286, 15)
        Me.Label18.TabIndex = 44
        Me.Label18.Text = "Amount per month actually paid in last 12 months"
        '
        'Label15
        '
        Me.Label15.AutoSize = True
        Me.Label15.Location = New System.Drawing.Point(186, 93)
        Me.Label15.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label15.Name = "Label15"
        Me.Label15.Size = New System.Drawing.Size(186, 15)
        Me.Label15.TabIndex = 44
        Me.Label15.Text = "Amount of any arrears payment"
        '
        'Label10
        '
        Me.Label10.Location = New System.Drawing.Point(7, 24)
        Me.Label10.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label10.Name = "Label10"
        Me.Label10.Size = New System.Drawing.Size(365, 42)
        Me.Label10.TabIndex = 44
        Me.Label10.Text = "Court ordered current child support for child(ren) not common to the parties"
        '
        'grpEmployerPretaxProgram
        '
        Me.grpEmployerPretaxProgram.Controls.Add(Me.chkCafeteriaPlan_No)
        Me.grpEmployerPretaxProgram.Controls.Add(Me.chkCafeteriaPlan_Yes)
        Me.grpEmployerPretaxProgram.Controls.Add(Me.EPPCafeteriaPlan_EN)
        Me.grpEmployerPretaxProgram.Controls.Add(Me.Label25)
        Me.grpEmployerPretaxProgram.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.grpEmployerPretaxProgram.Location = New System.Drawing.Point(5, 1246)
        Me.grpEmployerPretaxProgram.Margin = New System.Windows.Forms.Padding(4)
        Me.grpEmployerPretaxProgram.Name = "grpEmployerPretaxProgram"
        Me.grpEmployerPretaxProgram.Padding = New System.Windows.Forms.Padding(4)
        Me.grpEmployerPretaxProgram.Size = New System.Drawing.Size(739, 43)
        Me.grpEmployerPretaxProgram.TabIndex = 4
        Me.grpEmployerPretaxProgram.TabStop = False
        Me.grpEmployerPretaxProgram.Text = "E. Employer Pretax Program"
        '
        'chkCafeteriaPlan_No
        '
        Me.chkCafeteriaPlan_No.AutoSize = True
        Me.chkCafeteriaPlan_No.Location = New System.Drawing.Point(689, 18)
        Me.chkCafeteriaPlan_No.Name = "chkCafeteriaPlan_No"
        Me.chkCafeteriaPlan_No.Size = New System.Drawing.Size(41, 19)
        Me.chkCafeteriaPlan_No.TabIndex = 1
        Me.chkCafeteriaPlan_No.Text = "No"
        Me.chkCafeteriaPlan_No.UseVisualStyleBackColor = True
        '
        'chkCafeteriaPlan_Yes
        '
        Me.chkCafeteriaPlan_Yes.AutoSize = True
        Me.chkCafeteriaPlan_Yes.Location = New System.Drawing.Point(645, 18)
        Me.chkCafeteriaPlan_Yes.Name = "chkCafeteriaPlan_Yes"
        Me.chkCafeteriaPlan_Yes.Size = New System.Drawing.Size(47, 19)
        Me.chkCafeteriaPlan_Yes.TabIndex = 0
        Me.chkCafeteriaPlan_Yes.Text = "Yes"
        Me.chkCafeteriaPlan_Yes.UseVisualStyleBackColor = True
        '
        'EPPCafeteriaPlan_EN
        '
        Me.EPPCafeteriaPlan_EN.Location = New System.Drawing.Point(609, 16)
        Me.EPPCafeteriaPlan_EN.Name = "EPPCafeteriaPlan_EN"
        Me.EPPCafeteriaPlan_EN.Size = New System.Drawing.Size(20, 21)
        Me.EPPCafeteriaPlan_EN.TabIndex = 2
        Me.EPPCafeteriaPlan_EN.TabStop = False
        Me.EPPCafeteriaPlan_EN.UseVisualStyleBackColor = True
        '
        'Label25
        '
        Me.Label25.AutoSize = True
        Me.Label25.Location = New System.Drawing.Point(18, 18)
        Me.Label25.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label25.Name = "Label25"
        Me.Label25.Size = New System.Drawing.Size(588, 15)
        Me.Label25.TabIndex = 0
        Me.Label25.Text = "Do you participate in an employer program for pretax payment of child care expens" & _
            "es (Cafeteria Plan)?"
        '
        'grpHealthIns
        '
        Me.grpHealthIns.Controls.Add(Me.uccHICostForChildren)
        Me.grpHealthIns.Controls.Add(Me.uccHICostForAlone)
        Me.grpHealthIns.Controls.Add(Me.uccHIMonthlyCost)
        Me.grpHealthIns.Controls.Add(Me.txtCE_HIPoliceNumber)
        Me.grpHealthIns.Controls.Add(Me.txtCE_HI_Name)
        Me.grpHealthIns.Controls.Add(Me.pnlhealthins)
        Me.grpHealthIns.Controls.Add(Me.cboHICostForChildren)
        Me.grpHealthIns.Controls.Add(Me.cboHICostForAlone)
        Me.grpHealthIns.Controls.Add(Me.cboHITotalMonthlyCost)
        Me.grpHealthIns.Controls.Add(Me.chkHIEnrollNo)
        Me.grpHealthIns.Controls.Add(Me.chkHIavailNo)
        Me.grpHealthIns.Controls.Add(Me.chkHIEnrollYes)
        Me.grpHealthIns.Controls.Add(Me.chkHIavailYes)
        Me.grpHealthIns.Controls.Add(Me.HInsEnroll_EN)
        Me.grpHealthIns.Controls.Add(Me.HIPoliceNumber_EN)
        Me.grpHealthIns.Controls.Add(Me.HIName_EN)
        Me.grpHealthIns.Controls.Add(Me.HICostForChildren_EN)
        Me.grpHealthIns.Controls.Add(Me.HICostForAlone_EN)
        Me.grpHealthIns.Controls.Add(Me.HIGrID_EN)
        Me.grpHealthIns.Controls.Add(Me.HITotalCost_EN)
        Me.grpHealthIns.Controls.Add(Me.Label5)
        Me.grpHealthIns.Controls.Add(Me.Label9)
        Me.grpHealthIns.Controls.Add(Me.Label8)
        Me.grpHealthIns.Controls.Add(Me.Label35)
        Me.grpHealthIns.Controls.Add(Me.Label7)
        Me.grpHealthIns.Controls.Add(Me.Label6)
        Me.grpHealthIns.Controls.Add(Me.Label4)
        Me.grpHealthIns.Controls.Add(Me.HInsAvail_EN)
        Me.grpHealthIns.Controls.Add(Me.Label2)
        Me.grpHealthIns.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.grpHealthIns.Location = New System.Drawing.Point(5, 13)
        Me.grpHealthIns.Margin = New System.Windows.Forms.Padding(4)
        Me.grpHealthIns.Name = "grpHealthIns"
        Me.grpHealthIns.Padding = New System.Windows.Forms.Padding(4)
        Me.grpHealthIns.Size = New System.Drawing.Size(739, 383)
        Me.grpHealthIns.TabIndex = 0
        Me.grpHealthIns.TabStop = False
        Me.grpHealthIns.Text = "A. Health Insurance"
        '
        'uccHICostForChildren
        '
        Me.uccHICostForChildren.BackColor = System.Drawing.Color.Transparent
        Me.uccHICostForChildren.Location = New System.Drawing.Point(372, 123)
        Me.uccHICostForChildren.Name = "uccHICostForChildren"
        Me.uccHICostForChildren.ShowCalc = True
        Me.uccHICostForChildren.ShowHelp = True
        Me.uccHICostForChildren.Size = New System.Drawing.Size(128, 27)
        Me.uccHICostForChildren.TabIndex = 8
        '
        'uccHICostForAlone
        '
        Me.uccHICostForAlone.BackColor = System.Drawing.Color.Transparent
        Me.uccHICostForAlone.Location = New System.Drawing.Point(372, 94)
        Me.uccHICostForAlone.Name = "uccHICostForAlone"
        Me.uccHICostForAlone.ShowCalc = True
        Me.uccHICostForAlone.ShowHelp = True
        Me.uccHICostForAlone.Size = New System.Drawing.Size(128, 27)
        Me.uccHICostForAlone.TabIndex = 6
        '
        'uccHIMonthlyCost
        '
        Me.uccHIMonthlyCost.BackColor = System.Drawing.Color.Transparent
        Me.uccHIMonthlyCost.Location = New System.Drawing.Point(372, 66)
        Me.uccHIMonthlyCost.Name = "uccHIMonthlyCost"
        Me.uccHIMonthlyCost.ShowCalc = True
        Me.uccHIMonthlyCost.ShowHelp = True
        Me.uccHIMonthlyCost.Size = New System.Drawing.Size(128, 27)
        Me.uccHIMonthlyCost.TabIndex = 4
        '
        'txtCE_HIPoliceNumber
        '
        Me.txtCE_HIPoliceNumber.Font = New System.Drawing.Font("Courier New", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtCE_HIPoliceNumber.Location = New System.Drawing.Point(295, 355)
        Me.txtCE_HIPoliceNumber.Margin = New System.Windows.Forms.Padding(4)
        Me.txtCE_HIPoliceNumber.MaxLength = 50
        Me.txtCE_HIPoliceNumber.Name = "txtCE_HIPoliceNumber"
        Me.txtCE_HIPoliceNumber.Size = New System.Drawing.Size(324, 21)
        Me.txtCE_HIPoliceNumber.TabIndex = 12
        '
        'txtCE_HI_Name
        '
        Me.txtCE_HI_Name.Font = New System.Drawing.Font("Courier New", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtCE_HI_Name.Location = New System.Drawing.Point(295, 327)
        Me.txtCE_HI_Name.Margin = New System.Windows.Forms.Padding(4)
        Me.txtCE_HI_Name.MaxLength = 50
        Me.txtCE_HI_Name.Name = "txtCE_HI_Name"
        Me.txtCE_HI_Name.Size = New System.Drawing.Size(324, 21)
        Me.txtCE_HI_Name.TabIndex = 11
        '
        'pnlhealthins
        '
        Me.pnlhealthins.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Appearance2.FontData.BoldAsString = "True"
        Me.pnlhealthins.HeaderAppearance = Appearance2
        Me.pnlhealthins.Location = New System.Drawing.Point(7, 176)
        Me.pnlhealthins.Name = "pnlhealthins"
        Me.pnlhealthins.Size = New System.Drawing.Size(725, 145)
        Me.pnlhealthins.TabIndex = 10
        Me.pnlhealthins.ViewStyle = Infragistics.Win.Misc.GroupBoxViewStyle.Office2003
        '
        'cboHICostForChildren
        '
        Me.cboHICostForChildren.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cboHICostForChildren.Font = New System.Drawing.Font("Courier New", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cboHICostForChildren.FormattingEnabled = True
        Me.cboHICostForChildren.Location = New System.Drawing.Point(502, 127)
        Me.cboHICostForChildren.Name = "cboHICostForChildren"
        Me.cboHICostForChildren.Size = New System.Drawing.Size(119, 23)
        Me.cboHICostForChildren.TabIndex = 9
        '
        'cboHICostForAlone
        '
        Me.cboHICostForAlone.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cboHICostForAlone.Font = New System.Drawing.Font("Courier New", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cboHICostForAlone.FormattingEnabled = True
        Me.cboHICostForAlone.Location = New System.Drawing.Point(502, 99)
        Me.cboHICostForAlone.Name = "cboHICostForAlone"
        Me.cboHICostForAlone.Size = New System.Drawing.Size(119, 23)
        Me.cboHICostForAlone.TabIndex = 7
        '
        'cboHITotalMonthlyCost
        '
        Me.cboHITotalMonthlyCost.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cboHITotalMonthlyCost.Font = New System.Drawing.Font("Courier New", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cboHITotalMonthlyCost.FormattingEnabled = True
        Me.cboHITotalMonthlyCost.Location = New System.Drawing.Point(502, 70)
        Me.cboHITotalMonthlyCost.Name = "cboHITotalMonthlyCost"
        Me.cboHITotalMonthlyCost.Size = New System.Drawing.Size(119, 23)
        Me.cboHITotalMonthlyCost.TabIndex = 5
        '
        'chkHIEnrollNo
        '
        Me.chkHIEnrollNo.AutoSize = True
        Me.chkHIEnrollNo.Location = New System.Drawing.Point(453, 44)
        Me.chkHIEnrollNo.Name = "chkHIEnrollNo"
        Me.chkHIEnrollNo.Size = New System.Drawing.Size(41, 19)
        Me.chkHIEnrollNo.TabIndex = 3
        Me.chkHIEnrollNo.Text = "No"
        Me.chkHIEnrollNo.UseVisualStyleBackColor = True
        '
        'chkHIavailNo
        '
        Me.chkHIavailNo.AutoSize = True
        Me.chkHIavailNo.Location = New System.Drawing.Point(453, 18)
        Me.chkHIavailNo.Name = "chkHIavailNo"
        Me.chkHIavailNo.Size = New System.Drawing.Size(41, 19)
        Me.chkHIavailNo.TabIndex = 1
        Me.chkHIavailNo.Text = "No"
        Me.chkHIavailNo.UseVisualStyleBackColor = True
        '
        'chkHIEnrollYes
        '
        Me.chkHIEnrollYes.AutoSize = True
        Me.chkHIEnrollYes.Location = New System.Drawing.Point(409, 44)
        Me.chkHIEnrollYes.Name = "chkHIEnrollYes"
        Me.chkHIEnrollYes.Size = New System.Drawing.Size(47, 19)
        Me.chkHIEnrollYes.TabIndex = 2
        Me.chkHIEnrollYes.Text = "Yes"
        Me.chkHIEnrollYes.UseVisualStyleBackColor = True
        '
        'chkHIavailYes
        '
        Me.chkHIavailYes.AutoSize = True
        Me.chkHIavailYes.Location = New System.Drawing.Point(409, 18)
        Me.chkHIavailYes.Name = "chkHIavailYes"
        Me.chkHIavailYes.Size = New System.Drawing.Size(47, 19)
        Me.chkHIavailYes.TabIndex = 0
        Me.chkHIavailYes.Text = "Yes"
        Me.chkHIavailYes.UseVisualStyleBackColor = True
        '
        'HInsEnroll_EN
        '
        Me.HInsEnroll_EN.Location = New System.Drawing.Point(381, 41)
        Me.HInsEnroll_EN.Name = "HInsEnroll_EN"
        Me.HInsEnroll_EN.Size = New System.Drawing.Size(20, 21)
        Me.HInsEnroll_EN.TabIndex = 5
        Me.HInsEnroll_EN.TabStop = False
        Me.HInsEnroll_EN.UseVisualStyleBackColor = True
        '
        'HIPoliceNumber_EN
        '
        Me.HIPoliceNumber_EN.Location = New System.Drawing.Point(270, 352)
        Me.HIPoliceNumber_EN.Name = "HIPoliceNumber_EN"
        Me.HIPoliceNumber_EN.Size = New System.Drawing.Size(20, 21)
        Me.HIPoliceNumber_EN.TabIndex = 5
        Me.HIPoliceNumber_EN.TabStop = False
        Me.HIPoliceNumber_EN.UseVisualStyleBackColor = True
        '
        'HIName_EN
        '
        Me.HIName_EN.Location = New System.Drawing.Point(270, 327)
        Me.HIName_EN.Name = "HIName_EN"
        Me.HIName_EN.Size = New System.Drawing.Size(20, 21)
        Me.HIName_EN.TabIndex = 5
        Me.HIName_EN.TabStop = False
        Me.HIName_EN.UseVisualStyleBackColor = True
        '
        'HICostForChildren_EN
        '
        Me.HICostForChildren_EN.Location = New System.Drawing.Point(628, 128)
        Me.HICostForChildren_EN.Name = "HICostForChildren_EN"
        Me.HICostForChildren_EN.Size = New System.Drawing.Size(20, 21)
        Me.HICostForChildren_EN.TabIndex = 5
        Me.HICostForChildren_EN.TabStop = False
        Me.HICostForChildren_EN.UseVisualStyleBackColor = True
        '
        'HICostForAlone_EN
        '
        Me.HICostForAlone_EN.Location = New System.Drawing.Point(628, 99)
        Me.HICostForAlone_EN.Name = "HICostForAlone_EN"
        Me.HICostForAlone_EN.Size = New System.Drawing.Size(20, 21)
        Me.HICostForAlone_EN.TabIndex = 5
        Me.HICostForAlone_EN.TabStop = False
        Me.HICostForAlone_EN.UseVisualStyleBackColor = True
        '
        'HIGrID_EN
        '
        Me.HIGrID_EN.Location = New System.Drawing.Point(310, 150)
        Me.HIGrID_EN.Name = "HIGrID_EN"
        Me.HIGrID_EN.Size = New System.Drawing.Size(20, 21)
        Me.HIGrID_EN.TabIndex = 5
        Me.HIGrID_EN.TabStop = False
        Me.HIGrID_EN.UseVisualStyleBackColor = True
        '
        'HITotalCost_EN
        '
        Me.HITotalCost_EN.Location = New System.Drawing.Point(628, 70)
        Me.HITotalCost_EN.Name = "HITotalCost_EN"
        Me.HITotalCost_EN.Size = New System.Drawing.Size(20, 21)
        Me.HITotalCost_EN.TabIndex = 5
        Me.HITotalCost_EN.TabStop = False
        Me.HITotalCost_EN.UseVisualStyleBackColor = True
        '
        'Label5
        '
        Me.Label5.AutoSize = True
        Me.Label5.Location = New System.Drawing.Point(262, 45)
        Me.Label5.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label5.Name = "Label5"
        Me.Label5.Size = New System.Drawing.Size(106, 15)
        Me.Label5.TabIndex = 3
        Me.Label5.Text = "Are you enrolled?"
        '
        'Label9
        '
        Me.Label9.AutoSize = True
        Me.Label9.Location = New System.Drawing.Point(139, 358)
        Me.Label9.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label9.Name = "Label9"
        Me.Label9.Size = New System.Drawing.Size(124, 15)
        Me.Label9.TabIndex = 3
        Me.Label9.Text = "Policy/group number"
        '
        'Label8
        '
        Me.Label8.AutoSize = True
        Me.Label8.Location = New System.Drawing.Point(94, 330)
        Me.Label8.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label8.Name = "Label8"
        Me.Label8.Size = New System.Drawing.Size(169, 15)
        Me.Label8.TabIndex = 3
        Me.Label8.Text = "Name of insurance company"
        '
        'Label35
        '
        Me.Label35.AutoSize = True
        Me.Label35.Location = New System.Drawing.Point(13, 153)
        Me.Label35.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label35.Name = "Label35"
        Me.Label35.Size = New System.Drawing.Size(294, 15)
        Me.Label35.TabIndex = 3
        Me.Label35.Text = "List all people covered by your insurance coverage"
        '
        'Label7
        '
        Me.Label7.AutoSize = True
        Me.Label7.Location = New System.Drawing.Point(40, 130)
        Me.Label7.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label7.Name = "Label7"
        Me.Label7.Size = New System.Drawing.Size(328, 15)
        Me.Label7.TabIndex = 3
        Me.Label7.Text = "Premium cost to insure child(ren) common to the parties"
        '
        'Label6
        '
        Me.Label6.AutoSize = True
        Me.Label6.Location = New System.Drawing.Point(171, 102)
        Me.Label6.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label6.Name = "Label6"
        Me.Label6.Size = New System.Drawing.Size(197, 15)
        Me.Label6.TabIndex = 3
        Me.Label6.Text = "Premium cost to insure you alone"
        '
        'Label4
        '
        Me.Label4.AutoSize = True
        Me.Label4.Location = New System.Drawing.Point(258, 73)
        Me.Label4.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(111, 15)
        Me.Label4.TabIndex = 3
        Me.Label4.Text = "Total monthly cost"
        '
        'HInsAvail_EN
        '
        Me.HInsAvail_EN.Location = New System.Drawing.Point(381, 16)
        Me.HInsAvail_EN.Name = "HInsAvail_EN"
        Me.HInsAvail_EN.Size = New System.Drawing.Size(20, 21)
        Me.HInsAvail_EN.TabIndex = 2
        Me.HInsAvail_EN.TabStop = False
        Me.HInsAvail_EN.UseVisualStyleBackColor = True
        '
        'Label2
        '
        Me.Label2.AutoSize = True
        Me.Label2.Location = New System.Drawing.Point(135, 18)
        Me.Label2.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(233, 15)
        Me.Label2.TabIndex = 0
        Me.Label2.Text = "Do you have health insurance available?"
        '
        'grpDentalIns
        '
        Me.grpDentalIns.Controls.Add(Me.CEDIGrID_EN)
        Me.grpDentalIns.Controls.Add(Me.uccDICostForChildren)
        Me.grpDentalIns.Controls.Add(Me.Label37)
        Me.grpDentalIns.Controls.Add(Me.uccDICostForAlone)
        Me.grpDentalIns.Controls.Add(Me.uccDIMonthlyCost)
        Me.grpDentalIns.Controls.Add(Me.txtCE_DIPoliceNumber)
        Me.grpDentalIns.Controls.Add(Me.txtCE_DI_Name)
        Me.grpDentalIns.Controls.Add(Me.pnlDIGrid)
        Me.grpDentalIns.Controls.Add(Me.cboDICostForChildren)
        Me.grpDentalIns.Controls.Add(Me.cboDICostForAlone)
        Me.grpDentalIns.Controls.Add(Me.cboDITotalMonthlyCost)
        Me.grpDentalIns.Controls.Add(Me.DIPoliceNumber_EN)
        Me.grpDentalIns.Controls.Add(Me.DIName_EN)
        Me.grpDentalIns.Controls.Add(Me.DICostOfChild_EN)
        Me.grpDentalIns.Controls.Add(Me.DICostForAlone_EN)
        Me.grpDentalIns.Controls.Add(Me.DITotalCost_EN)
        Me.grpDentalIns.Controls.Add(Me.Label27)
        Me.grpDentalIns.Controls.Add(Me.Label28)
        Me.grpDentalIns.Controls.Add(Me.Label29)
        Me.grpDentalIns.Controls.Add(Me.Label30)
        Me.grpDentalIns.Controls.Add(Me.Label31)
        Me.grpDentalIns.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.grpDentalIns.Location = New System.Drawing.Point(5, 401)
        Me.grpDentalIns.Margin = New System.Windows.Forms.Padding(4)
        Me.grpDentalIns.Name = "grpDentalIns"
        Me.grpDentalIns.Padding = New System.Windows.Forms.Padding(4)
        Me.grpDentalIns.Size = New System.Drawing.Size(739, 340)
        Me.grpDentalIns.TabIndex = 1
        Me.grpDentalIns.TabStop = False
        Me.grpDentalIns.Text = "B. Dental Insurance"
        '
        'CEDIGrID_EN
        '
        Me.CEDIGrID_EN.Location = New System.Drawing.Point(310, 105)
        Me.CEDIGrID_EN.Name = "CEDIGrID_EN"
        Me.CEDIGrID_EN.Size = New System.Drawing.Size(20, 21)
        Me.CEDIGrID_EN.TabIndex = 7
        Me.CEDIGrID_EN.TabStop = False
        Me.CEDIGrID_EN.UseVisualStyleBackColor = True
        '
        'uccDICostForChildren
        '
        Me.uccDICostForChildren.BackColor = System.Drawing.Color.Transparent
        Me.uccDICostForChildren.Location = New System.Drawing.Point(372, 71)
        Me.uccDICostForChildren.Name = "uccDICostForChildren"
        Me.uccDICostForChildren.ShowCalc = True
        Me.uccDICostForChildren.ShowHelp = True
        Me.uccDICostForChildren.Size = New System.Drawing.Size(128, 27)
        Me.uccDICostForChildren.TabIndex = 4
        '
        'Label37
        '
        Me.Label37.AutoSize = True
        Me.Label37.Location = New System.Drawing.Point(13, 108)
        Me.Label37.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label37.Name = "Label37"
        Me.Label37.Size = New System.Drawing.Size(294, 15)
        Me.Label37.TabIndex = 6
        Me.Label37.Text = "List all people covered by your insurance coverage"
        '
        'uccDICostForAlone
        '
        Me.uccDICostForAlone.BackColor = System.Drawing.Color.Transparent
        Me.uccDICostForAlone.Location = New System.Drawing.Point(372, 43)
        Me.uccDICostForAlone.Name = "uccDICostForAlone"
        Me.uccDICostForAlone.ShowCalc = True
        Me.uccDICostForAlone.ShowHelp = True
        Me.uccDICostForAlone.Size = New System.Drawing.Size(128, 27)
        Me.uccDICostForAlone.TabIndex = 2
        '
        'uccDIMonthlyCost
        '
        Me.uccDIMonthlyCost.BackColor = System.Drawing.Color.Transparent
        Me.uccDIMonthlyCost.Location = New System.Drawing.Point(372, 16)
        Me.uccDIMonthlyCost.Name = "uccDIMonthlyCost"
        Me.uccDIMonthlyCost.ShowCalc = True
        Me.uccDIMonthlyCost.ShowHelp = True
        Me.uccDIMonthlyCost.Size = New System.Drawing.Size(128, 27)
        Me.uccDIMonthlyCost.TabIndex = 0
        '
        'txtCE_DIPoliceNumber
        '
        Me.txtCE_DIPoliceNumber.Font = New System.Drawing.Font("Courier New", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtCE_DIPoliceNumber.Location = New System.Drawing.Point(295, 310)
        Me.txtCE_DIPoliceNumber.Margin = New System.Windows.Forms.Padding(4)
        Me.txtCE_DIPoliceNumber.MaxLength = 50
        Me.txtCE_DIPoliceNumber.Name = "txtCE_DIPoliceNumber"
        Me.txtCE_DIPoliceNumber.Size = New System.Drawing.Size(324, 21)
        Me.txtCE_DIPoliceNumber.TabIndex = 8
        '
        'txtCE_DI_Name
        '
        Me.txtCE_DI_Name.Font = New System.Drawing.Font("Courier New", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtCE_DI_Name.Location = New System.Drawing.Point(295, 282)
        Me.txtCE_DI_Name.Margin = New System.Windows.Forms.Padding(4)
        Me.txtCE_DI_Name.MaxLength = 50
        Me.txtCE_DI_Name.Name = "txtCE_DI_Name"
        Me.txtCE_DI_Name.Size = New System.Drawing.Size(324, 21)
        Me.txtCE_DI_Name.TabIndex = 7
        '
        'pnlDIGrid
        '
        Me.pnlDIGrid.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Appearance3.FontData.BoldAsString = "True"
        Me.pnlDIGrid.HeaderAppearance = Appearance3
        Me.pnlDIGrid.Location = New System.Drawing.Point(7, 132)
        Me.pnlDIGrid.Name = "pnlDIGrid"
        Me.pnlDIGrid.Size = New System.Drawing.Size(725, 145)
        Me.pnlDIGrid.TabIndex = 6
        Me.pnlDIGrid.ViewStyle = Infragistics.Win.Misc.GroupBoxViewStyle.Office2003
        '
        'cboDICostForChildren
        '
        Me.cboDICostForChildren.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cboDICostForChildren.Font = New System.Drawing.Font("Courier New", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cboDICostForChildren.FormattingEnabled = True
        Me.cboDICostForChildren.Location = New System.Drawing.Point(502, 75)
        Me.cboDICostForChildren.Name = "cboDICostForChildren"
        Me.cboDICostForChildren.Size = New System.Drawing.Size(119, 23)
        Me.cboDICostForChildren.TabIndex = 5
        '
        'cboDICostForAlone
        '
        Me.cboDICostForAlone.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cboDICostForAlone.Font = New System.Drawing.Font("Courier New", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cboDICostForAlone.FormattingEnabled = True
        Me.cboDICostForAlone.Location = New System.Drawing.Point(502, 46)
        Me.cboDICostForAlone.Name = "cboDICostForAlone"
        Me.cboDICostForAlone.Size = New System.Drawing.Size(119, 23)
        Me.cboDICostForAlone.TabIndex = 3
        '
        'cboDITotalMonthlyCost
        '
        Me.cboDITotalMonthlyCost.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cboDITotalMonthlyCost.Font = New System.Drawing.Font("Courier New", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cboDITotalMonthlyCost.FormattingEnabled = True
        Me.cboDITotalMonthlyCost.Location = New System.Drawing.Point(502, 18)
        Me.cboDITotalMonthlyCost.Name = "cboDITotalMonthlyCost"
        Me.cboDITotalMonthlyCost.Size = New System.Drawing.Size(119, 23)
        Me.cboDITotalMonthlyCost.TabIndex = 1
        '
        'DIPoliceNumber_EN
        '
        Me.DIPoliceNumber_EN.Location = New System.Drawing.Point(270, 310)
        Me.DIPoliceNumber_EN.Name = "DIPoliceNumber_EN"
        Me.DIPoliceNumber_EN.Size = New System.Drawing.Size(20, 21)
        Me.DIPoliceNumber_EN.TabIndex = 5
        Me.DIPoliceNumber_EN.TabStop = False
        Me.DIPoliceNumber_EN.UseVisualStyleBackColor = True
        '
        'DIName_EN
        '
        Me.DIName_EN.Location = New System.Drawing.Point(270, 282)
        Me.DIName_EN.Name = "DIName_EN"
        Me.DIName_EN.Size = New System.Drawing.Size(20, 21)
        Me.DIName_EN.TabIndex = 5
        Me.DIName_EN.TabStop = False
        Me.DIName_EN.UseVisualStyleBackColor = True
        '
        'DICostOfChild_EN
        '
        Me.DICostOfChild_EN.Location = New System.Drawing.Point(628, 77)
        Me.DICostOfChild_EN.Name = "DICostOfChild_EN"
        Me.DICostOfChild_EN.Size = New System.Drawing.Size(20, 21)
        Me.DICostOfChild_EN.TabIndex = 5
        Me.DICostOfChild_EN.TabStop = False
        Me.DICostOfChild_EN.UseVisualStyleBackColor = True
        '
        'DICostForAlone_EN
        '
        Me.DICostForAlone_EN.Location = New System.Drawing.Point(628, 48)
        Me.DICostForAlone_EN.Name = "DICostForAlone_EN"
        Me.DICostForAlone_EN.Size = New System.Drawing.Size(20, 21)
        Me.DICostForAlone_EN.TabIndex = 5
        Me.DICostForAlone_EN.TabStop = False
        Me.DICostForAlone_EN.UseVisualStyleBackColor = True
        '
        'DITotalCost_EN
        '
        Me.DITotalCost_EN.Location = New System.Drawing.Point(628, 19)
        Me.DITotalCost_EN.Name = "DITotalCost_EN"
        Me.DITotalCost_EN.Size = New System.Drawing.Size(20, 21)
        Me.DITotalCost_EN.TabIndex = 5
        Me.DITotalCost_EN.TabStop = False
        Me.DITotalCost_EN.UseVisualStyleBackColor = True
        '
        'Label27
        '
        Me.Label27.AutoSize = True
        Me.Label27.Location = New System.Drawing.Point(139, 313)
        Me.Label27.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label27.Name = "Label27"
        Me.Label27.Size = New System.Drawing.Size(124, 15)
        Me.Label27.TabIndex = 3
        Me.Label27.Text = "Policy/group number"
        '
        'Label28
        '
        Me.Label28.AutoSize = True
        Me.Label28.Location = New System.Drawing.Point(94, 285)
        Me.Label28.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label28.Name = "Label28"
        Me.Label28.Size = New System.Drawing.Size(169, 15)
        Me.Label28.TabIndex = 3
        Me.Label28.Text = "Name of insurance company"
        '
        'Label29
        '
        Me.Label29.AutoSize = True
        Me.Label29.Location = New System.Drawing.Point(45, 83)
        Me.Label29.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label29.Name = "Label29"
        Me.Label29.Size = New System.Drawing.Size(328, 15)
        Me.Label29.TabIndex = 3
        Me.Label29.Text = "Premium cost to insure child(ren) common to the parties"
        '
        'Label30
        '
        Me.Label30.AutoSize = True
        Me.Label30.Location = New System.Drawing.Point(177, 53)
        Me.Label30.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label30.Name = "Label30"
        Me.Label30.Size = New System.Drawing.Size(197, 15)
        Me.Label30.TabIndex = 3
        Me.Label30.Text = "Premium cost to insure you alone"
        '
        'Label31
        '
        Me.Label31.AutoSize = True
        Me.Label31.Location = New System.Drawing.Point(263, 23)
        Me.Label31.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label31.Name = "Label31"
        Me.Label31.Size = New System.Drawing.Size(111, 15)
        Me.Label31.TabIndex = 3
        Me.Label31.Text = "Total monthly cost"
        '
        'grpCCC
        '
        Me.grpCCC.Controls.Add(Me.txtCCC_ProviderDetails2)
        Me.grpCCC.Controls.Add(Me.txtCCC_ProviderDetails1)
        Me.grpCCC.Controls.Add(Me.grpCCCGrid)
        Me.grpCCC.Controls.Add(Me.uccCCC_Total)
        Me.grpCCC.Controls.Add(Me.cboCCC_Total)
        Me.grpCCC.Controls.Add(Me.CCCNameOfChilds_EN)
        Me.grpCCC.Controls.Add(Me.CCCTotal_EN)
        Me.grpCCC.Controls.Add(Me.Label14)
        Me.grpCCC.Controls.Add(Me.Label16)
        Me.grpCCC.Controls.Add(Me.Label17)
        Me.grpCCC.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.grpCCC.Location = New System.Drawing.Point(8, 888)
        Me.grpCCC.Margin = New System.Windows.Forms.Padding(4)
        Me.grpCCC.Name = "grpCCC"
        Me.grpCCC.Padding = New System.Windows.Forms.Padding(4)
        Me.grpCCC.Size = New System.Drawing.Size(739, 351)
        Me.grpCCC.TabIndex = 3
        Me.grpCCC.TabStop = False
        Me.grpCCC.Text = "D. Child Care Costs (Monthly)"
        '
        'txtCCC_ProviderDetails2
        '
        Me.txtCCC_ProviderDetails2.Font = New System.Drawing.Font("Courier New", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtCCC_ProviderDetails2.Location = New System.Drawing.Point(6, 300)
        Me.txtCCC_ProviderDetails2.Margin = New System.Windows.Forms.Padding(4)
        Me.txtCCC_ProviderDetails2.MaxLength = 50
        Me.txtCCC_ProviderDetails2.Multiline = True
        Me.txtCCC_ProviderDetails2.Name = "txtCCC_ProviderDetails2"
        Me.txtCCC_ProviderDetails2.ScrollBars = System.Windows.Forms.ScrollBars.Vertical
        Me.txtCCC_ProviderDetails2.Size = New System.Drawing.Size(706, 41)
        Me.txtCCC_ProviderDetails2.TabIndex = 4
        '
        'txtCCC_ProviderDetails1
        '
        Me.txtCCC_ProviderDetails1.Font = New System.Drawing.Font("Courier New", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtCCC_ProviderDetails1.Location = New System.Drawing.Point(7, 248)
        Me.txtCCC_ProviderDetails1.Margin = New System.Windows.Forms.Padding(4)
        Me.txtCCC_ProviderDetails1.MaxLength = 50
        Me.txtCCC_ProviderDetails1.Multiline = True
        Me.txtCCC_ProviderDetails1.Name = "txtCCC_ProviderDetails1"
        Me.txtCCC_ProviderDetails1.ScrollBars = System.Windows.Forms.ScrollBars.Vertical
        Me.txtCCC_ProviderDetails1.Size = New System.Drawing.Size(706, 41)
        Me.txtCCC_ProviderDetails1.TabIndex = 3
        '
        'grpCCCGrid
        '
        Me.grpCCCGrid.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Appearance4.FontData.BoldAsString = "True"
        Me.grpCCCGrid.HeaderAppearance = Appearance4
        Me.grpCCCGrid.Location = New System.Drawing.Point(7, 78)
        Me.grpCCCGrid.Name = "grpCCCGrid"
        Me.grpCCCGrid.Size = New System.Drawing.Size(725, 145)
        Me.grpCCCGrid.TabIndex = 2
        Me.grpCCCGrid.ViewStyle = Infragistics.Win.Misc.GroupBoxViewStyle.Office2003
        '
        'uccCCC_Total
        '
        Me.uccCCC_Total.BackColor = System.Drawing.Color.Transparent
        Me.uccCCC_Total.Location = New System.Drawing.Point(369, 16)
        Me.uccCCC_Total.Name = "uccCCC_Total"
        Me.uccCCC_Total.ShowCalc = True
        Me.uccCCC_Total.ShowHelp = True
        Me.uccCCC_Total.Size = New System.Drawing.Size(128, 27)
        Me.uccCCC_Total.TabIndex = 0
        '
        'cboCCC_Total
        '
        Me.cboCCC_Total.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cboCCC_Total.Font = New System.Drawing.Font("Courier New", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cboCCC_Total.FormattingEnabled = True
        Me.cboCCC_Total.Location = New System.Drawing.Point(499, 18)
        Me.cboCCC_Total.Name = "cboCCC_Total"
        Me.cboCCC_Total.Size = New System.Drawing.Size(119, 23)
        Me.cboCCC_Total.TabIndex = 1
        '
        'CCCNameOfChilds_EN
        '
        Me.CCCNameOfChilds_EN.Location = New System.Drawing.Point(323, 51)
        Me.CCCNameOfChilds_EN.Name = "CCCNameOfChilds_EN"
        Me.CCCNameOfChilds_EN.Size = New System.Drawing.Size(20, 21)
        Me.CCCNameOfChilds_EN.TabIndex = 5
        Me.CCCNameOfChilds_EN.TabStop = False
        Me.CCCNameOfChilds_EN.UseVisualStyleBackColor = True
        '
        'CCCTotal_EN
        '
        Me.CCCTotal_EN.Location = New System.Drawing.Point(625, 20)
        Me.CCCTotal_EN.Name = "CCCTotal_EN"
        Me.CCCTotal_EN.Size = New System.Drawing.Size(20, 21)
        Me.CCCTotal_EN.TabIndex = 5
        Me.CCCTotal_EN.TabStop = False
        Me.CCCTotal_EN.UseVisualStyleBackColor = True
        '
        'Label14
        '
        Me.Label14.AutoSize = True
        Me.Label14.Location = New System.Drawing.Point(15, 229)
        Me.Label14.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label14.Name = "Label14"
        Me.Label14.Size = New System.Drawing.Size(289, 15)
        Me.Label14.TabIndex = 3
        Me.Label14.Text = "Name(s) and address(es) of child care provider(s)"
        '
        'Label16
        '
        Me.Label16.AutoSize = True
        Me.Label16.Location = New System.Drawing.Point(15, 54)
        Me.Label16.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label16.Name = "Label16"
        Me.Label16.Size = New System.Drawing.Size(303, 15)
        Me.Label16.TabIndex = 3
        Me.Label16.Text = "Name(s) of child(ren) cared for and amount per child"
        '
        'Label17
        '
        Me.Label17.AutoSize = True
        Me.Label17.Location = New System.Drawing.Point(3, 24)
        Me.Label17.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label17.Name = "Label17"
        Me.Label17.Size = New System.Drawing.Size(372, 15)
        Me.Label17.TabIndex = 3
        Me.Label17.Text = "Total monthly child care costs (don’t include D.E.S paid amounts)"
        '
        'grpUnreimbursedExpenses
        '
        Me.grpUnreimbursedExpenses.Controls.Add(Me.uneUE_Total)
        Me.grpUnreimbursedExpenses.Controls.Add(Me.txtUE_Other)
        Me.grpUnreimbursedExpenses.Controls.Add(Me.uccUE_Other)
        Me.grpUnreimbursedExpenses.Controls.Add(Me.uccUE_MedicalSupplies)
        Me.grpUnreimbursedExpenses.Controls.Add(Me.cboUE_Other)
        Me.grpUnreimbursedExpenses.Controls.Add(Me.cboUE_MedicalSupplies)
        Me.grpUnreimbursedExpenses.Controls.Add(Me.CUETotal_EN)
        Me.grpUnreimbursedExpenses.Controls.Add(Me.UNEOther_EN)
        Me.grpUnreimbursedExpenses.Controls.Add(Me.MedicalSupplies_EN)
        Me.grpUnreimbursedExpenses.Controls.Add(Me.Label3)
        Me.grpUnreimbursedExpenses.Controls.Add(Me.Label11)
        Me.grpUnreimbursedExpenses.Controls.Add(Me.Label12)
        Me.grpUnreimbursedExpenses.Controls.Add(Me.Label13)
        Me.grpUnreimbursedExpenses.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.grpUnreimbursedExpenses.Location = New System.Drawing.Point(5, 745)
        Me.grpUnreimbursedExpenses.Margin = New System.Windows.Forms.Padding(4)
        Me.grpUnreimbursedExpenses.Name = "grpUnreimbursedExpenses"
        Me.grpUnreimbursedExpenses.Padding = New System.Windows.Forms.Padding(4)
        Me.grpUnreimbursedExpenses.Size = New System.Drawing.Size(739, 141)
        Me.grpUnreimbursedExpenses.TabIndex = 2
        Me.grpUnreimbursedExpenses.TabStop = False
        Me.grpUnreimbursedExpenses.Text = "C. Unreimbursed Expenses (Monthly)"
        '
        'uneUE_Total
        '
        Appearance5.BackColor = System.Drawing.Color.Red
        Appearance5.BackColorDisabled = System.Drawing.Color.Red
        Appearance5.FontData.BoldAsString = "False"
        Appearance5.FontData.Name = "Courier New"
        Appearance5.ForeColorDisabled = System.Drawing.Color.White
        Me.uneUE_Total.Appearance = Appearance5
        Me.uneUE_Total.BackColor = System.Drawing.Color.Red
        Me.uneUE_Total.Enabled = False
        Me.uneUE_Total.Font = New System.Drawing.Font("Courier New", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.uneUE_Total.FormatString = "#,##0;-#,##0"
        Me.uneUE_Total.Location = New System.Drawing.Point(381, 107)
        Me.uneUE_Total.MaskInput = "-nnn,nnn,nnn"
        Me.uneUE_Total.Name = "uneUE_Total"
        Me.uneUE_Total.Nullable = True
        Me.uneUE_Total.PromptChar = Global.Microsoft.VisualBasic.ChrW(32)
        Me.uneUE_Total.Size = New System.Drawing.Size(113, 23)
        Me.uneUE_Total.SpinButtonAlignment = Infragistics.Win.ButtonAlignment.Right
        Me.uneUE_Total.TabIndex = 46
        Me.uneUE_Total.TabNavigation = Infragistics.Win.UltraWinMaskedEdit.MaskedEditTabNavigation.NextControl
        Me.uneUE_Total.Value = Nothing
        '
        'txtUE_Other
        '
        Me.txtUE_Other.Font = New System.Drawing.Font("Courier New", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtUE_Other.Location = New System.Drawing.Point(199, 67)
        Me.txtUE_Other.Margin = New System.Windows.Forms.Padding(4)
        Me.txtUE_Other.MaxLength = 50
        Me.txtUE_Other.Name = "txtUE_Other"
        Me.txtUE_Other.Size = New System.Drawing.Size(174, 21)
        Me.txtUE_Other.TabIndex = 2
        '
        'uccUE_Other
        '
        Me.uccUE_Other.BackColor = System.Drawing.Color.Transparent
        Me.uccUE_Other.Location = New System.Drawing.Point(372, 65)
        Me.uccUE_Other.Name = "uccUE_Other"
        Me.uccUE_Other.ShowCalc = True
        Me.uccUE_Other.ShowHelp = True
        Me.uccUE_Other.Size = New System.Drawing.Size(128, 27)
        Me.uccUE_Other.TabIndex = 3
        '
        'uccUE_MedicalSupplies
        '
        Me.uccUE_MedicalSupplies.BackColor = System.Drawing.Color.Transparent
        Me.uccUE_MedicalSupplies.Location = New System.Drawing.Point(372, 37)
        Me.uccUE_MedicalSupplies.Name = "uccUE_MedicalSupplies"
        Me.uccUE_MedicalSupplies.ShowCalc = True
        Me.uccUE_MedicalSupplies.ShowHelp = True
        Me.uccUE_MedicalSupplies.Size = New System.Drawing.Size(128, 27)
        Me.uccUE_MedicalSupplies.TabIndex = 0
        '
        'cboUE_Other
        '
        Me.cboUE_Other.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cboUE_Other.Font = New System.Drawing.Font("Courier New", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cboUE_Other.FormattingEnabled = True
        Me.cboUE_Other.Location = New System.Drawing.Point(502, 67)
        Me.cboUE_Other.Name = "cboUE_Other"
        Me.cboUE_Other.Size = New System.Drawing.Size(119, 23)
        Me.cboUE_Other.TabIndex = 4
        '
        'cboUE_MedicalSupplies
        '
        Me.cboUE_MedicalSupplies.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cboUE_MedicalSupplies.Font = New System.Drawing.Font("Courier New", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cboUE_MedicalSupplies.FormattingEnabled = True
        Me.cboUE_MedicalSupplies.Location = New System.Drawing.Point(502, 38)
        Me.cboUE_MedicalSupplies.Name = "cboUE_MedicalSupplies"
        Me.cboUE_MedicalSupplies.Size = New System.Drawing.Size(119, 23)
        Me.cboUE_MedicalSupplies.TabIndex = 1
        '
        'CUETotal_EN
        '
        Me.CUETotal_EN.Location = New System.Drawing.Point(501, 109)
        Me.CUETotal_EN.Name = "CUETotal_EN"
        Me.CUETotal_EN.Size = New System.Drawing.Size(20, 21)
        Me.CUETotal_EN.TabIndex = 5
        Me.CUETotal_EN.TabStop = False
        Me.CUETotal_EN.UseVisualStyleBackColor = True
        '
        'UNEOther_EN
        '
        Me.UNEOther_EN.Location = New System.Drawing.Point(628, 67)
        Me.UNEOther_EN.Name = "UNEOther_EN"
        Me.UNEOther_EN.Size = New System.Drawing.Size(20, 21)
        Me.UNEOther_EN.TabIndex = 5
        Me.UNEOther_EN.TabStop = False
        Me.UNEOther_EN.UseVisualStyleBackColor = True
        '
        'MedicalSupplies_EN
        '
        Me.MedicalSupplies_EN.Location = New System.Drawing.Point(628, 38)
        Me.MedicalSupplies_EN.Name = "MedicalSupplies_EN"
        Me.MedicalSupplies_EN.Size = New System.Drawing.Size(20, 21)
        Me.MedicalSupplies_EN.TabIndex = 5
        Me.MedicalSupplies_EN.TabStop = False
        Me.MedicalSupplies_EN.UseVisualStyleBackColor = True
        '
        'Label3
        '
        Me.Label3.AutoSize = True
        Me.Label3.Location = New System.Drawing.Point(328, 114)
        Me.Label3.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(35, 15)
        Me.Label3.TabIndex = 3
        Me.Label3.Text = "Total"
        '
        'Label11
        '
        Me.Label11.AutoSize = True
        Me.Label11.Location = New System.Drawing.Point(154, 74)
        Me.Label11.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label11.Name = "Label11"
        Me.Label11.Size = New System.Drawing.Size(39, 15)
        Me.Label11.TabIndex = 3
        Me.Label11.Text = "Other"
        '
        'Label12
        '
        Me.Label12.AutoSize = True
        Me.Label12.Location = New System.Drawing.Point(208, 41)
        Me.Label12.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label12.Name = "Label12"
        Me.Label12.Size = New System.Drawing.Size(164, 15)
        Me.Label12.TabIndex = 3
        Me.Label12.Text = "Drugs and medical supplies"
        '
        'Label13
        '
        Me.Label13.AutoSize = True
        Me.Label13.Location = New System.Drawing.Point(208, 18)
        Me.Label13.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label13.Name = "Label13"
        Me.Label13.Size = New System.Drawing.Size(378, 15)
        Me.Label13.TabIndex = 3
        Me.Label13.Text = "(Cost to you after, or in addition to, any insurance reimbursement)"
        '
        'Label21
        '
        Me.Label21.Image = CType(resources.GetObject("Label21.Image"), System.Drawing.Image)
        Me.Label21.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.Label21.Location = New System.Drawing.Point(9, 56)
        Me.Label21.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label21.Name = "Label21"
        Me.Label21.Size = New System.Drawing.Size(741, 17)
        Me.Label21.TabIndex = 7
        Me.Label21.Text = "     DO NOT LIST any expenses for the other party, or child(ren) who live(s) wit" & _
            "h the other party, unless you are paying those"
        '
        'Label22
        '
        Me.Label22.AutoSize = True
        Me.Label22.Image = CType(resources.GetObject("Label22.Image"), System.Drawing.Image)
        Me.Label22.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.Label22.Location = New System.Drawing.Point(9, 34)
        Me.Label22.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label22.Name = "Label22"
        Me.Label22.Size = New System.Drawing.Size(434, 15)
        Me.Label22.TabIndex = 3
        Me.Label22.Text = "     Include only those expenses for children who are common to the parties."
        '
        'Label24
        '
        Me.Label24.AutoSize = True
        Me.Label24.Image = CType(resources.GetObject("Label24.Image"), System.Drawing.Image)
        Me.Label24.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.Label24.Location = New System.Drawing.Point(9, 15)
        Me.Label24.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label24.Name = "Label24"
        Me.Label24.Size = New System.Drawing.Size(401, 15)
        Me.Label24.TabIndex = 0
        Me.Label24.Text = "     Both parties must answer this if either party asks for child support."
        '
        'grpLabels_
        '
        Me.grpLabels_.Controls.Add(Me.Label36)
        Me.grpLabels_.Controls.Add(Me.Label1)
        Me.grpLabels_.Controls.Add(Me.Label21)
        Me.grpLabels_.Controls.Add(Me.Label22)
        Me.grpLabels_.Controls.Add(Me.Label24)
        Me.grpLabels_.Controls.Add(Me.Label34)
        Me.grpLabels_.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.grpLabels_.Location = New System.Drawing.Point(15, 14)
        Me.grpLabels_.Margin = New System.Windows.Forms.Padding(4)
        Me.grpLabels_.Name = "grpLabels_"
        Me.grpLabels_.Padding = New System.Windows.Forms.Padding(4)
        Me.grpLabels_.Size = New System.Drawing.Size(752, 133)
        Me.grpLabels_.TabIndex = 8
        Me.grpLabels_.TabStop = False
        '
        'Label36
        '
        Me.Label36.AutoSize = True
        Me.Label36.Image = CType(resources.GetObject("Label36.Image"), System.Drawing.Image)
        Me.Label36.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.Label36.Location = New System.Drawing.Point(9, 113)
        Me.Label36.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label36.Name = "Label36"
        Me.Label36.Size = New System.Drawing.Size(387, 15)
        Me.Label36.TabIndex = 15
        Me.Label36.Text = "     If you are listing anticipated expenses, select appropriate option."
        '
        'Label34
        '
        Me.Label34.AutoSize = True
        Me.Label34.Location = New System.Drawing.Point(27, 73)
        Me.Label34.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label34.Name = "Label34"
        Me.Label34.Size = New System.Drawing.Size(66, 15)
        Me.Label34.TabIndex = 3
        Me.Label34.Text = "expenses."
        '
        'txtNotes
        '
        Me.txtNotes.Font = New System.Drawing.Font("Courier New", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtNotes.Location = New System.Drawing.Point(21, 2144)
        Me.txtNotes.Multiline = True
        Me.txtNotes.Name = "txtNotes"
        Me.txtNotes.ScrollBars = System.Windows.Forms.ScrollBars.Vertical
        Me.txtNotes.Size = New System.Drawing.Size(752, 87)
        Me.txtNotes.TabIndex = 2
        '
        'Label56
        '
        Me.Label56.AutoSize = True
        Me.Label56.Location = New System.Drawing.Point(350, 2097)
        Me.Label56.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label56.Name = "Label56"
        Me.Label56.Size = New System.Drawing.Size(35, 15)
        Me.Label56.TabIndex = 47
        Me.Label56.Text = "Total"
        '
        'ChildExpensesTotal_EN
        '
        Me.ChildExpensesTotal_EN.Location = New System.Drawing.Point(522, 2094)
        Me.ChildExpensesTotal_EN.Name = "ChildExpensesTotal_EN"
        Me.ChildExpensesTotal_EN.Size = New System.Drawing.Size(20, 21)
        Me.ChildExpensesTotal_EN.TabIndex = 48
        Me.ChildExpensesTotal_EN.TabStop = False
        Me.ChildExpensesTotal_EN.UseVisualStyleBackColor = True
        '
        'uneChildExpenses_Total
        '
        Appearance6.BackColor = System.Drawing.Color.Red
        Appearance6.BackColorDisabled = System.Drawing.Color.Red
        Appearance6.FontData.BoldAsString = "False"
        Appearance6.FontData.Name = "Courier New"
        Appearance6.ForeColorDisabled = System.Drawing.Color.White
        Me.uneChildExpenses_Total.Appearance = Appearance6
        Me.uneChildExpenses_Total.BackColor = System.Drawing.Color.Red
        Me.uneChildExpenses_Total.Enabled = False
        Me.uneChildExpenses_Total.Font = New System.Drawing.Font("Courier New", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.uneChildExpenses_Total.FormatString = "#,##0;-#,##0"
        Me.uneChildExpenses_Total.Location = New System.Drawing.Point(401, 2094)
        Me.uneChildExpenses_Total.MaskInput = "-nnn,nnn,nnn"
        Me.uneChildExpenses_Total.Name = "uneChildExpenses_Total"
        Me.uneChildExpenses_Total.Nullable = True
        Me.uneChildExpenses_Total.PromptChar = Global.Microsoft.VisualBasic.ChrW(32)
        Me.uneChildExpenses_Total.Size = New System.Drawing.Size(113, 23)
        Me.uneChildExpenses_Total.SpinButtonAlignment = Infragistics.Win.ButtonAlignment.Right
        Me.uneChildExpenses_Total.TabIndex = 49
        Me.uneChildExpenses_Total.TabNavigation = Infragistics.Win.UltraWinMaskedEdit.MaskedEditTabNavigation.NextControl
        Me.uneChildExpenses_Total.Value = Nothing
        '
        'ucChildrensExpense
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(96.0!, 96.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Dpi
        Me.AutoScroll = True
        Me.BackColor = System.Drawing.Color.Transparent
        Me.Controls.Add(Me.Label56)
        Me.Controls.Add(Me.Label55)
        Me.Controls.Add(Me.grpChildExpenses)
        Me.Controls.Add(Me.grpLabels_)
        Me.Controls.Add(Me.ChildExpensesTotal_EN)
        Me.Controls.Add(Me.txtNotes)
        Me.Controls.Add(Me.uneChildExpenses_Total)
        Me.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Name = "ucChildrensExpense"
        Me.Size = New System.Drawing.Size(780, 2243)
        Me.grpChildExpenses.ResumeLayout(False)
        Me.grpExtExpenses.ResumeLayout(False)
        Me.grpExtExpenses.PerformLayout()
        Me.grpAlimony.ResumeLayout(False)
        Me.grpCOCS.ResumeLayout(False)
        Me.grpCOCS.PerformLayout()
        CType(Me.grpCOCSGrid, System.ComponentModel.ISupportInitialize).EndInit()
        Me.grpEmployerPretaxProgram.ResumeLayout(False)
        Me.grpEmployerPretaxProgram.PerformLayout()
        Me.grpHealthIns.ResumeLayout(False)
        Me.grpHealthIns.PerformLayout()
        CType(Me.pnlhealthins, System.ComponentModel.ISupportInitialize).EndInit()
        Me.grpDentalIns.ResumeLayout(False)
        Me.grpDentalIns.PerformLayout()
        CType(Me.pnlDIGrid, System.ComponentModel.ISupportInitialize).EndInit()
        Me.grpCCC.ResumeLayout(False)
        Me.grpCCC.PerformLayout()
        CType(Me.grpCCCGrid, System.ComponentModel.ISupportInitialize).EndInit()
        Me.grpUnreimbursedExpenses.ResumeLayout(False)
        Me.grpUnreimbursedExpenses.PerformLayout()
        CType(Me.uneUE_Total, System.ComponentModel.ISupportInitialize).EndInit()
        Me.grpLabels_.ResumeLayout(False)
        Me.grpLabels_.PerformLayout()
        CType(Me.uneChildExpenses_Total, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub

End Class
