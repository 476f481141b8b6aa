Imports ElbeZa.CIS.BO
Imports ElbeZa.CIS.Common

Namespace Forms

    Partial Public Class frmODD
        Inherits System.Windows.Forms.Form

        <System.Diagnostics.DebuggerStepThrough()> _
        Private Sub InitializeComponent()
            Dim Appearance2 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
            Dim Appearance37 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
            Dim Appearance38 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
            Dim Appearance39 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
            Dim Appearance15 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
            Dim Appearance16 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
            Dim Appearance3 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
            Dim Appearance18 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
            Dim Appearance17 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
            Dim Appearance1 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
            Dim Appearance24 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
            Dim Appearance25 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
            Dim Appearance28 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
            Dim Appearance27 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
            Dim Appearance26 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
            Dim Appearance22 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
            Dim Appearance23 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
            Dim Appearance4 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
            Dim Appearance6 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
            Dim Appearance5 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
            Dim Appearance7 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
            Dim Appearance8 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
            Dim Appearance9 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
            Dim Appearance10 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
            Dim Appearance11 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
            Dim Appearance12 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
            Dim Appearance29 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
            Dim Appearance30 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
            Dim Appearance31 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
            Dim Appearance40 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
            Dim Appearance41 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
            Dim Appearance42 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
            Dim Appearance43 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
            Me.pnlMain = New System.Windows.Forms.Panel
            Me.btnClose = New System.Windows.Forms.Button
            Me.pnlN14_N18 = New System.Windows.Forms.Panel
            Me.chkOverrideCSAmt = New System.Windows.Forms.CheckBox
            Me.uneManualCSObligations_ORP = New Infragistics.Win.UltraWinEditors.UltraNumericEditor
            Me.uneChildSupportObligations_ORP = New Infragistics.Win.UltraWinEditors.UltraNumericEditor
            Me.lbl20 = New System.Windows.Forms.Label
            Me.pnlN3_N5 = New System.Windows.Forms.Panel
            Me.Label12 = New System.Windows.Forms.Label
            Me.uneNetIncome_Comb = New Infragistics.Win.UltraWinEditors.UltraNumericEditor
            Me.uneNetIncome_ORP = New Infragistics.Win.UltraWinEditors.UltraNumericEditor
            Me.uneNetIncome_OP = New Infragistics.Win.UltraWinEditors.UltraNumericEditor
            Me.uneNonTaxableIncome_ORP = New Infragistics.Win.UltraWinEditors.UltraNumericEditor
            Me.uneNonTaxableIncome_OP = New Infragistics.Win.UltraWinEditors.UltraNumericEditor
            Me.uneNetTaxableIncome_ORP = New Infragistics.Win.UltraWinEditors.UltraNumericEditor
            Me.uneNetTaxableIncome_OP = New Infragistics.Win.UltraWinEditors.UltraNumericEditor
            Me.txtNonTaxableIncome_Desc = New System.Windows.Forms.TextBox
            Me.btnN4 = New System.Windows.Forms.Button
            Me.lbl5 = New System.Windows.Forms.Label
            Me.lbl3 = New System.Windows.Forms.Label
            Me.lbl4 = New System.Windows.Forms.Label
            Me.pnlN2 = New System.Windows.Forms.Panel
            Me.Label10 = New System.Windows.Forms.Label
            Me.Label9 = New System.Windows.Forms.Label
            Me.Label8 = New System.Windows.Forms.Label
            Me.uneMandatoryUnionDues_ORP = New Infragistics.Win.UltraWinEditors.UltraNumericEditor
            Me.unePriorChildSupportOrders_ORP = New Infragistics.Win.UltraWinEditors.UltraNumericEditor
            Me.uneIncometaxWithheld_ORP = New Infragistics.Win.UltraWinEditors.UltraNumericEditor
            Me.uneAdjGrossTaxableInc_ORP = New Infragistics.Win.UltraWinEditors.UltraNumericEditor
            Me.uneAdjGrossTaxableInc_OP = New Infragistics.Win.UltraWinEditors.UltraNumericEditor
            Me.uccMandatoryUnionDues_OP = New CISCalcAmountCtl.ucCalcAmount
            Me.uccPriorChildSupportOrders_OP = New CISCalcAmountCtl.ucCalcAmount
            Me.uccIncometaxWithheld_OP = New CISCalcAmountCtl.ucCalcAmount
            Me.lbl2 = New System.Windows.Forms.Label
            Me.lbl2c = New System.Windows.Forms.Label
            Me.lbl2b = New System.Windows.Forms.Label
            Me.lbl2a = New System.Windows.Forms.Label
            Me.pnlN6_N7 = New System.Windows.Forms.Panel
            Me.unePerShareOfIncome_ORP = New Infragistics.Win.UltraWinEditors.UltraCurrencyEditor
            Me.unePerShareOfIncome_OP = New Infragistics.Win.UltraWinEditors.UltraCurrencyEditor
            Me.Label18 = New System.Windows.Forms.Label
            Me.Label11 = New System.Windows.Forms.Label
            Me.Label4 = New System.Windows.Forms.Label
            Me.uneBasicChildSupport_Comb = New Infragistics.Win.UltraWinEditors.UltraNumericEditor
            Me.unePerShareOfIncome_Comb = New Infragistics.Win.UltraWinEditors.UltraNumericEditor
            Me.lbl6 = New System.Windows.Forms.Label
            Me.lbl7 = New System.Windows.Forms.Label
            Me.pnlN13Notes = New System.Windows.Forms.Panel
            Me.uneParShareOfObligation_ORP = New Infragistics.Win.UltraWinEditors.UltraNumericEditor
            Me.lbl14 = New System.Windows.Forms.Label
            Me.uneParShareOfObligation_OP = New Infragistics.Win.UltraWinEditors.UltraNumericEditor
            Me.pnlN8_N13 = New System.Windows.Forms.Panel
            Me.uneGovnBenefits_Comb = New Infragistics.Win.UltraWinEditors.UltraNumericEditor
            Me.uneCourtApprovedExp_Comb = New Infragistics.Win.UltraWinEditors.UltraNumericEditor
            Me.uneUnreimbursedHealthExp_Comb = New Infragistics.Win.UltraWinEditors.UltraNumericEditor
            Me.uneChildShareInsPremium_Comb = New Infragistics.Win.UltraWinEditors.UltraNumericEditor
            Me.uneWorkRelatedChildCare_Comb = New Infragistics.Win.UltraWinEditors.UltraNumericEditor
            Me.uneTotalChildSupport_Comb = New Infragistics.Win.UltraWinEditors.UltraNumericEditor
            Me.Label17 = New System.Windows.Forms.Label
            Me.Label16 = New System.Windows.Forms.Label
            Me.Label15 = New System.Windows.Forms.Label
            Me.Label14 = New System.Windows.Forms.Label
            Me.Label13 = New System.Windows.Forms.Label
            Me.btnHealthCare = New System.Windows.Forms.Button
            Me.btnChildCare = New System.Windows.Forms.Button
            Me.lbl13 = New System.Windows.Forms.Label
            Me.lbl12 = New System.Windows.Forms.Label
            Me.lbl11 = New System.Windows.Forms.Label
            Me.lbl10 = New System.Windows.Forms.Label
            Me.lbl9 = New System.Windows.Forms.Label
            Me.lbl8 = New System.Windows.Forms.Label
            Me.pnlHeading = New System.Windows.Forms.Panel
            Me.lblCombinedHeading = New System.Windows.Forms.Label
            Me.lnlNonCustodial = New System.Windows.Forms.Label
            Me.lblCustodial = New System.Windows.Forms.Label
            Me.lblCustodialSep = New System.Windows.Forms.Label
            Me.lblNonCustodialSep = New System.Windows.Forms.Label
            Me.lblCombinedSep = New System.Windows.Forms.Label
            Me.Label1 = New System.Windows.Forms.Label
            Me.lblAllAmountsMustbeWeekly = New System.Windows.Forms.Label
            Me.pnlN1 = New System.Windows.Forms.Panel
            Me.chkCalc_ORP = New System.Windows.Forms.CheckBox
            Me.chkCalc_OP = New System.Windows.Forms.CheckBox
            Me.grpTaxMethod = New System.Windows.Forms.GroupBox
            Me.Panel3 = New System.Windows.Forms.Panel
            Me.optTaxMethod_Circe_ORP = New System.Windows.Forms.RadioButton
            Me.optTaxMethod_Other_ORP = New System.Windows.Forms.RadioButton
            Me.optTaxMethod_App9H_ORP = New System.Windows.Forms.RadioButton
            Me.Panel1 = New System.Windows.Forms.Panel
            Me.optTaxMethod_App9H_OP = New System.Windows.Forms.RadioButton
            Me.optTaxMethod_Circe_OP = New System.Windows.Forms.RadioButton
            Me.optTaxMethod_Other_OP = New System.Windows.Forms.RadioButton
            Me.cboMaritalFilingStatus_OP = New System.Windows.Forms.ComboBox
            Me.uneAlimonyRecd_ORP = New Infragistics.Win.UltraWinEditors.UltraNumericEditor
            Me.uneAlimonyPaid_ORP = New Infragistics.Win.UltraWinEditors.UltraNumericEditor
            Me.uneMandatoryRetContributions_ORP = New Infragistics.Win.UltraWinEditors.UltraNumericEditor
            Me.uneGrossTaxableIncome_ORP = New Infragistics.Win.UltraWinEditors.UltraNumericEditor
            Me.uneGrossTaxableIncome_OP = New Infragistics.Win.UltraWinEditors.UltraNumericEditor
            Me.lblNumWitholding = New System.Windows.Forms.Label
            Me.lblMaritalFilingStatus = New System.Windows.Forms.Label
            Me.lblGrossTaxableIncome = New System.Windows.Forms.Label
            Me.uneNumWitholdingAllowances_ORP = New Infragistics.Win.UltraWinEditors.UltraNumericEditor
            Me.lbl1a = New System.Windows.Forms.Label
            Me.lbl1b = New System.Windows.Forms.Label
            Me.cboMaritalFilingStatus_ORP = New System.Windows.Forms.ComboBox
            Me.lbl1c = New System.Windows.Forms.Label
            Me.uneNumWitholdingAllowances_OP = New Infragistics.Win.UltraWinEditors.UltraNumericEditor
            Me.uccMandatoryRetContributions_OP = New CISCalcAmountCtl.ucCalcAmount
            Me.uccAlimonyPaid_OP = New CISCalcAmountCtl.ucCalcAmount
            Me.Label7 = New System.Windows.Forms.Label
            Me.Label6 = New System.Windows.Forms.Label
            Me.Label5 = New System.Windows.Forms.Label
            Me.uccAlimonyRecd_OP = New CISCalcAmountCtl.ucCalcAmount
            Me.btnN1 = New System.Windows.Forms.Button
            Me.pnlNames = New System.Windows.Forms.Panel
            Me.cboD_Over12Children = New System.Windows.Forms.ComboBox
            Me.Label24 = New System.Windows.Forms.Label
            Me.cboD_NumChildren = New System.Windows.Forms.ComboBox
            Me.lblNamesSep = New System.Windows.Forms.Label
            Me.Label3 = New System.Windows.Forms.Label
            Me.lblNumOfChildren = New System.Windows.Forms.Label
            Me.lblLast = New System.Windows.Forms.Label
            Me.lblMiddle = New System.Windows.Forms.Label
            Me.lblFirst = New System.Windows.Forms.Label
            Me.txt_ORP_FirstName = New System.Windows.Forms.TextBox
            Me.txt_ORP_LastName = New System.Windows.Forms.TextBox
            Me.txt_OP_LastName = New System.Windows.Forms.TextBox
            Me.txt_ORP_MiddleName = New System.Windows.Forms.TextBox
            Me.txt_OP_MiddleName = New System.Windows.Forms.TextBox
            Me.txt_OP_FirstName = New System.Windows.Forms.TextBox
            Me.Label2 = New System.Windows.Forms.Label
            Me.lblPlaintiff = New System.Windows.Forms.Label
            Me.lblVs = New System.Windows.Forms.Label
            Me.pnlMain.SuspendLayout()
            Me.pnlN14_N18.SuspendLayout()
            CType(Me.uneManualCSObligations_ORP, System.ComponentModel.ISupportInitialize).BeginInit()
            CType(Me.uneChildSupportObligations_ORP, System.ComponentModel.ISupportInitialize).BeginInit()
            Me.pnlN3_N5.SuspendLayout()
            CType(Me.uneNetIncome_Comb, System.ComponentModel.ISupportInitialize).BeginInit()
            CType(Me.uneNetIncome_ORP, System.ComponentModel.ISupportInitialize).BeginInit()
            CType(Me.uneNetIncome_OP, System.ComponentModel.ISupportInitialize).BeginInit()
            CType(Me.uneNonTaxableIncome_ORP, System.ComponentModel.ISupportInitialize).BeginInit()
            CType(Me.uneNonTaxableIncome_OP, System.ComponentModel.ISupportInitialize).BeginInit()
            CType(Me.uneNetTaxableIncome_ORP, System.ComponentModel.ISupportInitialize).BeginInit()
            CType(Me.uneNetTaxableIncome_OP, System.ComponentModel.ISupportInitialize).BeginInit()
            Me.pnlN2.SuspendLayout()
            CType(Me.uneMandatoryUnionDues_ORP, System.ComponentModel.ISupportInitialize).BeginInit()
            CType(Me.unePriorChildSupportOrders_ORP, System.ComponentModel.ISupportInitialize).BeginInit()
            CType(Me.uneIncometaxWithheld_ORP, System.ComponentModel.ISupportInitialize).BeginInit()
            CType(Me.uneAdjGrossTaxableInc_ORP, System.ComponentModel.ISupportInitialize).BeginInit()
            CType(Me.uneAdjGrossTaxableInc_OP, System.ComponentModel.ISupportInitialize).BeginInit()
            Me.pnlN6_N7.SuspendLayout()
            CType(Me.unePerShareOfIncome_ORP, System.ComponentModel.ISupportInitialize).BeginInit()
            CType(Me.unePerShareOfIncome_OP, System.ComponentModel.ISupportInitialize).BeginInit()
            CType(Me.uneBasicChildSupport_Comb, System.ComponentModel.ISupportInitialize).BeginInit()
            CType(Me.unePerShareOfIncome_Comb, System.ComponentModel.ISupportInitialize).BeginInit()
            Me.pnlN13Notes.SuspendLayout()
            CType(Me.uneParShareOfObligation_ORP, System.ComponentModel.ISupportInitialize).BeginInit()
            CType(Me.uneParShareOfObligation_OP, System.ComponentModel.ISupportInitialize).BeginInit()
            Me.pnlN8_N13.SuspendLayout()
            CType(Me.uneGovnBenefits_Comb, System.ComponentModel.ISupportInitialize).BeginInit()
            CType(Me.uneCourtApprovedExp_Comb, System.ComponentModel.ISupportInitialize).BeginInit()
            CType(Me.uneUnreimbursedHealthExp_Comb, System.ComponentModel.ISupportInitialize).BeginInit()
            CType(Me.uneChildShareInsPremium_Comb, System.ComponentModel.ISupportInitialize).BeginInit()
            CType(Me.uneWorkRelatedChildCare_Comb, System.ComponentModel.ISupportInitialize).BeginInit()
            CType(Me.uneTotalChildSupport_Comb, System.ComponentModel.ISupportInitialize).BeginInit()
            Me.pnlHeading.SuspendLayout()
            Me.pnlN1.SuspendLayout()
            Me.grpTaxMethod.SuspendLayout()
            Me.Panel3.SuspendLayout()
            Me.Panel1.SuspendLayout()
            CType(Me.uneAlimonyRecd_ORP, System.ComponentModel.ISupportInitialize).BeginInit()
            CType(Me.uneAlimonyPaid_ORP, System.ComponentModel.ISupportInitialize).BeginInit()
            CType(Me.uneMandatoryRetContributions_ORP, System.ComponentModel.ISupportInitialize).BeginInit()
            CType(Me.uneGrossTaxableIncome_ORP, System.ComponentModel.ISupportInitialize).BeginInit()
            CType(Me.uneGrossTaxableIncome_OP, System.ComponentModel.ISupportInitialize).BeginInit()
            CType(Me.uneNumWitholdingAllowances_ORP, System.ComponentModel.ISupportInitialize).BeginInit()
            CType(Me.uneNumWitholdingAllowances_OP, System.ComponentModel.ISupportInitialize).BeginInit()
            Me.pnlNames.SuspendLayout()
            Me.SuspendLayout()
            '
            'pnlMain
            '
            Me.pnlMain.Controls.Add(Me.btnClose)
            Me.pnlMain.Controls.Add(Me.pnlN14_N18)
            Me.pnlMain.Controls.Add(Me.pnlN3_N5)
            Me.pnlMain.Controls.Add(Me.pnlN2)
            Me.pnlMain.Controls.Add(Me.pnlN6_N7)
            Me.pnlMain.Controls.Add(Me.pnlN13Notes)
            Me.pnlMain.Controls.Add(Me.pnlN8_N13)
            Me.pnlMain.Controls.Add(Me.pnlHeading)
            Me.pnlMain.Controls.Add(Me.pnlN1)
            Me.pnlMain.Controls.Add(Me.pnlNames)
            Me.pnlMain.Location = New System.Drawing.Point(0, 0)
            Me.pnlMain.Name = "pnlMain"
            Me.pnlMain.Size = New System.Drawing.Size(784, 973)
            Me.pnlMain.TabIndex = 0
            '
            'btnClose
            '
            Me.btnClose.Location = New System.Drawing.Point(695, 947)
            Me.btnClose.Name = "btnClose"
            Me.btnClose.Size = New System.Drawing.Size(75, 23)
            Me.btnClose.TabIndex = 3
            Me.btnClose.Text = "&Close"
            Me.btnClose.UseVisualStyleBackColor = True
            '
            'pnlN14_N18
            '
            Me.pnlN14_N18.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
            Me.pnlN14_N18.Controls.Add(Me.chkOverrideCSAmt)
            Me.pnlN14_N18.Controls.Add(Me.uneManualCSObligations_ORP)
            Me.pnlN14_N18.Controls.Add(Me.uneChildSupportObligations_ORP)
            Me.pnlN14_N18.Controls.Add(Me.lbl20)
            Me.pnlN14_N18.Location = New System.Drawing.Point(3, 881)
            Me.pnlN14_N18.Name = "pnlN14_N18"
            Me.pnlN14_N18.Size = New System.Drawing.Size(777, 64)
            Me.pnlN14_N18.TabIndex = 8
            '
            'chkOverrideCSAmt
            '
            Me.chkOverrideCSAmt.AutoSize = True
            Me.chkOverrideCSAmt.CheckAlign = System.Drawing.ContentAlignment.MiddleRight
            Me.chkOverrideCSAmt.Location = New System.Drawing.Point(7, 38)
            Me.chkOverrideCSAmt.Name = "chkOverrideCSAmt"
            Me.chkOverrideCSAmt.Size = New System.Drawing.Size(362, 19)
            Me.chkOverrideCSAmt.TabIndex = 2
            Me.chkOverrideCSAmt.Text = "Use Manually Entered Other Dependant Child Support Order"
            Me.chkOverrideCSAmt.UseVisualStyleBackColor = True
            '
            'uneManualCSObligations_ORP
            '
            Appearance2.BackColor = System.Drawing.Color.White
            Me.uneManualCSObligations_ORP.Appearance = Appearance2
            Me.uneManualCSObligations_ORP.BackColor = System.Drawing.Color.White
            Me.uneManualCSObligations_ORP.Font = New System.Drawing.Font("Courier New", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
            Me.uneManualCSObligations_ORP.FormatString = "#,##0;-#,##0"
            Me.uneManualCSObligations_ORP.Location = New System.Drawing.Point(538, 34)
            Me.uneManualCSObligations_ORP.MaskInput = "-nnn,nnn,nnn"
            Me.uneManualCSObligations_ORP.Name = "uneManualCSObligations_ORP"
            Me.uneManualCSObligations_ORP.Nullable = True
            Me.uneManualCSObligations_ORP.PromptChar = Global.Microsoft.VisualBasic.ChrW(32)
            Me.uneManualCSObligations_ORP.Size = New System.Drawing.Size(80, 23)
            Me.uneManualCSObligations_ORP.SpinButtonAlignment = Infragistics.Win.ButtonAlignment.Left
            Me.uneManualCSObligations_ORP.TabIndex = 3
            Me.uneManualCSObligations_ORP.TabNavigation = Infragistics.Win.UltraWinMaskedEdit.MaskedEditTabNavigation.NextControl
            Me.uneManualCSObligations_ORP.Value = Nothing
            '
            'uneChildSupportObligations_ORP
            '
            Appearance37.BackColor = System.Drawing.Color.Red
            Appearance37.BackColorDisabled = System.Drawing.Color.Red
            Appearance37.FontData.BoldAsString = "False"
            Appearance37.FontData.Name = "Courier New"
            Appearance37.ForeColorDisabled = System.Drawing.Color.White
            Me.uneChildSupportObligations_ORP.Appearance = Appearance37
            Me.uneChildSupportObligations_ORP.BackColor = System.Drawing.Color.Red
            Me.uneChildSupportObligations_ORP.Enabled = False
            Me.uneChildSupportObligations_ORP.Font = New System.Drawing.Font("Courier New", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
            Me.uneChildSupportObligations_ORP.FormatString = "#,##0;-#,##0"
            Me.uneChildSupportObligations_ORP.Location = New System.Drawing.Point(538, 5)
            Me.uneChildSupportObligations_ORP.MaskInput = "-nnn,nnn,nnn"
            Me.uneChildSupportObligations_ORP.Name = "uneChildSupportObligations_ORP"
            Me.uneChildSupportObligations_ORP.Nullable = True
            Me.uneChildSupportObligations_ORP.PromptChar = Global.Microsoft.VisualBasic.ChrW(32)
            Me.uneChildSupportObligations_ORP.Size = New System.Drawing.Size(80, 23)
            Me.uneChildSupportObligations_ORP.SpinButtonAlignment = Infragistics.Win.ButtonAlignment.Left
            Me.uneChildSupportObligations_ORP.TabIndex = 1
            Me.uneChildSupportObligations_ORP.TabNavigation = Infragistics.Win.UltraWinMaskedEdit.MaskedEditTabNavigation.NextControl
            Me.uneChildSupportObligations_ORP.Value = Nothing
            '
            'lbl20
            '
            Me.lbl20.AutoSize = True
            Me.lbl20.Location = New System.Drawing.Point(4, 7)
            Me.lbl20.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
            Me.lbl20.Name = "lbl20"
            Me.lbl20.Size = New System.Drawing.Size(170, 15)
            Me.lbl20.TabIndex = 0
            Me.lbl20.Text = "15. Child Support Obligations"
            '
            'pnlN3_N5
            '
            Me.pnlN3_N5.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
            Me.pnlN3_N5.Controls.Add(Me.Label12)
            Me.pnlN3_N5.Controls.Add(Me.uneNetIncome_Comb)
            Me.pnlN3_N5.Controls.Add(Me.uneNetIncome_ORP)
            Me.pnlN3_N5.Controls.Add(Me.uneNetIncome_OP)
            Me.pnlN3_N5.Controls.Add(Me.uneNonTaxableIncome_ORP)
            Me.pnlN3_N5.Controls.Add(Me.uneNonTaxableIncome_OP)
            Me.pnlN3_N5.Controls.Add(Me.uneNetTaxableIncome_ORP)
            Me.pnlN3_N5.Controls.Add(Me.uneNetTaxableIncome_OP)
            Me.pnlN3_N5.Controls.Add(Me.txtNonTaxableIncome_Desc)
            Me.pnlN3_N5.Controls.Add(Me.btnN4)
            Me.pnlN3_N5.Controls.Add(Me.lbl5)
            Me.pnlN3_N5.Controls.Add(Me.lbl3)
            Me.pnlN3_N5.Controls.Add(Me.lbl4)
            Me.pnlN3_N5.Location = New System.Drawing.Point(3, 519)
            Me.pnlN3_N5.Name = "pnlN3_N5"
            Me.pnlN3_N5.Size = New System.Drawing.Size(777, 92)
            Me.pnlN3_N5.TabIndex = 5
            '
            'Label12
            '
            Me.Label12.AutoSize = True
            Me.Label12.Location = New System.Drawing.Point(343, 35)
            Me.Label12.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
            Me.Label12.Name = "Label12"
            Me.Label12.Size = New System.Drawing.Size(22, 15)
            Me.Label12.TabIndex = 6
            Me.Label12.Text = "(+)"
            '
            'uneNetIncome_Comb
            '
            Appearance38.BackColor = System.Drawing.Color.Red
            Appearance38.BackColorDisabled = System.Drawing.Color.Red
            Appearance38.FontData.BoldAsString = "False"
            Appearance38.FontData.Name = "Courier New"
            Appearance38.ForeColorDisabled = System.Drawing.Color.White
            Me.uneNetIncome_Comb.Appearance = Appearance38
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
            '
            'uneNetIncome_ORP
            '
            Appearance39.BackColor = System.Drawing.Color.Red
            Appearance39.BackColorDisabled = System.Drawing.Color.Red
            Appearance39.FontData.BoldAsString = "False"
            Appearance39.FontData.Name = "Courier New"
            Appearance39.ForeColorDisabled = System.Drawing.Color.White
            Me.uneNetIncome_ORP.Appearance = Appearance39
            Me.uneNetIncome_ORP.BackColor = System.Drawing.Color.Red
            Me.uneNetIncome_ORP.Enabled = False
            Me.uneNetIncome_ORP.Font = New System.Drawing.Font("Courier New", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
            Me.uneNetIncome_ORP.FormatString = "#,##0;-#,##0"
            Me.uneNetIncome_ORP.Location = New System.Drawing.Point(538, 61)
            Me.uneNetIncome_ORP.MaskInput = "-nnn,nnn,nnn"
            Me.uneNetIncome_ORP.Name = "uneNetIncome_ORP"
            Me.uneNetIncome_ORP.Nullable = True
            Me.uneNetIncome_ORP.PromptChar = Global.Microsoft.VisualBasic.ChrW(32)
            Me.uneNetIncome_ORP.Size = New System.Drawing.Size(80, 23)
            Me.uneNetIncome_ORP.SpinButtonAlignment = Infragistics.Win.ButtonAlignment.Left
            Me.uneNetIncome_ORP.TabIndex = 11
            Me.uneNetIncome_ORP.TabNavigation = Infragistics.Win.UltraWinMaskedEdit.MaskedEditTabNavigation.NextControl
            Me.uneNetIncome_ORP.Value = Nothing
            '
            'uneNetIncome_OP
            '
            Appearance15.BackColor = System.Drawing.Color.Red
            Appearance15.BackColorDisabled = System.Drawing.Color.Red
            Appearance15.FontData.BoldAsString = "False"
            Appearance15.FontData.Name = "Courier New"
            Appearance15.ForeColorDisabled = System.Drawing.Color.White
            Me.uneNetIncome_OP.Appearance = Appearance15
            Me.uneNetIncome_OP.BackColor = System.Drawing.Color.Red
            Me.uneNetIncome_OP.Enabled = False
            Me.uneNetIncome_OP.Font = New System.Drawing.Font("Courier New", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
            Me.uneNetIncome_OP.FormatString = "#,##0;-#,##0"
            Me.uneNetIncome_OP.Location = New System.Drawing.Point(389, 61)
            Me.uneNetIncome_OP.MaskInput = "-nnn,nnn,nnn"
            Me.uneNetIncome_OP.Name = "uneNetIncome_OP"
            Me.uneNetIncome_OP.Nullable = True
            Me.uneNetIncome_OP.PromptChar = Global.Microsoft.VisualBasic.ChrW(32)
            Me.uneNetIncome_OP.Size = New System.Drawing.Size(80, 23)
            Me.uneNetIncome_OP.SpinButtonAlignment = Infragistics.Win.ButtonAlignment.Left
            Me.uneNetIncome_OP.TabIndex = 10
            Me.uneNetIncome_OP.TabNavigation = Infragistics.Win.UltraWinMaskedEdit.MaskedEditTabNavigation.NextControl
            Me.uneNetIncome_OP.Value = Nothing
            '
            'uneNonTaxableIncome_ORP
            '
            Appearance16.BackColor = System.Drawing.Color.Red
            Appearance16.BackColorDisabled = System.Drawing.Color.Red
            Appearance16.FontData.BoldAsString = "False"
            Appearance16.FontData.Name = "Courier New"
            Appearance16.ForeColorDisabled = System.Drawing.Color.White
            Me.uneNonTaxableIncome_ORP.Appearance = Appearance16
            Me.uneNonTaxableIncome_ORP.BackColor = System.Drawing.Color.Red
            Me.uneNonTaxableIncome_ORP.Enabled = False
            Me.uneNonTaxableIncome_ORP.Font = New System.Drawing.Font("Courier New", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
            Me.uneNonTaxableIncome_ORP.FormatString = "#,##0;-#,##0"
            Me.uneNonTaxableIncome_ORP.Location = New System.Drawing.Point(538, 33)
            Me.uneNonTaxableIncome_ORP.MaskInput = "-nnn,nnn,nnn"
            Me.uneNonTaxableIncome_ORP.Name = "uneNonTaxableIncome_ORP"
            Me.uneNonTaxableIncome_ORP.Nullable = True
            Me.uneNonTaxableIncome_ORP.PromptChar = Global.Microsoft.VisualBasic.ChrW(32)
            Me.uneNonTaxableIncome_ORP.Size = New System.Drawing.Size(80, 23)
            Me.uneNonTaxableIncome_ORP.SpinButtonAlignment = Infragistics.Win.ButtonAlignment.Left
            Me.uneNonTaxableIncome_ORP.TabIndex = 8
            Me.uneNonTaxableIncome_ORP.TabNavigation = Infragistics.Win.UltraWinMaskedEdit.MaskedEditTabNavigation.NextControl
            Me.uneNonTaxableIncome_ORP.Value = Nothing
            '
            'uneNonTaxableIncome_OP
            '
            Appearance3.BackColor = System.Drawing.Color.Red
            Appearance3.BackColorDisabled = System.Drawing.Color.Red
            Appearance3.FontData.BoldAsString = "False"
            Appearance3.FontData.Name = "Courier New"
            Appearance3.ForeColorDisabled = System.Drawing.Color.White
            Me.uneNonTaxableIncome_OP.Appearance = Appearance3
            Me.uneNonTaxableIncome_OP.BackColor = System.Drawing.Color.Red
            Me.uneNonTaxableIncome_OP.Enabled = False
            Me.uneNonTaxableIncome_OP.Font = New System.Drawing.Font("Courier New", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
            Me.uneNonTaxableIncome_OP.FormatString = "#,##0;-#,##0"
            Me.uneNonTaxableIncome_OP.Location = New System.Drawing.Point(389, 33)
            Me.uneNonTaxableIncome_OP.MaskInput = "-nnn,nnn,nnn"
            Me.uneNonTaxableIncome_OP.Name = "uneNonTaxableIncome_OP"
            Me.uneNonTaxableIncome_OP.Nullable = True
            Me.uneNonTaxableIncome_OP.PromptChar = Global.Microsoft.VisualBasic.ChrW(32)
            Me.uneNonTaxableIncome_OP.Size = New System.Drawing.Size(80, 23)
            Me.uneNonTaxableIncome_OP.SpinButtonAlignment = Infragistics.Win.ButtonAlignment.Left
            Me.uneNonTaxableIncome_OP.TabIndex = 7
            Me.uneNonTaxableIncome_OP.TabNavigation = Infragistics.Win.UltraWinMaskedEdit.MaskedEditTabNavigation.NextControl
            Me.uneNonTaxableIncome_OP.Value = Nothing
            '
            'uneNetTaxableIncome_ORP
            '
            Appearance18.BackColor = System.Drawing.Color.Red
            Appearance18.BackColorDisabled = System.Drawing.Color.Red
            Appearance18.FontData.BoldAsString = "False"
            Appearance18.FontData.Name = "Courier New"
            Appearance18.ForeColorDisabled = System.Drawing.Color.White
            Me.uneNetTaxableIncome_ORP.Appearance = Appearance18
            Me.uneNetTaxableIncome_ORP.BackColor = System.Drawing.Color.Red
            Me.uneNetTaxableIncome_ORP.Enabled = False
            Me.uneNetTaxableIncome_ORP.Font = New System.Drawing.Font("Courier New", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
            Me.uneNetTaxableIncome_ORP.FormatString = "#,##0;-#,##0"
            Me.uneNetTaxableIncome_ORP.Location = New System.Drawing.Point(538, 6)
            Me.uneNetTaxableIncome_ORP.MaskInput = "-nnn,nnn,nnn"
            Me.uneNetTaxableIncome_ORP.Name = "uneNetTaxableIncome_ORP"
            Me.uneNetTaxableIncome_ORP.Nullable = True
            Me.uneNetTaxableIncome_ORP.PromptChar = Global.Microsoft.VisualBasic.ChrW(32)
            Me.uneNetTaxableIncome_ORP.Size = New System.Drawing.Size(80, 23)
            Me.uneNetTaxableIncome_ORP.SpinButtonAlignment = Infragistics.Win.ButtonAlignment.Left
            Me.uneNetTaxableIncome_ORP.TabIndex = 2
            Me.uneNetTaxableIncome_ORP.TabNavigation = Infragistics.Win.UltraWinMaskedEdit.MaskedEditTabNavigation.NextControl
            Me.uneNetTaxableIncome_ORP.Value = Nothing
            '
            'uneNetTaxableIncome_OP
            '
            Appearance17.BackColor = System.Drawing.Color.Red
            Appearance17.BackColorDisabled = System.Drawing.Color.Red
            Appearance17.FontData.BoldAsString = "False"
            Appearance17.FontData.Name = "Courier New"
            Appearance17.ForeColorDisabled = System.Drawing.Color.White
            Me.uneNetTaxableIncome_OP.Appearance = Appearance17
            Me.uneNetTaxableIncome_OP.BackColor = System.Drawing.Color.Red
            Me.uneNetTaxableIncome_OP.Enabled = False
            Me.uneNetTaxableIncome_OP.Font = New System.Drawing.Font("Courier New", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
            Me.uneNetTaxableIncome_OP.FormatString = "#,##0;-#,##0"
            Me.uneNetTaxableIncome_OP.Location = New System.Drawing.Point(389, 6)
            Me.uneNetTaxableIncome_OP.MaskInput = "-nnn,nnn,nnn"
            Me.uneNetTaxableIncome_OP.Name = "uneNetTaxableIncome_OP"
            Me.uneNetTaxableIncome_OP.Nullable = True
            Me.uneNetTaxableIncome_OP.PromptChar = Global.Microsoft.VisualBasic.ChrW(32)
            Me.uneNetTaxableIncome_OP.Size = New System.Drawing.Size(80, 23)
            Me.uneNetTaxableIncome_OP.SpinButtonAlignment = Infragistics.Win.ButtonAlignment.Left
            Me.uneNetTaxableIncome_OP.TabIndex = 1
            Me.uneNetTaxableIncome_OP.TabNavigation = Infragistics.Win.UltraWinMaskedEdit.MaskedEditTabNavigation.NextControl
            Me.uneNetTaxableIncome_OP.Value = Nothing
            '
            'txtNonTaxableIncome_Desc
            '
            Me.txtNonTaxableIncome_Desc.Font = New System.Drawing.Font("Courier New", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
            Me.txtNonTaxableIncome_Desc.Location = New System.Drawing.Point(153, 35)
            Me.txtNonTaxableIncome_Desc.Margin = New System.Windows.Forms.Padding(4)
            Me.txtNonTaxableIncome_Desc.Name = "txtNonTaxableIncome_Desc"
            Me.txtNonTaxableIncome_Desc.Size = New System.Drawing.Size(189, 21)
            Me.txtNonTaxableIncome_Desc.TabIndex = 5
            '
            'btnN4
            '
            Me.btnN4.BackColor = System.Drawing.Color.LightSkyBlue
            Me.btnN4.Location = New System.Drawing.Point(3, 35)
            Me.btnN4.Name = "btnN4"
            Me.btnN4.Size = New System.Drawing.Size(25, 23)
            Me.btnN4.TabIndex = 3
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
            Me.lbl5.TabIndex = 9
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
            Me.lbl4.TabIndex = 4
            Me.lbl4.Text = "Non-Taxable Income"
            '
            'pnlN2
            '
            Me.pnlN2.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
            Me.pnlN2.Controls.Add(Me.Label10)
            Me.pnlN2.Controls.Add(Me.Label9)
            Me.pnlN2.Controls.Add(Me.Label8)
            Me.pnlN2.Controls.Add(Me.uneMandatoryUnionDues_ORP)
            Me.pnlN2.Controls.Add(Me.unePriorChildSupportOrders_ORP)
            Me.pnlN2.Controls.Add(Me.uneIncometaxWithheld_ORP)
            Me.pnlN2.Controls.Add(Me.uneAdjGrossTaxableInc_ORP)
            Me.pnlN2.Controls.Add(Me.uneAdjGrossTaxableInc_OP)
            Me.pnlN2.Controls.Add(Me.uccMandatoryUnionDues_OP)
            Me.pnlN2.Controls.Add(Me.uccPriorChildSupportOrders_OP)
            Me.pnlN2.Controls.Add(Me.uccIncometaxWithheld_OP)
            Me.pnlN2.Controls.Add(Me.lbl2)
            Me.pnlN2.Controls.Add(Me.lbl2c)
            Me.pnlN2.Controls.Add(Me.lbl2b)
            Me.pnlN2.Controls.Add(Me.lbl2a)
            Me.pnlN2.Location = New System.Drawing.Point(3, 393)
            Me.pnlN2.Name = "pnlN2"
            Me.pnlN2.Size = New System.Drawing.Size(777, 127)
            Me.pnlN2.TabIndex = 4
            '
            'Label10
            '
            Me.Label10.AutoSize = True
            Me.Label10.Location = New System.Drawing.Point(346, 95)
            Me.Label10.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
            Me.Label10.Name = "Label10"
            Me.Label10.Size = New System.Drawing.Size(19, 15)
            Me.Label10.TabIndex = 12
            Me.Label10.Text = "(-)"
            '
            'Label9
            '
            Me.Label9.AutoSize = True
            Me.Label9.Location = New System.Drawing.Point(345, 64)
            Me.Label9.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
            Me.Label9.Name = "Label9"
            Me.Label9.Size = New System.Drawing.Size(19, 15)
            Me.Label9.TabIndex = 8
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
            'uneMandatoryUnionDues_ORP
            '
            Appearance1.BackColor = System.Drawing.Color.Red
            Appearance1.BackColorDisabled = System.Drawing.Color.Red
            Appearance1.FontData.BoldAsString = "False"
            Appearance1.FontData.Name = "Courier New"
            Appearance1.ForeColorDisabled = System.Drawing.Color.White
            Me.uneMandatoryUnionDues_ORP.Appearance = Appearance1
            Me.uneMandatoryUnionDues_ORP.BackColor = System.Drawing.Color.Red
            Me.uneMandatoryUnionDues_ORP.Enabled = False
            Me.uneMandatoryUnionDues_ORP.Font = New System.Drawing.Font("Courier New", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
            Me.uneMandatoryUnionDues_ORP.FormatString = "#,##0;-#,##0"
            Me.uneMandatoryUnionDues_ORP.Location = New System.Drawing.Point(538, 92)
            Me.uneMandatoryUnionDues_ORP.MaskInput = "-nnn,nnn,nnn"
            Me.uneMandatoryUnionDues_ORP.Name = "uneMandatoryUnionDues_ORP"
            Me.uneMandatoryUnionDues_ORP.Nullable = True
            Me.uneMandatoryUnionDues_ORP.PromptChar = Global.Microsoft.VisualBasic.ChrW(32)
            Me.uneMandatoryUnionDues_ORP.Size = New System.Drawing.Size(80, 23)
            Me.uneMandatoryUnionDues_ORP.SpinButtonAlignment = Infragistics.Win.ButtonAlignment.Left
            Me.uneMandatoryUnionDues_ORP.TabIndex = 14
            Me.uneMandatoryUnionDues_ORP.TabNavigation = Infragistics.Win.UltraWinMaskedEdit.MaskedEditTabNavigation.NextControl
            Me.uneMandatoryUnionDues_ORP.Value = Nothing
            '
            'unePriorChildSupportOrders_ORP
            '
            Appearance24.BackColor = System.Drawing.Color.Red
            Appearance24.BackColorDisabled = System.Drawing.Color.Red
            Appearance24.FontData.BoldAsString = "False"
            Appearance24.FontData.Name = "Courier New"
            Appearance24.ForeColorDisabled = System.Drawing.Color.White
            Me.unePriorChildSupportOrders_ORP.Appearance = Appearance24
            Me.unePriorChildSupportOrders_ORP.BackColor = System.Drawing.Color.Red
            Me.unePriorChildSupportOrders_ORP.Enabled = False
            Me.unePriorChildSupportOrders_ORP.Font = New System.Drawing.Font("Courier New", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
            Me.unePriorChildSupportOrders_ORP.FormatString = "#,##0;-#,##0"
            Me.unePriorChildSupportOrders_ORP.Location = New System.Drawing.Point(538, 63)
            Me.unePriorChildSupportOrders_ORP.MaskInput = "-nnn,nnn,nnn"
            Me.unePriorChildSupportOrders_ORP.Name = "unePriorChildSupportOrders_ORP"
            Me.unePriorChildSupportOrders_ORP.Nullable = True
            Me.unePriorChildSupportOrders_ORP.PromptChar = Global.Microsoft.VisualBasic.ChrW(32)
            Me.unePriorChildSupportOrders_ORP.Size = New System.Drawing.Size(80, 23)
            Me.unePriorChildSupportOrders_ORP.SpinButtonAlignment = Infragistics.Win.ButtonAlignment.Left
            Me.unePriorChildSupportOrders_ORP.TabIndex = 10
            Me.unePriorChildSupportOrders_ORP.TabNavigation = Infragistics.Win.UltraWinMaskedEdit.MaskedEditTabNavigation.NextControl
            Me.unePriorChildSupportOrders_ORP.Value = Nothing
            '
            'uneIncometaxWithheld_ORP
            '
            Appearance25.BackColor = System.Drawing.Color.Red
            Appearance25.BackColorDisabled = System.Drawing.Color.Red
            Appearance25.FontData.BoldAsString = "False"
            Appearance25.FontData.Name = "Courier New"
            Appearance25.ForeColorDisabled = System.Drawing.Color.White
            Me.uneIncometaxWithheld_ORP.Appearance = Appearance25
            Me.uneIncometaxWithheld_ORP.BackColor = System.Drawing.Color.Red
            Me.uneIncometaxWithheld_ORP.Enabled = False
            Me.uneIncometaxWithheld_ORP.Font = New System.Drawing.Font("Courier New", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
            Me.uneIncometaxWithheld_ORP.FormatString = "#,##0;-#,##0"
            Me.uneIncometaxWithheld_ORP.Location = New System.Drawing.Point(538, 34)
            Me.uneIncometaxWithheld_ORP.MaskInput = "-nnn,nnn,nnn"
            Me.uneIncometaxWithheld_ORP.Name = "uneIncometaxWithheld_ORP"
            Me.uneIncometaxWithheld_ORP.Nullable = True
            Me.uneIncometaxWithheld_ORP.PromptChar = Global.Microsoft.VisualBasic.ChrW(32)
            Me.uneIncometaxWithheld_ORP.Size = New System.Drawing.Size(80, 23)
            Me.uneIncometaxWithheld_ORP.SpinButtonAlignment = Infragistics.Win.ButtonAlignment.Left
            Me.uneIncometaxWithheld_ORP.TabIndex = 6
            Me.uneIncometaxWithheld_ORP.TabNavigation = Infragistics.Win.UltraWinMaskedEdit.MaskedEditTabNavigation.NextControl
            Me.uneIncometaxWithheld_ORP.Value = Nothing
            '
            'uneAdjGrossTaxableInc_ORP
            '
            Appearance28.BackColor = System.Drawing.Color.Red
            Appearance28.BackColorDisabled = System.Drawing.Color.Red
            Appearance28.FontData.BoldAsString = "False"
            Appearance28.FontData.Name = "Courier New"
            Appearance28.ForeColorDisabled = System.Drawing.Color.White
            Me.uneAdjGrossTaxableInc_ORP.Appearance = Appearance28
            Me.uneAdjGrossTaxableInc_ORP.BackColor = System.Drawing.Color.Red
            Me.uneAdjGrossTaxableInc_ORP.Enabled = False
            Me.uneAdjGrossTaxableInc_ORP.Font = New System.Drawing.Font("Courier New", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
            Me.uneAdjGrossTaxableInc_ORP.FormatString = "#,##0;-#,##0"
            Me.uneAdjGrossTaxableInc_ORP.Location = New System.Drawing.Point(538, 5)
            Me.uneAdjGrossTaxableInc_ORP.MaskInput = "-nnn,nnn,nnn"
            Me.uneAdjGrossTaxableInc_ORP.Name = "uneAdjGrossTaxableInc_ORP"
            Me.uneAdjGrossTaxableInc_ORP.Nullable = True
            Me.uneAdjGrossTaxableInc_ORP.PromptChar = Global.Microsoft.VisualBasic.ChrW(32)
            Me.uneAdjGrossTaxableInc_ORP.Size = New System.Drawing.Size(80, 23)
            Me.uneAdjGrossTaxableInc_ORP.SpinButtonAlignment = Infragistics.Win.ButtonAlignment.Left
            Me.uneAdjGrossTaxableInc_ORP.TabIndex = 2
            Me.uneAdjGrossTaxableInc_ORP.TabNavigation = Infragistics.Win.UltraWinMaskedEdit.MaskedEditTabNavigation.NextControl
            Me.uneAdjGrossTaxableInc_ORP.Value = Nothing
            '
            'uneAdjGrossTaxableInc_OP
            '
            Appearance27.BackColor = System.Drawing.Color.Red
            Appearance27.BackColorDisabled = System.Drawing.Color.Red
            Appearance27.FontData.BoldAsString = "False"
            Appearance27.FontData.Name = "Courier New"
            Appearance27.ForeColorDisabled = System.Drawing.Color.White
            Me.uneAdjGrossTaxableInc_OP.Appearance = Appearance27
            Me.uneAdjGrossTaxableInc_OP.BackColor = System.Drawing.Color.Red
            Me.uneAdjGrossTaxableInc_OP.Enabled = False
            Me.uneAdjGrossTaxableInc_OP.Font = New System.Drawing.Font("Courier New", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
            Me.uneAdjGrossTaxableInc_OP.FormatString = "#,##0;-#,##0"
            Me.uneAdjGrossTaxableInc_OP.Location = New System.Drawing.Point(389, 5)
            Me.uneAdjGrossTaxableInc_OP.MaskInput = "-nnn,nnn,nnn"
            Me.uneAdjGrossTaxableInc_OP.Name = "uneAdjGrossTaxableInc_OP"
            Me.uneAdjGrossTaxableInc_OP.Nullable = True
            Me.uneAdjGrossTaxableInc_OP.PromptChar = Global.Microsoft.VisualBasic.ChrW(32)
            Me.uneAdjGrossTaxableInc_OP.Size = New System.Drawing.Size(80, 23)
            Me.uneAdjGrossTaxableInc_OP.SpinButtonAlignment = Infragistics.Win.ButtonAlignment.Left
            Me.uneAdjGrossTaxableInc_OP.TabIndex = 1
            Me.uneAdjGrossTaxableInc_OP.TabNavigation = Infragistics.Win.UltraWinMaskedEdit.MaskedEditTabNavigation.NextControl
            Me.uneAdjGrossTaxableInc_OP.Value = Nothing
            '
            'uccMandatoryUnionDues_OP
            '
            Me.uccMandatoryUnionDues_OP.BackColor = System.Drawing.Color.Transparent
            Me.uccMandatoryUnionDues_OP.Location = New System.Drawing.Point(364, 88)
            Me.uccMandatoryUnionDues_OP.Name = "uccMandatoryUnionDues_OP"
            Me.uccMandatoryUnionDues_OP.ShowCalc = True
            Me.uccMandatoryUnionDues_OP.ShowHelp = True
            Me.uccMandatoryUnionDues_OP.Size = New System.Drawing.Size(128, 32)
            Me.uccMandatoryUnionDues_OP.TabIndex = 13
            '
            'uccPriorChildSupportOrders_OP
            '
            Me.uccPriorChildSupportOrders_OP.BackColor = System.Drawing.Color.Transparent
            Me.uccPriorChildSupportOrders_OP.Location = New System.Drawing.Point(364, 60)
            Me.uccPriorChildSupportOrders_OP.Name = "uccPriorChildSupportOrders_OP"
            Me.uccPriorChildSupportOrders_OP.ShowCalc = True
            Me.uccPriorChildSupportOrders_OP.ShowHelp = True
            Me.uccPriorChildSupportOrders_OP.Size = New System.Drawing.Size(128, 32)
            Me.uccPriorChildSupportOrders_OP.TabIndex = 9
            '
            'uccIncometaxWithheld_OP
            '
            Me.uccIncometaxWithheld_OP.BackColor = System.Drawing.Color.Transparent
            Me.uccIncometaxWithheld_OP.Location = New System.Drawing.Point(364, 30)
            Me.uccIncometaxWithheld_OP.Name = "uccIncometaxWithheld_OP"
            Me.uccIncometaxWithheld_OP.ShowCalc = True
            Me.uccIncometaxWithheld_OP.ShowHelp = True
            Me.uccIncometaxWithheld_OP.Size = New System.Drawing.Size(128, 32)
            Me.uccIncometaxWithheld_OP.TabIndex = 5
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
            'lbl2c
            '
            Me.lbl2c.AutoSize = True
            Me.lbl2c.Location = New System.Drawing.Point(18, 92)
            Me.lbl2c.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
            Me.lbl2c.Name = "lbl2c"
            Me.lbl2c.Size = New System.Drawing.Size(154, 15)
            Me.lbl2c.TabIndex = 11
            Me.lbl2c.Text = "2c. Mandatory Union Dues"
            '
            'lbl2b
            '
            Me.lbl2b.AutoSize = True
            Me.lbl2b.Location = New System.Drawing.Point(17, 64)
            Me.lbl2b.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
            Me.lbl2b.Name = "lbl2b"
            Me.lbl2b.Size = New System.Drawing.Size(294, 15)
            Me.lbl2b.TabIndex = 7
            Me.lbl2b.Text = "2b. Prior Child Support Orders (Past Relationships)"
            '
            'lbl2a
            '
            Me.lbl2a.AutoSize = True
            Me.lbl2a.Location = New System.Drawing.Point(18, 37)
            Me.lbl2a.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
            Me.lbl2a.Name = "lbl2a"
            Me.lbl2a.Size = New System.Drawing.Size(273, 15)
            Me.lbl2a.TabIndex = 3
            Me.lbl2a.Text = "2a. Federal, State && Local Income Tax Withheld"
            '
            'pnlN6_N7
            '
            Me.pnlN6_N7.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
            Me.pnlN6_N7.Controls.Add(Me.unePerShareOfIncome_ORP)
            Me.pnlN6_N7.Controls.Add(Me.unePerShareOfIncome_OP)
            Me.pnlN6_N7.Controls.Add(Me.Label18)
            Me.pnlN6_N7.Controls.Add(Me.Label11)
            Me.pnlN6_N7.Controls.Add(Me.Label4)
            Me.pnlN6_N7.Controls.Add(Me.uneBasicChildSupport_Comb)
            Me.pnlN6_N7.Controls.Add(Me.unePerShareOfIncome_Comb)
            Me.pnlN6_N7.Controls.Add(Me.lbl6)
            Me.pnlN6_N7.Controls.Add(Me.lbl7)
            Me.pnlN6_N7.Location = New System.Drawing.Point(3, 610)
            Me.pnlN6_N7.Name = "pnlN6_N7"
            Me.pnlN6_N7.Size = New System.Drawing.Size(777, 64)
            Me.pnlN6_N7.TabIndex = 6
            '
            'unePerShareOfIncome_ORP
            '
            Appearance26.BackColor = System.Drawing.Color.Red
            Appearance26.BackColorDisabled = System.Drawing.Color.Red
            Appearance26.FontData.BoldAsString = "False"
            Appearance26.FontData.Name = "Courier New"
            Appearance26.ForeColorDisabled = System.Drawing.Color.White
            Me.unePerShareOfIncome_ORP.Appearance = Appearance26
            Me.unePerShareOfIncome_ORP.BackColor = System.Drawing.Color.Red
            Me.unePerShareOfIncome_ORP.Enabled = False
            Me.unePerShareOfIncome_ORP.Font = New System.Drawing.Font("Courier New", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
            Me.unePerShareOfIncome_ORP.FormatString = "#,##0.00;-#,##0.00"
            Me.unePerShareOfIncome_ORP.Location = New System.Drawing.Point(538, 3)
            Me.unePerShareOfIncome_ORP.MaskInput = "-nnn,nnn,nnn.nn"
            Me.unePerShareOfIncome_ORP.Name = "unePerShareOfIncome_ORP"
            Me.unePerShareOfIncome_ORP.PromptChar = Global.Microsoft.VisualBasic.ChrW(32)
            Me.unePerShareOfIncome_ORP.Size = New System.Drawing.Size(80, 23)
            Me.unePerShareOfIncome_ORP.TabIndex = 3
            Me.unePerShareOfIncome_ORP.TabNavigation = Infragistics.Win.UltraWinMaskedEdit.MaskedEditTabNavigation.NextControl
            Me.unePerShareOfIncome_ORP.TabStop = False
            '
            'unePerShareOfIncome_OP
            '
            Appearance22.BackColor = System.Drawing.Color.Red
            Appearance22.BackColorDisabled = System.Drawing.Color.Red
            Appearance22.FontData.BoldAsString = "False"
            Appearance22.FontData.Name = "Courier New"
            Appearance22.ForeColorDisabled = System.Drawing.Color.White
            Me.unePerShareOfIncome_OP.Appearance = Appearance22
            Me.unePerShareOfIncome_OP.BackColor = System.Drawing.Color.Red
            Me.unePerShareOfIncome_OP.Enabled = False
            Me.unePerShareOfIncome_OP.Font = New System.Drawing.Font("Courier New", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
            Me.unePerShareOfIncome_OP.FormatString = "#,##0.00;-#,##0.00"
            Me.unePerShareOfIncome_OP.Location = New System.Drawing.Point(389, 3)
            Me.unePerShareOfIncome_OP.MaskInput = "-nnn,nnn,nnn.nn"
            Me.unePerShareOfIncome_OP.Name = "unePerShareOfIncome_OP"
            Me.unePerShareOfIncome_OP.PromptChar = Global.Microsoft.VisualBasic.ChrW(32)
            Me.unePerShareOfIncome_OP.Size = New System.Drawing.Size(80, 23)
            Me.unePerShareOfIncome_OP.TabIndex = 1
            Me.unePerShareOfIncome_OP.TabNavigation = Infragistics.Win.UltraWinMaskedEdit.MaskedEditTabNavigation.NextControl
            Me.unePerShareOfIncome_OP.TabStop = False
            '
            'Label18
            '
            Me.Label18.AutoSize = True
            Me.Label18.Location = New System.Drawing.Point(755, 9)
            Me.Label18.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
            Me.Label18.Name = "Label18"
            Me.Label18.Size = New System.Drawing.Size(16, 15)
            Me.Label18.TabIndex = 6
            Me.Label18.Text = "%"
            '
            'Label11
            '
            Me.Label11.AutoSize = True
            Me.Label11.Location = New System.Drawing.Point(625, 9)
            Me.Label11.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
            Me.Label11.Name = "Label11"
            Me.Label11.Size = New System.Drawing.Size(16, 15)
            Me.Label11.TabIndex = 4
            Me.Label11.Text = "%"
            '
            'Label4
            '
            Me.Label4.AutoSize = True
            Me.Label4.Location = New System.Drawing.Point(476, 9)
            Me.Label4.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
            Me.Label4.Name = "Label4"
            Me.Label4.Size = New System.Drawing.Size(16, 15)
            Me.Label4.TabIndex = 2
            Me.Label4.Text = "%"
            '
            'uneBasicChildSupport_Comb
            '
            Appearance23.BackColor = System.Drawing.Color.Red
            Appearance23.BackColorDisabled = System.Drawing.Color.Red
            Appearance23.FontData.BoldAsString = "False"
            Appearance23.FontData.Name = "Courier New"
            Appearance23.ForeColorDisabled = System.Drawing.Color.White
            Me.uneBasicChildSupport_Comb.Appearance = Appearance23
            Me.uneBasicChildSupport_Comb.BackColor = System.Drawing.Color.Red
            Me.uneBasicChildSupport_Comb.Enabled = False
            Me.uneBasicChildSupport_Comb.Font = New System.Drawing.Font("Courier New", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
            Me.uneBasicChildSupport_Comb.FormatString = "#,##0;-#,##0"
            Me.uneBasicChildSupport_Comb.Location = New System.Drawing.Point(670, 34)
            Me.uneBasicChildSupport_Comb.MaskInput = "-nnn,nnn,nnn"
            Me.uneBasicChildSupport_Comb.Name = "uneBasicChildSupport_Comb"
            Me.uneBasicChildSupport_Comb.Nullable = True
            Me.uneBasicChildSupport_Comb.PromptChar = Global.Microsoft.VisualBasic.ChrW(32)
            Me.uneBasicChildSupport_Comb.Size = New System.Drawing.Size(80, 23)
            Me.uneBasicChildSupport_Comb.SpinButtonAlignment = Infragistics.Win.ButtonAlignment.Left
            Me.uneBasicChildSupport_Comb.TabIndex = 8
            Me.uneBasicChildSupport_Comb.TabNavigation = Infragistics.Win.UltraWinMaskedEdit.MaskedEditTabNavigation.NextControl
            Me.uneBasicChildSupport_Comb.Value = Nothing
            '
            'unePerShareOfIncome_Comb
            '
            Appearance4.BackColor = System.Drawing.Color.Red
            Appearance4.BackColorDisabled = System.Drawing.Color.Red
            Appearance4.FontData.BoldAsString = "False"
            Appearance4.FontData.Name = "Courier New"
            Appearance4.ForeColorDisabled = System.Drawing.Color.White
            Me.unePerShareOfIncome_Comb.Appearance = Appearance4
            Me.unePerShareOfIncome_Comb.BackColor = System.Drawing.Color.Red
            Me.unePerShareOfIncome_Comb.Enabled = False
            Me.unePerShareOfIncome_Comb.Font = New System.Drawing.Font("Courier New", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
            Me.unePerShareOfIncome_Comb.FormatString = "#,##0;-#,##0"
            Me.unePerShareOfIncome_Comb.Location = New System.Drawing.Point(670, 5)
            Me.unePerShareOfIncome_Comb.MaskInput = "-nnn,nnn,nnn"
            Me.unePerShareOfIncome_Comb.Name = "unePerShareOfIncome_Comb"
            Me.unePerShareOfIncome_Comb.Nullable = True
            Me.unePerShareOfIncome_Comb.PromptChar = Global.Microsoft.VisualBasic.ChrW(32)
            Me.unePerShareOfIncome_Comb.Size = New System.Drawing.Size(80, 23)
            Me.unePerShareOfIncome_Comb.SpinButtonAlignment = Infragistics.Win.ButtonAlignment.Left
            Me.unePerShareOfIncome_Comb.TabIndex = 5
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
            'lbl7
            '
            Me.lbl7.AutoSize = True
            Me.lbl7.Location = New System.Drawing.Point(3, 37)
            Me.lbl7.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
            Me.lbl7.Name = "lbl7"
            Me.lbl7.Size = New System.Drawing.Size(178, 15)
            Me.lbl7.TabIndex = 7
            Me.lbl7.Text = "7. Basic Child Support Amount"
            '
            'pnlN13Notes
            '
            Me.pnlN13Notes.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
            Me.pnlN13Notes.Controls.Add(Me.uneParShareOfObligation_ORP)
            Me.pnlN13Notes.Controls.Add(Me.lbl14)
            Me.pnlN13Notes.Controls.Add(Me.uneParShareOfObligation_OP)
            Me.pnlN13Notes.Location = New System.Drawing.Point(3, 848)
            Me.pnlN13Notes.Name = "pnlN13Notes"
            Me.pnlN13Notes.Size = New System.Drawing.Size(777, 34)
            Me.pnlN13Notes.TabIndex = 21
            '
            'uneParShareOfObligation_ORP
            '
            Appearance6.BackColor = System.Drawing.Color.Red
            Appearance6.BackColorDisabled = System.Drawing.Color.Red
            Appearance6.FontData.BoldAsString = "False"
            Appearance6.FontData.Name = "Courier New"
            Appearance6.ForeColorDisabled = System.Drawing.Color.White
            Me.uneParShareOfObligation_ORP.Appearance = Appearance6
            Me.uneParShareOfObligation_ORP.BackColor = System.Drawing.Color.Red
            Me.uneParShareOfObligation_ORP.Enabled = False
            Me.uneParShareOfObligation_ORP.Font = New System.Drawing.Font("Courier New", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
            Me.uneParShareOfObligation_ORP.FormatString = "#,##0;-#,##0"
            Me.uneParShareOfObligation_ORP.Location = New System.Drawing.Point(538, 4)
            Me.uneParShareOfObligation_ORP.MaskInput = "-nnn,nnn,nnn"
            Me.uneParShareOfObligation_ORP.Name = "uneParShareOfObligation_ORP"
            Me.uneParShareOfObligation_ORP.Nullable = True
            Me.uneParShareOfObligation_ORP.PromptChar = Global.Microsoft.VisualBasic.ChrW(32)
            Me.uneParShareOfObligation_ORP.Size = New System.Drawing.Size(80, 23)
            Me.uneParShareOfObligation_ORP.SpinButtonAlignment = Infragistics.Win.ButtonAlignment.Left
            Me.uneParShareOfObligation_ORP.TabIndex = 2
            Me.uneParShareOfObligation_ORP.TabNavigation = Infragistics.Win.UltraWinMaskedEdit.MaskedEditTabNavigation.NextControl
            Me.uneParShareOfObligation_ORP.Value = Nothing
            '
            'lbl14
            '
            Me.lbl14.AutoSize = True
            Me.lbl14.Location = New System.Drawing.Point(2, 8)
            Me.lbl14.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
            Me.lbl14.Name = "lbl14"
            Me.lbl14.Size = New System.Drawing.Size(286, 15)
            Me.lbl14.TabIndex = 0
            Me.lbl14.Text = "14. Each Parent's Share of the Support Obligation"
            '
            'uneParShareOfObligation_OP
            '
            Appearance5.BackColor = System.Drawing.Color.Red
            Appearance5.BackColorDisabled = System.Drawing.Color.Red
            Appearance5.FontData.BoldAsString = "False"
            Appearance5.FontData.Name = "Courier New"
            Appearance5.ForeColorDisabled = System.Drawing.Color.White
            Me.uneParShareOfObligation_OP.Appearance = Appearance5
            Me.uneParShareOfObligation_OP.BackColor = System.Drawing.Color.Red
            Me.uneParShareOfObligation_OP.Enabled = False
            Me.uneParShareOfObligation_OP.Font = New System.Drawing.Font("Courier New", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
            Me.uneParShareOfObligation_OP.FormatString = "#,##0;-#,##0"
            Me.uneParShareOfObligation_OP.Location = New System.Drawing.Point(389, 4)
            Me.uneParShareOfObligation_OP.MaskInput = "-nnn,nnn,nnn"
            Me.uneParShareOfObligation_OP.Name = "uneParShareOfObligation_OP"
            Me.uneParShareOfObligation_OP.Nullable = True
            Me.uneParShareOfObligation_OP.PromptChar = Global.Microsoft.VisualBasic.ChrW(32)
            Me.uneParShareOfObligation_OP.Size = New System.Drawing.Size(80, 23)
            Me.uneParShareOfObligation_OP.SpinButtonAlignment = Infragistics.Win.ButtonAlignment.Left
            Me.uneParShareOfObligation_OP.TabIndex = 1
            Me.uneParShareOfObligation_OP.TabNavigation = Infragistics.Win.UltraWinMaskedEdit.MaskedEditTabNavigation.NextControl
            Me.uneParShareOfObligation_OP.Value = Nothing
            '
            'pnlN8_N13
            '
            Me.pnlN8_N13.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
            Me.pnlN8_N13.Controls.Add(Me.uneGovnBenefits_Comb)
            Me.pnlN8_N13.Controls.Add(Me.uneCourtApprovedExp_Comb)
            Me.pnlN8_N13.Controls.Add(Me.uneUnreimbursedHealthExp_Comb)
            Me.pnlN8_N13.Controls.Add(Me.uneChildShareInsPremium_Comb)
            Me.pnlN8_N13.Controls.Add(Me.uneWorkRelatedChildCare_Comb)
            Me.pnlN8_N13.Controls.Add(Me.uneTotalChildSupport_Comb)
            Me.pnlN8_N13.Controls.Add(Me.Label17)
            Me.pnlN8_N13.Controls.Add(Me.Label16)
            Me.pnlN8_N13.Controls.Add(Me.Label15)
            Me.pnlN8_N13.Controls.Add(Me.Label14)
            Me.pnlN8_N13.Controls.Add(Me.Label13)
            Me.pnlN8_N13.Controls.Add(Me.btnHealthCare)
            Me.pnlN8_N13.Controls.Add(Me.btnChildCare)
            Me.pnlN8_N13.Controls.Add(Me.lbl13)
            Me.pnlN8_N13.Controls.Add(Me.lbl12)
            Me.pnlN8_N13.Controls.Add(Me.lbl11)
            Me.pnlN8_N13.Controls.Add(Me.lbl10)
            Me.pnlN8_N13.Controls.Add(Me.lbl9)
            Me.pnlN8_N13.Controls.Add(Me.lbl8)
            Me.pnlN8_N13.Location = New System.Drawing.Point(3, 673)
            Me.pnlN8_N13.Name = "pnlN8_N13"
            Me.pnlN8_N13.Size = New System.Drawing.Size(777, 176)
            Me.pnlN8_N13.TabIndex = 7
            '
            'uneGovnBenefits_Comb
            '
            Appearance7.BackColor = System.Drawing.Color.Red
            Appearance7.BackColorDisabled = System.Drawing.Color.Red
            Appearance7.FontData.BoldAsString = "False"
            Appearance7.FontData.Name = "Courier New"
            Appearance7.ForeColorDisabled = System.Drawing.Color.White
            Me.uneGovnBenefits_Comb.Appearance = Appearance7
            Me.uneGovnBenefits_Comb.BackColor = System.Drawing.Color.Red
            Me.uneGovnBenefits_Comb.Enabled = False
            Me.uneGovnBenefits_Comb.Font = New System.Drawing.Font("Courier New", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
            Me.uneGovnBenefits_Comb.FormatString = "#,##0;-#,##0"
            Me.uneGovnBenefits_Comb.Location = New System.Drawing.Point(670, 116)
            Me.uneGovnBenefits_Comb.MaskInput = "-nnn,nnn,nnn"
            Me.uneGovnBenefits_Comb.Name = "uneGovnBenefits_Comb"
            Me.uneGovnBenefits_Comb.Nullable = True
            Me.uneGovnBenefits_Comb.PromptChar = Global.Microsoft.VisualBasic.ChrW(32)
            Me.uneGovnBenefits_Comb.Size = New System.Drawing.Size(80, 23)
            Me.uneGovnBenefits_Comb.SpinButtonAlignment = Infragistics.Win.ButtonAlignment.Left
            Me.uneGovnBenefits_Comb.TabIndex = 16
            Me.uneGovnBenefits_Comb.TabNavigation = Infragistics.Win.UltraWinMaskedEdit.MaskedEditTabNavigation.NextControl
            Me.uneGovnBenefits_Comb.Value = Nothing
            '
            'uneCourtApprovedExp_Comb
            '
            Appearance8.BackColor = System.Drawing.Color.Red
            Appearance8.BackColorDisabled = System.Drawing.Color.Red
            Appearance8.FontData.BoldAsString = "False"
            Appearance8.FontData.Name = "Courier New"
            Appearance8.ForeColorDisabled = System.Drawing.Color.White
            Me.uneCourtApprovedExp_Comb.Appearance = Appearance8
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
            Me.uneCourtApprovedExp_Comb.SpinButtonAlignment = Infragistics.Win.ButtonAlignment.Left
            Me.uneCourtApprovedExp_Comb.TabIndex = 13
            Me.uneCourtApprovedExp_Comb.TabNavigation = Infragistics.Win.UltraWinMaskedEdit.MaskedEditTabNavigation.NextControl
            Me.uneCourtApprovedExp_Comb.Value = Nothing
            '
            'uneUnreimbursedHealthExp_Comb
            '
            Appearance9.BackColor = System.Drawing.Color.Red
            Appearance9.BackColorDisabled = System.Drawing.Color.Red
            Appearance9.FontData.BoldAsString = "False"
            Appearance9.FontData.Name = "Courier New"
            Appearance9.ForeColorDisabled = System.Drawing.Color.White
            Me.uneUnreimbursedHealthExp_Comb.Appearance = Appearance9
            Me.uneUnreimbursedHealthExp_Comb.BackColor = System.Drawing.Color.Red
            Me.uneUnreimbursedHealthExp_Comb.Enabled = False
            Me.uneUnreimbursedHealthExp_Comb.Font = New System.Drawing.Font("Courier New", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
            Me.uneUnreimbursedHealthExp_Comb.FormatString = "#,##0;-#,##0"
            Me.uneUnreimbursedHealthExp_Comb.Location = New System.Drawing.Point(670, 60)
            Me.uneUnreimbursedHealthExp_Comb.MaskInput = "-nnn,nnn,nnn"
            Me.uneUnreimbursedHealthExp_Comb.Name = "uneUnreimbursedHealthExp_Comb"
            Me.uneUnreimbursedHealthExp_Comb.Nullable = True
            Me.uneUnreimbursedHealthExp_Comb.PromptChar = Global.Microsoft.VisualBasic.ChrW(32)
            Me.uneUnreimbursedHealthExp_Comb.Size = New System.Drawing.Size(80, 23)
            Me.uneUnreimbursedHealthExp_Comb.SpinButtonAlignment = Infragistics.Win.ButtonAlignment.Left
            Me.uneUnreimbursedHealthExp_Comb.TabIndex = 10
            Me.uneUnreimbursedHealthExp_Comb.TabNavigation = Infragistics.Win.UltraWinMaskedEdit.MaskedEditTabNavigation.NextControl
            Me.uneUnreimbursedHealthExp_Comb.Value = Nothing
            '
            'uneChildShareInsPremium_Comb
            '
            Appearance10.BackColor = System.Drawing.Color.Red
            Appearance10.BackColorDisabled = System.Drawing.Color.Red
            Appearance10.FontData.BoldAsString = "False"
            Appearance10.FontData.Name = "Courier New"
            Appearance10.ForeColorDisabled = System.Drawing.Color.White
            Me.uneChildShareInsPremium_Comb.Appearance = Appearance10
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
            Me.uneChildShareInsPremium_Comb.SpinButtonAlignment = Infragistics.Win.ButtonAlignment.Left
            Me.uneChildShareInsPremium_Comb.TabIndex = 7
            Me.uneChildShareInsPremium_Comb.TabNavigation = Infragistics.Win.UltraWinMaskedEdit.MaskedEditTabNavigation.NextControl
            Me.uneChildShareInsPremium_Comb.Value = Nothing
            '
            'uneWorkRelatedChildCare_Comb
            '
            Appearance11.BackColor = System.Drawing.Color.Red
            Appearance11.BackColorDisabled = System.Drawing.Color.Red
            Appearance11.FontData.BoldAsString = "False"
            Appearance11.FontData.Name = "Courier New"
            Appearance11.ForeColorDisabled = System.Drawing.Color.White
            Me.uneWorkRelatedChildCare_Comb.Appearance = Appearance11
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
            Me.uneWorkRelatedChildCare_Comb.SpinButtonAlignment = Infragistics.Win.ButtonAlignment.Left
            Me.uneWorkRelatedChildCare_Comb.TabIndex = 3
            Me.uneWorkRelatedChildCare_Comb.TabNavigation = Infragistics.Win.UltraWinMaskedEdit.MaskedEditTabNavigation.NextControl
            Me.uneWorkRelatedChildCare_Comb.Value = Nothing
            '
            'uneTotalChildSupport_Comb
            '
            Appearance12.BackColor = System.Drawing.Color.Red
            Appearance12.BackColorDisabled = System.Drawing.Color.Red
            Appearance12.FontData.BoldAsString = "False"
            Appearance12.FontData.Name = "Courier New"
            Appearance12.ForeColorDisabled = System.Drawing.Color.White
            Me.uneTotalChildSupport_Comb.Appearance = Appearance12
            Me.uneTotalChildSupport_Comb.BackColor = System.Drawing.Color.Red
            Me.uneTotalChildSupport_Comb.Enabled = False
            Me.uneTotalChildSupport_Comb.Font = New System.Drawing.Font("Courier New", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
            Me.uneTotalChildSupport_Comb.FormatString = "#,##0;-#,##0"
            Me.uneTotalChildSupport_Comb.Location = New System.Drawing.Point(671, 145)
            Me.uneTotalChildSupport_Comb.MaskInput = "-nnn,nnn,nnn"
            Me.uneTotalChildSupport_Comb.Name = "uneTotalChildSupport_Comb"
            Me.uneTotalChildSupport_Comb.Nullable = True
            Me.uneTotalChildSupport_Comb.PromptChar = Global.Microsoft.VisualBasic.ChrW(32)
            Me.uneTotalChildSupport_Comb.Size = New System.Drawing.Size(80, 23)
            Me.uneTotalChildSupport_Comb.SpinButtonAlignment = Infragistics.Win.ButtonAlignment.Left
            Me.uneTotalChildSupport_Comb.TabIndex = 18
            Me.uneTotalChildSupport_Comb.TabNavigation = Infragistics.Win.UltraWinMaskedEdit.MaskedEditTabNavigation.NextControl
            Me.uneTotalChildSupport_Comb.Value = Nothing
            '
            'Label17
            '
            Me.Label17.AutoSize = True
            Me.Label17.Location = New System.Drawing.Point(347, 116)
            Me.Label17.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
            Me.Label17.Name = "Label17"
            Me.Label17.Size = New System.Drawing.Size(19, 15)
            Me.Label17.TabIndex = 15
            Me.Label17.Text = "(-)"
            '
            'Label16
            '
            Me.Label16.AutoSize = True
            Me.Label16.Location = New System.Drawing.Point(344, 88)
            Me.Label16.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
            Me.Label16.Name = "Label16"
            Me.Label16.Size = New System.Drawing.Size(22, 15)
            Me.Label16.TabIndex = 12
            Me.Label16.Text = "(+)"
            '
            'Label15
            '
            Me.Label15.AutoSize = True
            Me.Label15.Location = New System.Drawing.Point(344, 60)
            Me.Label15.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
            Me.Label15.Name = "Label15"
            Me.Label15.Size = New System.Drawing.Size(22, 15)
            Me.Label15.TabIndex = 9
            Me.Label15.Text = "(+)"
            '
            'Label14
            '
            Me.Label14.AutoSize = True
            Me.Label14.Location = New System.Drawing.Point(344, 33)
            Me.Label14.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
            Me.Label14.Name = "Label14"
            Me.Label14.Size = New System.Drawing.Size(22, 15)
            Me.Label14.TabIndex = 6
            Me.Label14.Text = "(+)"
            '
            'Label13
            '
            Me.Label13.AutoSize = True
            Me.Label13.Location = New System.Drawing.Point(344, 6)
            Me.Label13.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
            Me.Label13.Name = "Label13"
            Me.Label13.Size = New System.Drawing.Size(22, 15)
            Me.Label13.TabIndex = 2
            Me.Label13.Text = "(+)"
            '
            'btnHealthCare
            '
            Me.btnHealthCare.BackColor = System.Drawing.Color.LightSkyBlue
            Me.btnHealthCare.Font = New System.Drawing.Font("Arial", 9.0!, CType((System.Drawing.FontStyle.Bold Or System.Drawing.FontStyle.Italic), System.Drawing.FontStyle), System.Drawing.GraphicsUnit.Point, CType(0, Byte))
            Me.btnHealthCare.Location = New System.Drawing.Point(272, 33)
            Me.btnHealthCare.Name = "btnHealthCare"
            Me.btnHealthCare.Size = New System.Drawing.Size(55, 23)
            Me.btnHealthCare.TabIndex = 5
            Me.btnHealthCare.Text = "WKS"
            Me.btnHealthCare.UseVisualStyleBackColor = False
            '
            'btnChildCare
            '
            Me.btnChildCare.BackColor = System.Drawing.Color.LightSkyBlue
            Me.btnChildCare.Font = New System.Drawing.Font("Arial", 9.0!, CType((System.Drawing.FontStyle.Bold Or System.Drawing.FontStyle.Italic), System.Drawing.FontStyle), System.Drawing.GraphicsUnit.Point, CType(0, Byte))
            Me.btnChildCare.Location = New System.Drawing.Point(183, 5)
            Me.btnChildCare.Name = "btnChildCare"
            Me.btnChildCare.Size = New System.Drawing.Size(55, 23)
            Me.btnChildCare.TabIndex = 1
            Me.btnChildCare.Text = "WKS"
            Me.btnChildCare.UseVisualStyleBackColor = False
            '
            'lbl13
            '
            Me.lbl13.AutoSize = True
            Me.lbl13.Location = New System.Drawing.Point(1, 149)
            Me.lbl13.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
            Me.lbl13.Name = "lbl13"
            Me.lbl13.Size = New System.Drawing.Size(181, 15)
            Me.lbl13.TabIndex = 17
            Me.lbl13.Text = "13. Total Child Support Amount"
            '
            'lbl12
            '
            Me.lbl12.AutoSize = True
            Me.lbl12.Location = New System.Drawing.Point(2, 119)
            Me.lbl12.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
            Me.lbl12.Name = "lbl12"
            Me.lbl12.Size = New System.Drawing.Size(217, 15)
            Me.lbl12.TabIndex = 14
            Me.lbl12.Text = "12. Government Benefits for the Child"
            '
            'lbl11
            '
            Me.lbl11.AutoSize = True
            Me.lbl11.Location = New System.Drawing.Point(2, 91)
            Me.lbl11.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
            Me.lbl11.Name = "lbl11"
            Me.lbl11.Size = New System.Drawing.Size(258, 15)
            Me.lbl11.TabIndex = 11
            Me.lbl11.Text = "11. Court-Approved  Extraordinary Expenses"
            '
            'lbl10
            '
            Me.lbl10.AutoSize = True
            Me.lbl10.Location = New System.Drawing.Point(2, 63)
            Me.lbl10.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
            Me.lbl10.Name = "lbl10"
            Me.lbl10.Size = New System.Drawing.Size(236, 15)
            Me.lbl10.TabIndex = 8
            Me.lbl10.Text = "10. Unreimbursed Health Care Expenses"
            '
            'lbl9
            '
            Me.lbl9.AutoSize = True
            Me.lbl9.Location = New System.Drawing.Point(2, 36)
            Me.lbl9.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
            Me.lbl9.Name = "lbl9"
            Me.lbl9.Size = New System.Drawing.Size(263, 15)
            Me.lbl9.TabIndex = 4
            Me.lbl9.Text = "9. Child's Share of Health Insurance Premium"
            '
            'lbl8
            '
            Me.lbl8.AutoSize = True
            Me.lbl8.Location = New System.Drawing.Point(2, 9)
            Me.lbl8.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
            Me.lbl8.Name = "lbl8"
            Me.lbl8.Size = New System.Drawing.Size(181, 15)
            Me.lbl8.TabIndex = 0
            Me.lbl8.Text = "8. Net Work-Related Child Care"
            '
            'pnlHeading
            '
            Me.pnlHeading.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
            Me.pnlHeading.Controls.Add(Me.lblCombinedHeading)
            Me.pnlHeading.Controls.Add(Me.lnlNonCustodial)
            Me.pnlHeading.Controls.Add(Me.lblCustodial)
            Me.pnlHeading.Controls.Add(Me.lblCustodialSep)
            Me.pnlHeading.Controls.Add(Me.lblNonCustodialSep)
            Me.pnlHeading.Controls.Add(Me.lblCombinedSep)
            Me.pnlHeading.Controls.Add(Me.Label1)
            Me.pnlHeading.Controls.Add(Me.lblAllAmountsMustbeWeekly)
            Me.pnlHeading.Location = New System.Drawing.Point(3, 101)
            Me.pnlHeading.Name = "pnlHeading"
            Me.pnlHeading.Size = New System.Drawing.Size(777, 40)
            Me.pnlHeading.TabIndex = 2
            '
            'lblCombinedHeading
            '
            Me.lblCombinedHeading.AutoSize = True
            Me.lblCombinedHeading.Location = New System.Drawing.Point(663, 6)
            Me.lblCombinedHeading.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
            Me.lblCombinedHeading.Name = "lblCombinedHeading"
            Me.lblCombinedHeading.Size = New System.Drawing.Size(64, 15)
            Me.lblCombinedHeading.TabIndex = 6
            Me.lblCombinedHeading.Text = "Combined"
            '
            'lnlNonCustodial
            '
            Me.lnlNonCustodial.AutoSize = True
            Me.lnlNonCustodial.Location = New System.Drawing.Point(528, 6)
            Me.lnlNonCustodial.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
            Me.lnlNonCustodial.Name = "lnlNonCustodial"
            Me.lnlNonCustodial.Size = New System.Drawing.Size(92, 15)
            Me.lnlNonCustodial.TabIndex = 4
            Me.lnlNonCustodial.Text = "Original Parent"
            '
            'lblCustodial
            '
            Me.lblCustodial.AutoSize = True
            Me.lblCustodial.Location = New System.Drawing.Point(392, 6)
            Me.lblCustodial.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
            Me.lblCustodial.Name = "lblCustodial"
            Me.lblCustodial.Size = New System.Drawing.Size(80, 15)
            Me.lblCustodial.TabIndex = 3
            Me.lblCustodial.Text = "Other Parent"
            '
            'lblCustodialSep
            '
            Me.lblCustodialSep.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
            Me.lblCustodialSep.Location = New System.Drawing.Point(354, 0)
            Me.lblCustodialSep.Name = "lblCustodialSep"
            Me.lblCustodialSep.Size = New System.Drawing.Size(1, 46)
            Me.lblCustodialSep.TabIndex = 2
            Me.lblCustodialSep.Text = "Label9"
            '
            'lblNonCustodialSep
            '
            Me.lblNonCustodialSep.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
            Me.lblNonCustodialSep.Location = New System.Drawing.Point(498, 0)
            Me.lblNonCustodialSep.Name = "lblNonCustodialSep"
            Me.lblNonCustodialSep.Size = New System.Drawing.Size(1, 47)
            Me.lblNonCustodialSep.TabIndex = 1
            Me.lblNonCustodialSep.Text = "Label7"
            '
            'lblCombinedSep
            '
            Me.lblCombinedSep.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
            Me.lblCombinedSep.Location = New System.Drawing.Point(635, 0)
            Me.lblCombinedSep.Name = "lblCombinedSep"
            Me.lblCombinedSep.Size = New System.Drawing.Size(1, 47)
            Me.lblCombinedSep.TabIndex = 5
            Me.lblCombinedSep.Text = "Label6"
            '
            'Label1
            '
            Me.Label1.AutoSize = True
            Me.Label1.ForeColor = System.Drawing.Color.Red
            Me.Label1.Location = New System.Drawing.Point(3, 20)
            Me.Label1.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
            Me.Label1.Name = "Label1"
            Me.Label1.Size = New System.Drawing.Size(279, 15)
            Me.Label1.TabIndex = 1
            Me.Label1.Text = "(use CALC button to convert amounts to weekly)"
            '
            'lblAllAmountsMustbeWeekly
            '
            Me.lblAllAmountsMustbeWeekly.AutoSize = True
            Me.lblAllAmountsMustbeWeekly.ForeColor = System.Drawing.Color.Red
            Me.lblAllAmountsMustbeWeekly.Location = New System.Drawing.Point(4, 4)
            Me.lblAllAmountsMustbeWeekly.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
            Me.lblAllAmountsMustbeWeekly.Name = "lblAllAmountsMustbeWeekly"
            Me.lblAllAmountsMustbeWeekly.Size = New System.Drawing.Size(195, 15)
            Me.lblAllAmountsMustbeWeekly.TabIndex = 0
            Me.lblAllAmountsMustbeWeekly.Text = "ALL AMOUNTS MUST BE WEEKLY"
            '
            'pnlN1
            '
            Me.pnlN1.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
            Me.pnlN1.Controls.Add(Me.chkCalc_ORP)
            Me.pnlN1.Controls.Add(Me.chkCalc_OP)
            Me.pnlN1.Controls.Add(Me.grpTaxMethod)
            Me.pnlN1.Controls.Add(Me.cboMaritalFilingStatus_OP)
            Me.pnlN1.Controls.Add(Me.uneAlimonyRecd_ORP)
            Me.pnlN1.Controls.Add(Me.uneAlimonyPaid_ORP)
            Me.pnlN1.Controls.Add(Me.uneMandatoryRetContributions_ORP)
            Me.pnlN1.Controls.Add(Me.uneGrossTaxableIncome_ORP)
            Me.pnlN1.Controls.Add(Me.uneGrossTaxableIncome_OP)
            Me.pnlN1.Controls.Add(Me.lblNumWitholding)
            Me.pnlN1.Controls.Add(Me.lblMaritalFilingStatus)
            Me.pnlN1.Controls.Add(Me.lblGrossTaxableIncome)
            Me.pnlN1.Controls.Add(Me.uneNumWitholdingAllowances_ORP)
            Me.pnlN1.Controls.Add(Me.lbl1a)
            Me.pnlN1.Controls.Add(Me.lbl1b)
            Me.pnlN1.Controls.Add(Me.cboMaritalFilingStatus_ORP)
            Me.pnlN1.Controls.Add(Me.lbl1c)
            Me.pnlN1.Controls.Add(Me.uneNumWitholdingAllowances_OP)
            Me.pnlN1.Controls.Add(Me.uccMandatoryRetContributions_OP)
            Me.pnlN1.Controls.Add(Me.uccAlimonyPaid_OP)
            Me.pnlN1.Controls.Add(Me.Label7)
            Me.pnlN1.Controls.Add(Me.Label6)
            Me.pnlN1.Controls.Add(Me.Label5)
            Me.pnlN1.Controls.Add(Me.uccAlimonyRecd_OP)
            Me.pnlN1.Controls.Add(Me.btnN1)
            Me.pnlN1.Location = New System.Drawing.Point(3, 140)
            Me.pnlN1.Name = "pnlN1"
            Me.pnlN1.Size = New System.Drawing.Size(777, 254)
            Me.pnlN1.TabIndex = 3
            '
            'chkCalc_ORP
            '
            Me.chkCalc_ORP.AutoSize = True
            Me.chkCalc_ORP.Enabled = False
            Me.chkCalc_ORP.Location = New System.Drawing.Point(581, 5)
            Me.chkCalc_ORP.Name = "chkCalc_ORP"
            Me.chkCalc_ORP.Size = New System.Drawing.Size(51, 19)
            Me.chkCalc_ORP.TabIndex = 4
            Me.chkCalc_ORP.Text = "Calc"
            Me.chkCalc_ORP.UseVisualStyleBackColor = True
            '
            'chkCalc_OP
            '
            Me.chkCalc_OP.AutoSize = True
            Me.chkCalc_OP.Location = New System.Drawing.Point(435, 6)
            Me.chkCalc_OP.Name = "chkCalc_OP"
            Me.chkCalc_OP.Size = New System.Drawing.Size(51, 19)
            Me.chkCalc_OP.TabIndex = 2
            Me.chkCalc_OP.Text = "Calc"
            Me.chkCalc_OP.UseVisualStyleBackColor = True
            '
            'grpTaxMethod
            '
            Me.grpTaxMethod.Controls.Add(Me.Panel3)
            Me.grpTaxMethod.Controls.Add(Me.Panel1)
            Me.grpTaxMethod.Location = New System.Drawing.Point(6, 56)
            Me.grpTaxMethod.Name = "grpTaxMethod"
            Me.grpTaxMethod.Size = New System.Drawing.Size(630, 78)
            Me.grpTaxMethod.TabIndex = 8
            Me.grpTaxMethod.TabStop = False
            Me.grpTaxMethod.Text = "Tax Method"
            '
            'Panel3
            '
            Me.Panel3.Controls.Add(Me.optTaxMethod_Circe_ORP)
            Me.Panel3.Controls.Add(Me.optTaxMethod_Other_ORP)
            Me.Panel3.Controls.Add(Me.optTaxMethod_App9H_ORP)
            Me.Panel3.Location = New System.Drawing.Point(509, 9)
            Me.Panel3.Name = "Panel3"
            Me.Panel3.Size = New System.Drawing.Size(110, 65)
            Me.Panel3.TabIndex = 7
            '
            'optTaxMethod_Circe_ORP
            '
            Me.optTaxMethod_Circe_ORP.AutoSize = True
            Me.optTaxMethod_Circe_ORP.Enabled = False
            Me.optTaxMethod_Circe_ORP.Location = New System.Drawing.Point(21, 24)
            Me.optTaxMethod_Circe_ORP.Margin = New System.Windows.Forms.Padding(4)
            Me.optTaxMethod_Circe_ORP.Name = "optTaxMethod_Circe_ORP"
            Me.optTaxMethod_Circe_ORP.Size = New System.Drawing.Size(59, 19)
            Me.optTaxMethod_Circe_ORP.TabIndex = 4
            Me.optTaxMethod_Circe_ORP.TabStop = True
            Me.optTaxMethod_Circe_ORP.Text = "Circ-E"
            Me.optTaxMethod_Circe_ORP.UseVisualStyleBackColor = True
            '
            'optTaxMethod_Other_ORP
            '
            Me.optTaxMethod_Other_ORP.AutoSize = True
            Me.optTaxMethod_Other_ORP.Enabled = False
            Me.optTaxMethod_Other_ORP.Location = New System.Drawing.Point(21, 46)
            Me.optTaxMethod_Other_ORP.Margin = New System.Windows.Forms.Padding(4)
            Me.optTaxMethod_Other_ORP.Name = "optTaxMethod_Other_ORP"
            Me.optTaxMethod_Other_ORP.Size = New System.Drawing.Size(57, 19)
            Me.optTaxMethod_Other_ORP.TabIndex = 5
            Me.optTaxMethod_Other_ORP.TabStop = True
            Me.optTaxMethod_Other_ORP.Text = "Other"
            Me.optTaxMethod_Other_ORP.UseVisualStyleBackColor = True
            '
            'optTaxMethod_App9H_ORP
            '
            Me.optTaxMethod_App9H_ORP.AutoSize = True
            Me.optTaxMethod_App9H_ORP.Enabled = False
            Me.optTaxMethod_App9H_ORP.Location = New System.Drawing.Point(21, 2)
            Me.optTaxMethod_App9H_ORP.Margin = New System.Windows.Forms.Padding(4)
            Me.optTaxMethod_App9H_ORP.Name = "optTaxMethod_App9H_ORP"
            Me.optTaxMethod_App9H_ORP.Size = New System.Drawing.Size(73, 19)
            Me.optTaxMethod_App9H_ORP.TabIndex = 3
            Me.optTaxMethod_App9H_ORP.TabStop = True
            Me.optTaxMethod_App9H_ORP.Text = "App IX-H"
            Me.optTaxMethod_App9H_ORP.UseVisualStyleBackColor = True
            '
            'Panel1
            '
            Me.Panel1.Controls.Add(Me.optTaxMethod_App9H_OP)
            Me.Panel1.Controls.Add(Me.optTaxMethod_Circe_OP)
            Me.Panel1.Controls.Add(Me.optTaxMethod_Other_OP)
            Me.Panel1.Location = New System.Drawing.Point(344, 9)
            Me.Panel1.Name = "Panel1"
            Me.Panel1.Size = New System.Drawing.Size(123, 65)
            Me.Panel1.TabIndex = 6
            '
            'optTaxMethod_App9H_OP
            '
            Me.optTaxMethod_App9H_OP.AutoSize = True
            Me.optTaxMethod_App9H_OP.Location = New System.Drawing.Point(37, 2)
            Me.optTaxMethod_App9H_OP.Margin = New System.Windows.Forms.Padding(4)
            Me.optTaxMethod_App9H_OP.Name = "optTaxMethod_App9H_OP"
            Me.optTaxMethod_App9H_OP.Size = New System.Drawing.Size(73, 19)
            Me.optTaxMethod_App9H_OP.TabIndex = 0
            Me.optTaxMethod_App9H_OP.TabStop = True
            Me.optTaxMethod_App9H_OP.Text = "App IX-H"
            Me.optTaxMethod_App9H_OP.UseVisualStyleBackColor = True
            '
            'optTaxMethod_Circe_OP
            '
            Me.optTaxMethod_Circe_OP.AutoSize = True
            Me.optTaxMethod_Circe_OP.Location = New System.Drawing.Point(37, 24)
            Me.optTaxMethod_Circe_OP.Margin = New System.Windows.Forms.Padding(4)
            Me.optTaxMethod_Circe_OP.Name = "optTaxMethod_Circe_OP"
            Me.optTaxMethod_Circe_OP.Size = New System.Drawing.Size(59, 19)
            Me.optTaxMethod_Circe_OP.TabIndex = 1
            Me.optTaxMethod_Circe_OP.TabStop = True
            Me.optTaxMethod_Circe_OP.Text = "Circ-E"
            Me.optTaxMethod_Circe_OP.UseVisualStyleBackColor = True
            '
            'optTaxMethod_Other_OP
            '
            Me.optTaxMethod_Other_OP.AutoSize = True
            Me.optTaxMethod_Other_OP.Location = New System.Drawing.Point(37, 46)
            Me.optTaxMethod_Other_OP.Margin = New System.Windows.Forms.Padding(4)
            Me.optTaxMethod_Other_OP.Name = "optTaxMethod_Other_OP"
            Me.optTaxMethod_Other_OP.Size = New System.Drawing.Size(57, 19)
            Me.optTaxMethod_Other_OP.TabIndex = 2
            Me.optTaxMethod_Other_OP.TabStop = True
            Me.optTaxMethod_Other_OP.Text = "Other"
            Me.optTaxMethod_Other_OP.UseVisualStyleBackColor = True
            '
            'cboMaritalFilingStatus_OP
            '
            Me.cboMaritalFilingStatus_OP.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
            Me.cboMaritalFilingStatus_OP.Font = New System.Drawing.Font("Courier New", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
            Me.cboMaritalFilingStatus_OP.FormattingEnabled = True
            Me.cboMaritalFilingStatus_OP.Location = New System.Drawing.Point(366, 33)
            Me.cboMaritalFilingStatus_OP.Name = "cboMaritalFilingStatus_OP"
            Me.cboMaritalFilingStatus_OP.Size = New System.Drawing.Size(120, 23)
            Me.cboMaritalFilingStatus_OP.TabIndex = 6
            '
            'uneAlimonyRecd_ORP
            '
            Appearance29.BackColor = System.Drawing.Color.Red
            Appearance29.BackColorDisabled = System.Drawing.Color.Red
            Appearance29.FontData.BoldAsString = "False"
            Appearance29.FontData.Name = "Courier New"
            Appearance29.ForeColorDisabled = System.Drawing.Color.White
            Me.uneAlimonyRecd_ORP.Appearance = Appearance29
            Me.uneAlimonyRecd_ORP.BackColor = System.Drawing.Color.Red
            Me.uneAlimonyRecd_ORP.Enabled = False
            Me.uneAlimonyRecd_ORP.Font = New System.Drawing.Font("Courier New", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
            Me.uneAlimonyRecd_ORP.FormatString = "#,##0;-#,##0"
            Me.uneAlimonyRecd_ORP.Location = New System.Drawing.Point(538, 223)
            Me.uneAlimonyRecd_ORP.MaskInput = "-nnn,nnn,nnn"
            Me.uneAlimonyRecd_ORP.Name = "uneAlimonyRecd_ORP"
            Me.uneAlimonyRecd_ORP.Nullable = True
            Me.uneAlimonyRecd_ORP.PromptChar = Global.Microsoft.VisualBasic.ChrW(32)
            Me.uneAlimonyRecd_ORP.Size = New System.Drawing.Size(80, 23)
            Me.uneAlimonyRecd_ORP.SpinButtonAlignment = Infragistics.Win.ButtonAlignment.Left
            Me.uneAlimonyRecd_ORP.TabIndex = 24
            Me.uneAlimonyRecd_ORP.TabNavigation = Infragistics.Win.UltraWinMaskedEdit.MaskedEditTabNavigation.NextControl
            Me.uneAlimonyRecd_ORP.Value = Nothing
            '
            'uneAlimonyPaid_ORP
            '
            Appearance30.BackColor = System.Drawing.Color.Red
            Appearance30.BackColorDisabled = System.Drawing.Color.Red
            Appearance30.FontData.BoldAsString = "False"
            Appearance30.FontData.Name = "Courier New"
            Appearance30.ForeColorDisabled = System.Drawing.Color.White
            Me.uneAlimonyPaid_ORP.Appearance = Appearance30
            Me.uneAlimonyPaid_ORP.BackColor = System.Drawing.Color.Red
            Me.uneAlimonyPaid_ORP.Enabled = False
            Me.uneAlimonyPaid_ORP.Font = New System.Drawing.Font("Courier New", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
            Me.uneAlimonyPaid_ORP.FormatString = "#,##0;-#,##0"
            Me.uneAlimonyPaid_ORP.Location = New System.Drawing.Point(538, 194)
            Me.uneAlimonyPaid_ORP.MaskInput = "-nnn,nnn,nnn"
            Me.uneAlimonyPaid_ORP.Name = "uneAlimonyPaid_ORP"
            Me.uneAlimonyPaid_ORP.Nullable = True
            Me.uneAlimonyPaid_ORP.PromptChar = Global.Microsoft.VisualBasic.ChrW(32)
            Me.uneAlimonyPaid_ORP.Size = New System.Drawing.Size(80, 23)
            Me.uneAlimonyPaid_ORP.SpinButtonAlignment = Infragistics.Win.ButtonAlignment.Left
            Me.uneAlimonyPaid_ORP.TabIndex = 20
            Me.uneAlimonyPaid_ORP.TabNavigation = Infragistics.Win.UltraWinMaskedEdit.MaskedEditTabNavigation.NextControl
            Me.uneAlimonyPaid_ORP.Value = Nothing
            '
            'uneMandatoryRetContributions_ORP
            '
            Appearance31.BackColor = System.Drawing.Color.Red
            Appearance31.BackColorDisabled = System.Drawing.Color.Red
            Appearance31.FontData.BoldAsString = "False"
            Appearance31.FontData.Name = "Courier New"
            Appearance31.ForeColorDisabled = System.Drawing.Color.White
            Me.uneMandatoryRetContributions_ORP.Appearance = Appearance31
            Me.uneMandatoryRetContributions_ORP.BackColor = System.Drawing.Color.Red
            Me.uneMandatoryRetContributions_ORP.Enabled = False
            Me.uneMandatoryRetContributions_ORP.Font = New System.Drawing.Font("Courier New", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
            Me.uneMandatoryRetContributions_ORP.FormatString = "#,##0;-#,##0"
            Me.uneMandatoryRetContributions_ORP.Location = New System.Drawing.Point(538, 165)
            Me.uneMandatoryRetContributions_ORP.MaskInput = "-nnn,nnn,nnn"
            Me.uneMandatoryRetContributions_ORP.Name = "uneMandatoryRetContributions_ORP"
            Me.uneMandatoryRetContributions_ORP.Nullable = True
            Me.uneMandatoryRetContributions_ORP.PromptChar = Global.Microsoft.VisualBasic.ChrW(32)
            Me.uneMandatoryRetContributions_ORP.Size = New System.Drawing.Size(80, 23)
            Me.uneMandatoryRetContributions_ORP.SpinButtonAlignment = Infragistics.Win.ButtonAlignment.Left
            Me.uneMandatoryRetContributions_ORP.TabIndex = 16
            Me.uneMandatoryRetContributions_ORP.TabNavigation = Infragistics.Win.UltraWinMaskedEdit.MaskedEditTabNavigation.NextControl
            Me.uneMandatoryRetContributions_ORP.Value = Nothing
            '
            'uneGrossTaxableIncome_ORP
            '
            Appearance40.BackColor = System.Drawing.Color.Red
            Appearance40.BackColorDisabled = System.Drawing.Color.Red
            Appearance40.FontData.BoldAsString = "False"
            Appearance40.FontData.Name = "Courier New"
            Appearance40.ForeColorDisabled = System.Drawing.Color.White
            Me.uneGrossTaxableIncome_ORP.Appearance = Appearance40
            Me.uneGrossTaxableIncome_ORP.BackColor = System.Drawing.Color.Red
            Me.uneGrossTaxableIncome_ORP.Enabled = False
            Me.uneGrossTaxableIncome_ORP.Font = New System.Drawing.Font("Courier New", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
            Me.uneGrossTaxableIncome_ORP.FormatString = "#,##0;-#,##0"
            Me.uneGrossTaxableIncome_ORP.Location = New System.Drawing.Point(538, 137)
            Me.uneGrossTaxableIncome_ORP.MaskInput = "-nnn,nnn,nnn"
            Me.uneGrossTaxableIncome_ORP.Name = "uneGrossTaxableIncome_ORP"
            Me.uneGrossTaxableIncome_ORP.Nullable = True
            Me.uneGrossTaxableIncome_ORP.PromptChar = Global.Microsoft.VisualBasic.ChrW(32)
            Me.uneGrossTaxableIncome_ORP.Size = New System.Drawing.Size(80, 23)
            Me.uneGrossTaxableIncome_ORP.SpinButtonAlignment = Infragistics.Win.ButtonAlignment.Left
            Me.uneGrossTaxableIncome_ORP.TabIndex = 12
            Me.uneGrossTaxableIncome_ORP.TabNavigation = Infragistics.Win.UltraWinMaskedEdit.MaskedEditTabNavigation.NextControl
            Me.uneGrossTaxableIncome_ORP.Value = Nothing
            '
            'uneGrossTaxableIncome_OP
            '
            Appearance41.BackColor = System.Drawing.Color.Red
            Appearance41.BackColorDisabled = System.Drawing.Color.Red
            Appearance41.FontData.BoldAsString = "False"
            Appearance41.FontData.Name = "Courier New"
            Appearance41.ForeColorDisabled = System.Drawing.Color.White
            Me.uneGrossTaxableIncome_OP.Appearance = Appearance41
            Me.uneGrossTaxableIncome_OP.BackColor = System.Drawing.Color.Red
            Me.uneGrossTaxableIncome_OP.Enabled = False
            Me.uneGrossTaxableIncome_OP.Font = New System.Drawing.Font("Courier New", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
            Me.uneGrossTaxableIncome_OP.FormatString = "#,##0;-#,##0"
            Me.uneGrossTaxableIncome_OP.Location = New System.Drawing.Point(389, 137)
            Me.uneGrossTaxableIncome_OP.MaskInput = "-nnn,nnn,nnn"
            Me.uneGrossTaxableIncome_OP.Name = "uneGrossTaxableIncome_OP"
            Me.uneGrossTaxableIncome_OP.Nullable = True
            Me.uneGrossTaxableIncome_OP.PromptChar = Global.Microsoft.VisualBasic.ChrW(32)
            Me.uneGrossTaxableIncome_OP.Size = New System.Drawing.Size(80, 23)
            Me.uneGrossTaxableIncome_OP.SpinButtonAlignment = Infragistics.Win.ButtonAlignment.Left
            Me.uneGrossTaxableIncome_OP.TabIndex = 11
            Me.uneGrossTaxableIncome_OP.TabNavigation = Infragistics.Win.UltraWinMaskedEdit.MaskedEditTabNavigation.NextControl
            Me.uneGrossTaxableIncome_OP.Value = Nothing
            '
            'lblNumWitholding
            '
            Me.lblNumWitholding.AutoSize = True
            Me.lblNumWitholding.Location = New System.Drawing.Point(3, 5)
            Me.lblNumWitholding.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
            Me.lblNumWitholding.Name = "lblNumWitholding"
            Me.lblNumWitholding.Size = New System.Drawing.Size(188, 15)
            Me.lblNumWitholding.TabIndex = 0
            Me.lblNumWitholding.Text = "Number withholding allowances"
            '
            'lblMaritalFilingStatus
            '
            Me.lblMaritalFilingStatus.AutoSize = True
            Me.lblMaritalFilingStatus.Location = New System.Drawing.Point(3, 39)
            Me.lblMaritalFilingStatus.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
            Me.lblMaritalFilingStatus.Name = "lblMaritalFilingStatus"
            Me.lblMaritalFilingStatus.Size = New System.Drawing.Size(115, 15)
            Me.lblMaritalFilingStatus.TabIndex = 5
            Me.lblMaritalFilingStatus.Text = "Marital filing status"
            '
            'lblGrossTaxableIncome
            '
            Me.lblGrossTaxableIncome.AutoSize = True
            Me.lblGrossTaxableIncome.Location = New System.Drawing.Point(28, 139)
            Me.lblGrossTaxableIncome.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
            Me.lblGrossTaxableIncome.Name = "lblGrossTaxableIncome"
            Me.lblGrossTaxableIncome.Size = New System.Drawing.Size(134, 15)
            Me.lblGrossTaxableIncome.TabIndex = 10
            Me.lblGrossTaxableIncome.Text = "Gross Taxable Income"
            '
            'uneNumWitholdingAllowances_ORP
            '
            Appearance42.BackColor = System.Drawing.Color.White
            Me.uneNumWitholdingAllowances_ORP.Appearance = Appearance42
            Me.uneNumWitholdingAllowances_ORP.BackColor = System.Drawing.Color.White
            Me.uneNumWitholdingAllowances_ORP.Font = New System.Drawing.Font("Courier New", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
            Me.uneNumWitholdingAllowances_ORP.FormatString = "#,##0;-#,##0"
            Me.uneNumWitholdingAllowances_ORP.Location = New System.Drawing.Point(533, 4)
            Me.uneNumWitholdingAllowances_ORP.MaskInput = "nnn"
            Me.uneNumWitholdingAllowances_ORP.Name = "uneNumWitholdingAllowances_ORP"
            Me.uneNumWitholdingAllowances_ORP.Nullable = True
            Me.uneNumWitholdingAllowances_ORP.PromptChar = Global.Microsoft.VisualBasic.ChrW(32)
            Me.uneNumWitholdingAllowances_ORP.ReadOnly = True
            Me.uneNumWitholdingAllowances_ORP.Size = New System.Drawing.Size(42, 23)
            Me.uneNumWitholdingAllowances_ORP.SpinButtonAlignment = Infragistics.Win.ButtonAlignment.Left
            Me.uneNumWitholdingAllowances_ORP.TabIndex = 3
            Me.uneNumWitholdingAllowances_ORP.TabNavigation = Infragistics.Win.UltraWinMaskedEdit.MaskedEditTabNavigation.NextControl
            Me.uneNumWitholdingAllowances_ORP.Value = Nothing
            '
            'lbl1a
            '
            Me.lbl1a.AutoSize = True
            Me.lbl1a.Location = New System.Drawing.Point(17, 167)
            Me.lbl1a.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
            Me.lbl1a.Name = "lbl1a"
            Me.lbl1a.Size = New System.Drawing.Size(286, 15)
            Me.lbl1a.TabIndex = 13
            Me.lbl1a.Text = "1a. Mandatory Retirement Contributions (non-tax)"
            '
            'lbl1b
            '
            Me.lbl1b.AutoSize = True
            Me.lbl1b.Location = New System.Drawing.Point(17, 197)
            Me.lbl1b.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
            Me.lbl1b.Name = "lbl1b"
            Me.lbl1b.Size = New System.Drawing.Size(302, 15)
            Me.lbl1b.TabIndex = 17
            Me.lbl1b.Text = "1b. Alimony Paid (Current and/or Past Relationships)"
            '
            'cboMaritalFilingStatus_ORP
            '
            Me.cboMaritalFilingStatus_ORP.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
            Me.cboMaritalFilingStatus_ORP.Enabled = False
            Me.cboMaritalFilingStatus_ORP.Font = New System.Drawing.Font("Courier New", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
            Me.cboMaritalFilingStatus_ORP.FormattingEnabled = True
            Me.cboMaritalFilingStatus_ORP.Location = New System.Drawing.Point(512, 33)
            Me.cboMaritalFilingStatus_ORP.Name = "cboMaritalFilingStatus_ORP"
            Me.cboMaritalFilingStatus_ORP.Size = New System.Drawing.Size(120, 23)
            Me.cboMaritalFilingStatus_ORP.TabIndex = 7
            '
            'lbl1c
            '
            Me.lbl1c.AutoSize = True
            Me.lbl1c.Location = New System.Drawing.Point(17, 227)
            Me.lbl1c.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
            Me.lbl1c.Name = "lbl1c"
            Me.lbl1c.Size = New System.Drawing.Size(329, 15)
            Me.lbl1c.TabIndex = 21
            Me.lbl1c.Text = "1c. Alimony Received (Current and/or Past Relationships)"
            '
            'uneNumWitholdingAllowances_OP
            '
            Appearance43.BackColor = System.Drawing.Color.White
            Me.uneNumWitholdingAllowances_OP.Appearance = Appearance43
            Me.uneNumWitholdingAllowances_OP.BackColor = System.Drawing.Color.White
            Me.uneNumWitholdingAllowances_OP.Font = New System.Drawing.Font("Courier New", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
            Me.uneNumWitholdingAllowances_OP.FormatString = "#,##0;-#,##0"
            Me.uneNumWitholdingAllowances_OP.Location = New System.Drawing.Point(389, 4)
            Me.uneNumWitholdingAllowances_OP.MaskInput = "nnn"
            Me.uneNumWitholdingAllowances_OP.Name = "uneNumWitholdingAllowances_OP"
            Me.uneNumWitholdingAllowances_OP.Nullable = True
            Me.uneNumWitholdingAllowances_OP.PromptChar = Global.Microsoft.VisualBasic.ChrW(32)
            Me.uneNumWitholdingAllowances_OP.Size = New System.Drawing.Size(40, 23)
            Me.uneNumWitholdingAllowances_OP.SpinButtonAlignment = Infragistics.Win.ButtonAlignment.Left
            Me.uneNumWitholdingAllowances_OP.TabIndex = 1
            Me.uneNumWitholdingAllowances_OP.TabNavigation = Infragistics.Win.UltraWinMaskedEdit.MaskedEditTabNavigation.NextControl
            Me.uneNumWitholdingAllowances_OP.Value = Nothing
            '
            'uccMandatoryRetContributions_OP
            '
            Me.uccMandatoryRetContributions_OP.BackColor = System.Drawing.Color.Transparent
            Me.uccMandatoryRetContributions_OP.Location = New System.Drawing.Point(364, 162)
            Me.uccMandatoryRetContributions_OP.Name = "uccMandatoryRetContributions_OP"
            Me.uccMandatoryRetContributions_OP.ShowCalc = True
            Me.uccMandatoryRetContributions_OP.ShowHelp = True
            Me.uccMandatoryRetContributions_OP.Size = New System.Drawing.Size(128, 32)
            Me.uccMandatoryRetContributions_OP.TabIndex = 15
            '
            'uccAlimonyPaid_OP
            '
            Me.uccAlimonyPaid_OP.BackColor = System.Drawing.Color.Transparent
            Me.uccAlimonyPaid_OP.Location = New System.Drawing.Point(364, 192)
            Me.uccAlimonyPaid_OP.Name = "uccAlimonyPaid_OP"
            Me.uccAlimonyPaid_OP.ShowCalc = True
            Me.uccAlimonyPaid_OP.ShowHelp = True
            Me.uccAlimonyPaid_OP.Size = New System.Drawing.Size(128, 32)
            Me.uccAlimonyPaid_OP.TabIndex = 19
            '
            'Label7
            '
            Me.Label7.AutoSize = True
            Me.Label7.Location = New System.Drawing.Point(343, 227)
            Me.Label7.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
            Me.Label7.Name = "Label7"
            Me.Label7.Size = New System.Drawing.Size(22, 15)
            Me.Label7.TabIndex = 22
            Me.Label7.Text = "(+)"
            '
            'Label6
            '
            Me.Label6.AutoSize = True
            Me.Label6.Location = New System.Drawing.Point(346, 197)
            Me.Label6.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
            Me.Label6.Name = "Label6"
            Me.Label6.Size = New System.Drawing.Size(19, 15)
            Me.Label6.TabIndex = 18
            Me.Label6.Text = "(-)"
            '
            'Label5
            '
            Me.Label5.AutoSize = True
            Me.Label5.Location = New System.Drawing.Point(346, 168)
            Me.Label5.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
            Me.Label5.Name = "Label5"
            Me.Label5.Size = New System.Drawing.Size(19, 15)
            Me.Label5.TabIndex = 14
            Me.Label5.Text = "(-)"
            '
            'uccAlimonyRecd_OP
            '
            Me.uccAlimonyRecd_OP.BackColor = System.Drawing.Color.Transparent
            Me.uccAlimonyRecd_OP.Location = New System.Drawing.Point(364, 222)
            Me.uccAlimonyRecd_OP.Name = "uccAlimonyRecd_OP"
            Me.uccAlimonyRecd_OP.ShowCalc = True
            Me.uccAlimonyRecd_OP.ShowHelp = True
            Me.uccAlimonyRecd_OP.Size = New System.Drawing.Size(128, 32)
            Me.uccAlimonyRecd_OP.TabIndex = 23
            '
            'btnN1
            '
            Me.btnN1.BackColor = System.Drawing.Color.LightSkyBlue
            Me.btnN1.Location = New System.Drawing.Point(3, 135)
            Me.btnN1.Name = "btnN1"
            Me.btnN1.Size = New System.Drawing.Size(25, 23)
            Me.btnN1.TabIndex = 9
            Me.btnN1.Text = "1."
            Me.btnN1.UseVisualStyleBackColor = False
            '
            'pnlNames
            '
            Me.pnlNames.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
            Me.pnlNames.Controls.Add(Me.cboD_Over12Children)
            Me.pnlNames.Controls.Add(Me.Label24)
            Me.pnlNames.Controls.Add(Me.cboD_NumChildren)
            Me.pnlNames.Controls.Add(Me.lblNamesSep)
            Me.pnlNames.Controls.Add(Me.Label3)
            Me.pnlNames.Controls.Add(Me.lblNumOfChildren)
            Me.pnlNames.Controls.Add(Me.lblLast)
            Me.pnlNames.Controls.Add(Me.lblMiddle)
            Me.pnlNames.Controls.Add(Me.lblFirst)
            Me.pnlNames.Controls.Add(Me.txt_ORP_FirstName)
            Me.pnlNames.Controls.Add(Me.txt_ORP_LastName)
            Me.pnlNames.Controls.Add(Me.txt_OP_LastName)
            Me.pnlNames.Controls.Add(Me.txt_ORP_MiddleName)
            Me.pnlNames.Controls.Add(Me.txt_OP_MiddleName)
            Me.pnlNames.Controls.Add(Me.txt_OP_FirstName)
            Me.pnlNames.Controls.Add(Me.Label2)
            Me.pnlNames.Controls.Add(Me.lblPlaintiff)
            Me.pnlNames.Controls.Add(Me.lblVs)
            Me.pnlNames.Location = New System.Drawing.Point(3, 1)
            Me.pnlNames.Name = "pnlNames"
            Me.pnlNames.Size = New System.Drawing.Size(777, 94)
            Me.pnlNames.TabIndex = 1
            '
            'cboD_Over12Children
            '
            Me.cboD_Over12Children.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
            Me.cboD_Over12Children.FormattingEnabled = True
            Me.cboD_Over12Children.Location = New System.Drawing.Point(479, 61)
            Me.cboD_Over12Children.Name = "cboD_Over12Children"
            Me.cboD_Over12Children.Size = New System.Drawing.Size(42, 23)
            Me.cboD_Over12Children.TabIndex = 15
            '
            'Label24
            '
            Me.Label24.AutoSize = True
            Me.Label24.Location = New System.Drawing.Point(528, 64)
            Me.Label24.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
            Me.Label24.Name = "Label24"
            Me.Label24.Size = New System.Drawing.Size(196, 15)
            Me.Label24.TabIndex = 16
            Me.Label24.Text = "No. of Children Over the Age of 12"
            '
            'cboD_NumChildren
            '
            Me.cboD_NumChildren.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
            Me.cboD_NumChildren.FormattingEnabled = True
            Me.cboD_NumChildren.Location = New System.Drawing.Point(479, 22)
            Me.cboD_NumChildren.Name = "cboD_NumChildren"
            Me.cboD_NumChildren.Size = New System.Drawing.Size(42, 23)
            Me.cboD_NumChildren.TabIndex = 13
            '
            'lblNamesSep
            '
            Me.lblNamesSep.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
            Me.lblNamesSep.Location = New System.Drawing.Point(475, -2)
            Me.lblNamesSep.Name = "lblNamesSep"
            Me.lblNamesSep.Size = New System.Drawing.Size(1, 118)
            Me.lblNamesSep.TabIndex = 11
            Me.lblNamesSep.Text = "Label4"
            '
            'Label3
            '
            Me.Label3.AutoSize = True
            Me.Label3.Location = New System.Drawing.Point(480, 4)
            Me.Label3.Name = "Label3"
            Me.Label3.Size = New System.Drawing.Size(0, 15)
            Me.Label3.TabIndex = 12
            '
            'lblNumOfChildren
            '
            Me.lblNumOfChildren.AutoSize = True
            Me.lblNumOfChildren.Location = New System.Drawing.Point(528, 25)
            Me.lblNumOfChildren.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
            Me.lblNumOfChildren.Name = "lblNumOfChildren"
            Me.lblNumOfChildren.Size = New System.Drawing.Size(238, 15)
            Me.lblNumOfChildren.TabIndex = 14
            Me.lblNumOfChildren.Text = "No. of Children Covered Under Guidelines"
            '
            'lblLast
            '
            Me.lblLast.AutoSize = True
            Me.lblLast.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
            Me.lblLast.Location = New System.Drawing.Point(386, 4)
            Me.lblLast.Name = "lblLast"
            Me.lblLast.Size = New System.Drawing.Size(32, 15)
            Me.lblLast.TabIndex = 2
            Me.lblLast.Text = "Last"
            '
            'lblMiddle
            '
            Me.lblMiddle.AutoSize = True
            Me.lblMiddle.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
            Me.lblMiddle.Location = New System.Drawing.Point(268, 4)
            Me.lblMiddle.Name = "lblMiddle"
            Me.lblMiddle.Size = New System.Drawing.Size(44, 15)
            Me.lblMiddle.TabIndex = 1
            Me.lblMiddle.Text = "Middle"
            '
            'lblFirst
            '
            Me.lblFirst.AutoSize = True
            Me.lblFirst.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
            Me.lblFirst.Location = New System.Drawing.Point(163, 4)
            Me.lblFirst.Name = "lblFirst"
            Me.lblFirst.Size = New System.Drawing.Size(32, 15)
            Me.lblFirst.TabIndex = 0
            Me.lblFirst.Text = "First"
            '
            'txt_ORP_FirstName
            '
            Me.txt_ORP_FirstName.Font = New System.Drawing.Font("Courier New", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
            Me.txt_ORP_FirstName.Location = New System.Drawing.Point(105, 61)
            Me.txt_ORP_FirstName.Margin = New System.Windows.Forms.Padding(4)
            Me.txt_ORP_FirstName.MaxLength = 33
            Me.txt_ORP_FirstName.Name = "txt_ORP_FirstName"
            Me.txt_ORP_FirstName.ReadOnly = True
            Me.txt_ORP_FirstName.Size = New System.Drawing.Size(140, 21)
            Me.txt_ORP_FirstName.TabIndex = 8
            '
            'txt_ORP_LastName
            '
            Me.txt_ORP_LastName.Font = New System.Drawing.Font("Courier New", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
            Me.txt_ORP_LastName.Location = New System.Drawing.Point(331, 61)
            Me.txt_ORP_LastName.Margin = New System.Windows.Forms.Padding(4)
            Me.txt_ORP_LastName.MaxLength = 33
            Me.txt_ORP_LastName.Name = "txt_ORP_LastName"
            Me.txt_ORP_LastName.ReadOnly = True
            Me.txt_ORP_LastName.Size = New System.Drawing.Size(140, 21)
            Me.txt_ORP_LastName.TabIndex = 10
            '
            'txt_OP_LastName
            '
            Me.txt_OP_LastName.Font = New System.Drawing.Font("Courier New", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
            Me.txt_OP_LastName.Location = New System.Drawing.Point(331, 22)
            Me.txt_OP_LastName.Margin = New System.Windows.Forms.Padding(4)
            Me.txt_OP_LastName.MaxLength = 33
            Me.txt_OP_LastName.Name = "txt_OP_LastName"
            Me.txt_OP_LastName.Size = New System.Drawing.Size(140, 21)
            Me.txt_OP_LastName.TabIndex = 6
            '
            'txt_ORP_MiddleName
            '
            Me.txt_ORP_MiddleName.Font = New System.Drawing.Font("Courier New", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
            Me.txt_ORP_MiddleName.Location = New System.Drawing.Point(250, 61)
            Me.txt_ORP_MiddleName.Margin = New System.Windows.Forms.Padding(4)
            Me.txt_ORP_MiddleName.MaxLength = 33
            Me.txt_ORP_MiddleName.Name = "txt_ORP_MiddleName"
            Me.txt_ORP_MiddleName.ReadOnly = True
            Me.txt_ORP_MiddleName.Size = New System.Drawing.Size(76, 21)
            Me.txt_ORP_MiddleName.TabIndex = 9
            '
            'txt_OP_MiddleName
            '
            Me.txt_OP_MiddleName.Font = New System.Drawing.Font("Courier New", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
            Me.txt_OP_MiddleName.Location = New System.Drawing.Point(250, 22)
            Me.txt_OP_MiddleName.Margin = New System.Windows.Forms.Padding(4)
            Me.txt_OP_MiddleName.MaxLength = 33
            Me.txt_OP_MiddleName.Name = "txt_OP_MiddleName"
            Me.txt_OP_MiddleName.Size = New System.Drawing.Size(76, 21)
            Me.txt_OP_MiddleName.TabIndex = 5
            '
            'txt_OP_FirstName
            '
            Me.txt_OP_FirstName.Font = New System.Drawing.Font("Courier New", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
            Me.txt_OP_FirstName.Location = New System.Drawing.Point(105, 22)
            Me.txt_OP_FirstName.Margin = New System.Windows.Forms.Padding(4)
            Me.txt_OP_FirstName.MaxLength = 33
            Me.txt_OP_FirstName.Name = "txt_OP_FirstName"
            Me.txt_OP_FirstName.Size = New System.Drawing.Size(140, 21)
            Me.txt_OP_FirstName.TabIndex = 4
            '
            'Label2
            '
            Me.Label2.AutoSize = True
            Me.Label2.Location = New System.Drawing.Point(7, 64)
            Me.Label2.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
            Me.Label2.Name = "Label2"
            Me.Label2.Size = New System.Drawing.Size(92, 15)
            Me.Label2.TabIndex = 7
            Me.Label2.Text = "Original Parent"
            '
            'lblPlaintiff
            '
            Me.lblPlaintiff.AutoSize = True
            Me.lblPlaintiff.Location = New System.Drawing.Point(18, 25)
            Me.lblPlaintiff.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
            Me.lblPlaintiff.Name = "lblPlaintiff"
            Me.lblPlaintiff.Size = New System.Drawing.Size(80, 15)
            Me.lblPlaintiff.TabIndex = 3
            Me.lblPlaintiff.Text = "Other Parent"
            '
            'lblVs
            '
            Me.lblVs.AutoSize = True
            Me.lblVs.Location = New System.Drawing.Point(256, 44)
            Me.lblVs.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
            Me.lblVs.Name = "lblVs"
            Me.lblVs.Size = New System.Drawing.Size(20, 15)
            Me.lblVs.TabIndex = 7
            Me.lblVs.Text = "vs"
            '
            'frmODD
            '
            Me.AutoScaleDimensions = New System.Drawing.SizeF(96.0!, 96.0!)
            Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Dpi
            Me.AutoScroll = True
            Me.ClientSize = New System.Drawing.Size(835, 706)
            Me.Controls.Add(Me.pnlMain)
            Me.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
            Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedDialog
            Me.MinimizeBox = False
            Me.Name = "frmODD"
            Me.ShowIcon = False
            Me.ShowInTaskbar = False
            Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterParent
            Me.Text = "Other Dependent Deductions"
            Me.pnlMain.ResumeLayout(False)
            Me.pnlN14_N18.ResumeLayout(False)
            Me.pnlN14_N18.PerformLayout()
            CType(Me.uneManualCSObligations_ORP, System.ComponentModel.ISupportInitialize).EndInit()
            CType(Me.uneChildSupportObligations_ORP, System.ComponentModel.ISupportInitialize).EndInit()
            Me.pnlN3_N5.ResumeLayout(False)
            Me.pnlN3_N5.PerformLayout()
            CType(Me.uneNetIncome_Comb, System.ComponentModel.ISupportInitialize).EndInit()
            CType(Me.uneNetIncome_ORP, System.ComponentModel.ISupportInitialize).EndInit()
            CType(Me.uneNetIncome_OP, System.ComponentModel.ISupportInitialize).EndInit()
            CType(Me.uneNonTaxableIncome_ORP, System.ComponentModel.ISupportInitialize).EndInit()
            CType(Me.uneNonTaxableIncome_OP, System.ComponentModel.ISupportInitialize).EndInit()
            CType(Me.uneNetTaxableIncome_ORP, System.ComponentModel.ISupportInitialize).EndInit()
            CType(Me.uneNetTaxableIncome_OP, System.ComponentModel.ISupportInitialize).EndInit()
            Me.pnlN2.ResumeLayout(False)
            Me.pnlN2.PerformLayout()
            CType(Me.uneMandatoryUnionDues_ORP, System.ComponentModel.ISupportInitialize).EndInit()
            CType(Me.unePriorChildSupportOrders_ORP, System.ComponentModel.ISupportInitialize).EndInit()
            CType(Me.uneIncometaxWithheld_ORP, System.ComponentModel.ISupportInitialize).EndInit()
            CType(Me.uneAdjGrossTaxableInc_ORP, System.ComponentModel.ISupportInitialize).EndInit()
            CType(Me.uneAdjGrossTaxableInc_OP, System.ComponentModel.ISupportInitialize).EndInit()
            Me.pnlN6_N7.ResumeLayout(False)
            Me.pnlN6_N7.PerformLayout()
            CType(Me.unePerShareOfIncome_ORP, System.ComponentModel.ISupportInitialize).EndInit()
            CType(Me.unePerShareOfIncome_OP, System.ComponentModel.ISupportInitialize).EndInit()
            CType(Me.uneBasicChildSupport_Comb, System.ComponentModel.ISupportInitialize).EndInit()
            CType(Me.unePerShareOfIncome_Comb, System.ComponentModel.ISupportInitialize).EndInit()
            Me.pnlN13Notes.ResumeLayout(False)
            Me.pnlN13Notes.PerformLayout()
            CType(Me.uneParShareOfObligation_ORP, System.ComponentModel.ISupportInitialize).EndInit()
            CType(Me.uneParShareOfObligation_OP, System.ComponentModel.ISupportInitialize).EndInit()
            Me.pnlN8_N13.ResumeLayout(False)
            Me.pnlN8_N13.PerformLayout()
            CType(Me.uneGovnBenefits_Comb, System.ComponentModel.ISupportInitialize).EndInit()
            CType(Me.uneCourtApprovedExp_Comb, System.ComponentModel.ISupportInitialize).EndInit()
            CType(Me.uneUnreimbursedHealthExp_Comb, System.ComponentModel.ISupportInitialize).EndInit()
            CType(Me.uneChildShareInsPremium_Comb, System.ComponentModel.ISupportInitialize).EndInit()
            CType(Me.uneWorkRelatedChildCare_Comb, System.ComponentModel.ISupportInitialize).EndInit()
            CType(Me.uneTotalChildSupport_Comb, System.ComponentModel.ISupportInitialize).EndInit()
            Me.pnlHeading.ResumeLayout(False)
            Me.pnlHeading.PerformLayout()
            Me.pnlN1.ResumeLayout(False)
            Me.pnlN1.PerformLayout()
            Me.grpTaxMethod.ResumeLayout(False)
            Me.Panel3.ResumeLayout(False)
            Me.Panel3.PerformLayout()
            Me.Panel1.ResumeLayout(False)
            Me.Panel1.PerformLayout()
            CType(Me.uneAlimonyRecd_ORP, System.ComponentModel.ISupportInitialize).EndInit()
            CType(Me.uneAlimonyPaid_ORP, System.ComponentModel.ISupportInitialize).EndInit()
            CType(Me.uneMandatoryRetContributions_ORP, System.ComponentModel.ISupportInitialize).EndInit()
            CType(Me.uneGrossTaxableIncome_ORP, System.ComponentModel.ISupportInitialize).EndInit()
            CType(Me.uneGrossTaxableIncome_OP, System.ComponentModel.ISupportInitialize).EndInit()
            CType(Me.uneNumWitholdingAllowances_ORP, System.ComponentModel.ISupportInitialize).EndInit()
            CType(Me.uneNumWitholdingAllowances_OP, System.ComponentModel.ISupportInitialize).EndInit()
            Me.pnlNames.ResumeLayout(False)
            Me.pnlNames.PerformLayout()
            Me.ResumeLayout(False)

        End Sub

    End Class

End Namespace
