Imports Infragistics.Win.UltraWinGrid
Imports ElbeZa.CIS.BO
Imports ElbeZa.CIS.Data

Namespace Controls

    Partial Class Share
        Inherits System.Windows.Forms.UserControl

        'NOTE: The following procedure is required by the Windows Form Designer
        'It can be modified using the Windows Form Designer.  
        'Do not modify it using the code editor.
        <System.Diagnostics.DebuggerStepThrough()> _
        Private Sub InitializeComponent()
            Dim Appearance8 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
            Dim Appearance7 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
            Dim Appearance1 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
            Dim Appearance2 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
            Me.pnlN1 = New System.Windows.Forms.Panel
            Me.btnHelp = New System.Windows.Forms.Button
            Me.Label65 = New System.Windows.Forms.Label
            Me.chkCalc_NC = New System.Windows.Forms.CheckBox
            Me.chkCalc_C = New System.Windows.Forms.CheckBox
            Me.uneNumWitholdingAllowances_NC = New Infragistics.Win.UltraWinEditors.UltraNumericEditor
            Me.uneNumWitholdingAllowances_C = New Infragistics.Win.UltraWinEditors.UltraNumericEditor
            Me.grpTaxMethod = New System.Windows.Forms.GroupBox
            Me.Panel14 = New System.Windows.Forms.Panel
            Me.optTaxMethod_App9H_NC = New System.Windows.Forms.RadioButton
            Me.optTaxMethod_Circe_NC = New System.Windows.Forms.RadioButton
            Me.optTaxMethod_Other_NC = New System.Windows.Forms.RadioButton
            Me.Panel13 = New System.Windows.Forms.Panel
            Me.optTaxMethod_App9H_C = New System.Windows.Forms.RadioButton
            Me.optTaxMethod_Circe_C = New System.Windows.Forms.RadioButton
            Me.optTaxMethod_Other_C = New System.Windows.Forms.RadioButton
            Me.cboMaritalFilingStatus_C = New System.Windows.Forms.ComboBox
            Me.uneGrossTaxableIncome_NC = New Infragistics.Win.UltraWinEditors.UltraNumericEditor
            Me.uneGrossTaxableIncome_C = New Infragistics.Win.UltraWinEditors.UltraNumericEditor
            Me.lblNumWitholding = New System.Windows.Forms.Label
            Me.lblMaritalFilingStatus = New System.Windows.Forms.Label
            Me.lblGrossTaxableIncome = New System.Windows.Forms.Label
            Me.lbl1a = New System.Windows.Forms.Label
            Me.lbl1b = New System.Windows.Forms.Label
            Me.cboMaritalFilingStatus_NC = New System.Windows.Forms.ComboBox
            Me.lbl1c = New System.Windows.Forms.Label
            Me.uccMandatoryRetContributions_C = New CISCalcAmountCtl.ucCalcAmount
            Me.uccMandatoryRetContributions_NC = New CISCalcAmountCtl.ucCalcAmount
            Me.uccAlimonyPaid_C = New CISCalcAmountCtl.ucCalcAmount
            Me.uccAlimonyPaid_NC = New CISCalcAmountCtl.ucCalcAmount
            Me.Label7 = New System.Windows.Forms.Label
            Me.Label6 = New System.Windows.Forms.Label
            Me.Label5 = New System.Windows.Forms.Label
            Me.uccAlimonyRecd_C = New CISCalcAmountCtl.ucCalcAmount
            Me.uccAlimonyRecd_NC = New CISCalcAmountCtl.ucCalcAmount
            Me.btnN1 = New System.Windows.Forms.Button
            Me.pnlHeading = New System.Windows.Forms.Panel
            Me.lblCombinedHeading = New System.Windows.Forms.Label
            Me.lnlNonCustodial = New System.Windows.Forms.Label
            Me.lblCustodial = New System.Windows.Forms.Label
            Me.lblCustodialSep = New System.Windows.Forms.Label
            Me.lblNonCustodialSep = New System.Windows.Forms.Label
            Me.lblCombinedSep = New System.Windows.Forms.Label
            Me.Label1 = New System.Windows.Forms.Label
            Me.lblAllAmountsMustbeWeekly = New System.Windows.Forms.Label
            Me.pnlNames = New System.Windows.Forms.Panel
            Me.cboPlaintiffIs = New System.Windows.Forms.ComboBox
            Me.Label46 = New System.Windows.Forms.Label
            Me.Label38 = New System.Windows.Forms.Label
            Me.lblNumOfChildren = New System.Windows.Forms.Label
            Me.uneNumOfChildrenOver12 = New Infragistics.Win.UltraWinEditors.UltraNumericEditor
            Me.cboCounty = New System.Windows.Forms.ComboBox
            Me.txtDocketNo = New System.Windows.Forms.TextBox
            Me.lblDocketNo = New System.Windows.Forms.Label
            Me.uneNumOfChildren = New Infragistics.Win.UltraWinEditors.UltraNumericEditor
            Me.lblCounty = New System.Windows.Forms.Label
            Me.lblDocketNoSeparator = New System.Windows.Forms.Label
            Me.lblCountySeparator = New System.Windows.Forms.Label
            Me.lblNameSeparator = New System.Windows.Forms.Label
            Me.lblLast = New System.Windows.Forms.Label
            Me.lblMiddle = New System.Windows.Forms.Label
            Me.lblFirst = New System.Windows.Forms.Label
            Me.txtHusband_FirstName = New System.Windows.Forms.TextBox
            Me.lblFather = New System.Windows.Forms.Label
            Me.txtHusband_LastName = New System.Windows.Forms.TextBox
            Me.txtWife_LastName = New System.Windows.Forms.TextBox
            Me.txtHusband_MiddleName = New System.Windows.Forms.TextBox
            Me.txtWife_MiddleName = New System.Windows.Forms.TextBox
            Me.txtWife_FirstName = New System.Windows.Forms.TextBox
            Me.lblMother = New System.Windows.Forms.Label
            Me.optDefendant = New System.Windows.Forms.RadioButton
            Me.optPlaintiff = New System.Windows.Forms.RadioButton
            Me.lblCustodialParentIs = New System.Windows.Forms.Label
            Me.lblVs = New System.Windows.Forms.Label
            Me.Label23 = New System.Windows.Forms.Label
            Me.pnlN2 = New System.Windows.Forms.Panel
            Me.Label43 = New System.Windows.Forms.Label
            Me.uneOtherDepDeductions_NC = New Infragistics.Win.UltraWinEditors.UltraNumericEditor
            Me.uneOtherDepDeductions_C = New Infragistics.Win.UltraWinEditors.UltraNumericEditor
            Me.Label11 = New System.Windows.Forms.Label
            Me.Label10 = New System.Windows.Forms.Label
            Me.Label9 = New System.Windows.Forms.Label
            Me.Label8 = New System.Windows.Forms.Label
            Me.uneAdjGrossTaxableInc_NC = New Infragistics.Win.UltraWinEditors.UltraNumericEditor
            Me.uneAdjGrossTaxableInc_C = New Infragistics.Win.UltraWinEditors.UltraNumericEditor
            Me.btnN2_NCP_ODD = New System.Windows.Forms.Button
            Me.btnN2_CP_ODD = New System.Windows.Forms.Button
            Me.uccMandatoryUnionDues_NC = New CISCalcAmountCtl.ucCalcAmount
            Me.uccMandatoryUnionDues_C = New CISCalcAmountCtl.ucCalcAmount
            Me.uccPriorChildSupportOrders_NC = New CISCalcAmountCtl.ucCalcAmount
            Me.uccPriorChildSupportOrders_C = New CISCalcAmountCtl.ucCalcAmount
            Me.uccIncometaxWithheld_NC = New CISCalcAmountCtl.ucCalcAmount
            Me.uccIncometaxWithheld_C = New CISCalcAmountCtl.ucCalcAmount
            Me.lbl2d = New System.Windows.Forms.Label
            Me.lbl2 = New System.Windows.Forms.Label
            Me.lbl2c = New System.Windows.Forms.Label
            Me.lbl2b = New System.Windows.Forms.Label
            Me.lbl2a = New System.Windows.Forms.Label
            Me.pnlN3_N5 = New System.Windows.Forms.Panel
            Me.Label12 = New System.Windows.Forms.Label
            Me.uneNetIncome_Comb = New Infragistics.Win.UltraWinEditors.UltraNumericEditor
            Me.uneNetIncome_NC = New Infragistics.Win.UltraWinEditors.UltraNumericEditor
            Me.uneNetIncome_C = New Infragistics.Win.UltraWinEditors.UltraNumericEditor
            Me.uneNonTaxableIncome_NC = New Infragistics.Win.UltraWinEditors.UltraNumericEditor
            Me.uneNonTaxableIncome_C = New Infragistics.Win.UltraWinEditors.UltraNumericEditor
            Me.uneNetTaxableIncome_NC = New Infragistics.Win.UltraWinEditors.UltraNumericEditor
            Me.uneNetTaxableIncome_C = New Infragistics.Win.UltraWinEditors.UltraNumericEditor
            Me.txtNonTaxableIncome_Desc = New System.Windows.Forms.TextBox
            Me.btnN4 = New System.Windows.Forms.Button
            Me.lbl5 = New System.Windows.Forms.Label
            Me.lbl3 = New System.Windows.Forms.Label
            Me.lbl4 = New System.Windows.Forms.Label
            Me.pnlN6_N7 = New System.Windows.Forms.Panel
            Me.unePerShareOfIncome_NC = New Infragistics.Win.UltraWinEditors.UltraCurrencyEditor
            Me.unePerShareOfIncome_C = New Infragistics.Win.UltraWinEditors.UltraCurrencyEditor
            Me.Label42 = New System.Windows.Forms.Label
            Me.Label41 = New System.Windows.Forms.Label
            Me.Label40 = New System.Windows.Forms.Label
            Me.unePerShareOfIncome_Comb = New Infragistics.Win.UltraWinEditors.UltraNumericEditor
            Me.lbl6 = New System.Windows.Forms.Label
            Me.pnlN8_N13 = New System.Windows.Forms.Panel
            Me.GroupBox1 = New System.Windows.Forms.GroupBox
            Me.PictureBox2 = New System.Windows.Forms.PictureBox
            Me.PictureBox1 = New System.Windows.Forms.PictureBox
            Me.Label45 = New System.Windows.Forms.Label
            Me.Label44 = New System.Windows.Forms.Label
            Me.uneWorkRelatedChildCare_Comb = New Infragistics.Win.UltraWinEditors.UltraNumericEditor
            Me.uneChildShareInsPremium_Comb = New Infragistics.Win.UltraWinEditors.UltraNumericEditor
            Me.uneUnReimbursedExp_Comb = New Infragistics.Win.UltraWinEditors.UltraNumericEditor
            Me.uneCourtApprovedExp_Comb = New Infragistics.Win.UltraWinEditors.UltraNumericEditor
            Me.uneTotalSupplementalExp_Comb = New Infragistics.Win.UltraWinEditors.UltraNumericEditor
            Me.Label16 = New System.Windows.Forms.Label
            Me.Label15 = New System.Windows.Forms.Label
            Me.Label14 = New System.Windows.Forms.Label
            Me.btnHealthCare = New System.Windows.Forms.Button
            Me.btnLine8 = New System.Windows.Forms.Button
            Me.lbl13 = New System.Windows.Forms.Label
            Me.lbl11 = New System.Windows.Forms.Label
            Me.lbl10 = New System.Windows.Forms.Label
            Me.lbl9 = New System.Windows.Forms.Label
            Me.lbl8 = New System.Windows.Forms.Label
            Me.pnlN13Notes = New System.Windows.Forms.Panel
            Me.lbl13Notes = New System.Windows.Forms.Label
            Me.pnlN14_N18 = New System.Windows.Forms.Panel
            Me.Label36 = New System.Windows.Forms.Label
            Me.unePARSharedParentingVarExp_NC = New Infragistics.Win.UltraWinEditors.UltraNumericEditor
            Me.unePARShareOfSPChildSupAmt_NC = New Infragistics.Win.UltraWinEditors.UltraNumericEditor
            Me.uneGovtBenefits_Comb = New Infragistics.Win.UltraWinEditors.UltraNumericEditor
            Me.uneSharedParentingChildSupAmt_Comb = New Infragistics.Win.UltraWinEditors.UltraNumericEditor
            Me.unePARSharedParentingFixedExp_NC = New Infragistics.Win.UltraWinEditors.UltraNumericEditor
            Me.lbl14 = New System.Windows.Forms.Label
            Me.lbl18 = New System.Windows.Forms.Label
            Me.lbl17 = New System.Windows.Forms.Label
            Me.lbl16 = New System.Windows.Forms.Label
            Me.lbl15 = New System.Windows.Forms.Label
            Me.pnlN19_N20 = New System.Windows.Forms.Panel
            Me.unePerOvernights_C = New Infragistics.Win.UltraWinEditors.UltraCurrencyEditor
            Me.unePerOvernight_NC = New Infragistics.Win.UltraWinEditors.UltraCurrencyEditor
            Me.Label37 = New System.Windows.Forms.Label
            Me.Label24 = New System.Windows.Forms.Label
            Me.Label13 = New System.Windows.Forms.Label
            Me.Label2 = New System.Windows.Forms.Label
            Me.Label3 = New System.Windows.Forms.Label
            Me.uneNumOvernights_Comb = New Infragistics.Win.UltraWinEditors.UltraNumericEditor
            Me.uneNumOvernights_NC = New Infragistics.Win.UltraWinEditors.UltraNumericEditor
            Me.uneNumOvernights_C = New Infragistics.Win.UltraWinEditors.UltraNumericEditor
            Me.unePerOvernights_Comb = New Infragistics.Win.UltraWinEditors.UltraNumericEditor
            Me.pnlN21_N23 = New System.Windows.Forms.Panel
            Me.uneAdjChildSupportOrder_NC = New Infragistics.Win.UltraWinEditors.UltraNumericEditor
            Me.uneCSObligationsWithoutODD_NC = New Infragistics.Win.UltraWinEditors.UltraNumericEditor
            Me.uneCSObligationsWithODD_NC = New Infragistics.Win.UltraWinEditors.UltraNumericEditor
            Me.lbl23 = New System.Windows.Forms.Label
            Me.lbl22 = New System.Windows.Forms.Label
            Me.lbl21 = New System.Windows.Forms.Label
            Me.Label4 = New System.Windows.Forms.Label
            Me.pnlN24 = New System.Windows.Forms.Panel
            Me.uneSelfSupportReserveTest_NC = New Infragistics.Win.UltraWinEditors.UltraNumericEditor
            Me.uneSelfSupportReserveTest_C = New Infragistics.Win.UltraWinEditors.UltraNumericEditor
            Me.lbl24 = New System.Windows.Forms.Label
            Me.Panel1 = New System.Windows.Forms.Panel
            Me.uneMaxChildSupportObligation_NC = New Infragistics.Win.UltraWinEditors.UltraNumericEditor
            Me.uneMaxChildSupportObligation_C = New Infragistics.Win.UltraWinEditors.UltraNumericEditor
            Me.lbl25 = New System.Windows.Forms.Label
            Me.Panel2 = New System.Windows.Forms.Panel
            Me.uneChildSupportOrder_NC = New Infragistics.Win.UltraWinEditors.UltraNumericEditor
            Me.uneChildSupportOrder_C = New Infragistics.Win.UltraWinEditors.UltraNumericEditor
            Me.lbl26 = New System.Windows.Forms.Label
            Me.pnlPreparedBy = New System.Windows.Forms.Panel
            Me.dtpDate = New System.Windows.Forms.DateTimePicker
            Me.txtTitle = New System.Windows.Forms.TextBox
            Me.txtPreparedBy = New System.Windows.Forms.TextBox
            Me.TextBox4 = New System.Windows.Forms.TextBox
            Me.lblDate = New System.Windows.Forms.Label
            Me.lblTitle = New System.Windows.Forms.Label
            Me.lblPreparedBy = New System.Windows.Forms.Label
            Me.pnlComments = New System.Windows.Forms.Panel
            Me.chkAutoInsertOver12SAA = New System.Windows.Forms.CheckBox
            Me.uneParentTime_NC = New Infragistics.Win.UltraWinEditors.UltraCurrencyEditor
            Me.uneParentTime_C = New Infragistics.Win.UltraWinEditors.UltraCurrencyEditor
            Me.grpNonCustTaxes = New System.Windows.Forms.GroupBox
            Me.optNonCustTaxesOther = New System.Windows.Forms.RadioButton
            Me.optNonCustTaxesCirce = New System.Windows.Forms.RadioButton
            Me.optNonCustTaxesApp9H = New System.Windows.Forms.RadioButton
            Me.grpCustodialTaxes = New System.Windows.Forms.GroupBox
            Me.optCustTaxesOther = New System.Windows.Forms.RadioButton
            Me.optCustTaxesCirce = New System.Windows.Forms.RadioButton
            Me.optCustTaxesApp9H = New System.Windows.Forms.RadioButton
            Me.txtCourtApprovedExp = New System.Windows.Forms.TextBox
            Me.txtChildSupOrderGuideAward_Reason = New System.Windows.Forms.TextBox
            Me.uneChildSupportGuidelinesAward = New Infragistics.Win.UltraWinEditors.UltraNumericEditor
            Me.optChildSupportOrder_Was = New System.Windows.Forms.RadioButton
            Me.optChildSupportOrder_WasNot = New System.Windows.Forms.RadioButton
            Me.lblComments4 = New System.Windows.Forms.Label
            Me.uneNonCustNumAllowances = New Infragistics.Win.UltraWinEditors.UltraNumericEditor
            Me.uneCustNumAllowances = New Infragistics.Win.UltraWinEditors.UltraNumericEditor
            Me.lclComments1b = New System.Windows.Forms.Label
            Me.lblComments3 = New System.Windows.Forms.Label
            Me.lblComments2 = New System.Windows.Forms.Label
            Me.lblComments1 = New System.Windows.Forms.Label
            Me.lblComments6NonCustMarital = New System.Windows.Forms.Label
            Me.lblComments6NonCustNumAllowances = New System.Windows.Forms.Label
            Me.lblComments5NonCust_Per = New System.Windows.Forms.Label
            Me.lblComments6Marital = New System.Windows.Forms.Label
            Me.lblComments6NumAllowances = New System.Windows.Forms.Label
            Me.lblComments5Cust_Per = New System.Windows.Forms.Label
            Me.lblComments5NonCust = New System.Windows.Forms.Label
            Me.lblComments6 = New System.Windows.Forms.Label
            Me.lblComments5 = New System.Windows.Forms.Label
            Me.cboNonCustTaxMarital = New System.Windows.Forms.ComboBox
            Me.cboCustTaxMarital = New System.Windows.Forms.ComboBox
            Me.Panel4 = New System.Windows.Forms.Panel
            Me.lblCommentsHeading = New System.Windows.Forms.Label
            Me.Panel3 = New System.Windows.Forms.Panel
            Me.uneBasicChildSupport_Comb = New Infragistics.Win.UltraWinEditors.UltraNumericEditor
            Me.Label22 = New System.Windows.Forms.Label
            Me.pnlN15 = New System.Windows.Forms.Panel
            Me.unePARAdjustedSPChildSupAmt_NC = New Infragistics.Win.UltraWinEditors.UltraNumericEditor
            Me.Label18 = New System.Windows.Forms.Label
            Me.Panel5 = New System.Windows.Forms.Panel
            Me.unePARShareOfTotalSupplementalExp_NC = New Infragistics.Win.UltraWinEditors.UltraNumericEditor
            Me.Label17 = New System.Windows.Forms.Label
            Me.Panel6 = New System.Windows.Forms.Panel
            Me.uneChildCarePaid_NC = New Infragistics.Win.UltraWinEditors.UltraNumericEditor
            Me.uneHealthInsChildPaid_NC = New Infragistics.Win.UltraWinEditors.UltraNumericEditor
            Me.uneUnreimbursedHealthcarePaid_NC = New Infragistics.Win.UltraWinEditors.UltraNumericEditor
            Me.uneExtraordinaryExpPaid_NC = New Infragistics.Win.UltraWinEditors.UltraNumericEditor
            Me.unePARTotalSupplementalExp_NC = New Infragistics.Win.UltraWinEditors.UltraNumericEditor
            Me.Label25 = New System.Windows.Forms.Label
            Me.Label21 = New System.Windows.Forms.Label
            Me.Label20 = New System.Windows.Forms.Label
            Me.Label19 = New System.Windows.Forms.Label
            Me.Label26 = New System.Windows.Forms.Label
            Me.Label27 = New System.Windows.Forms.Label
            Me.Label28 = New System.Windows.Forms.Label
            Me.Label29 = New System.Windows.Forms.Label
            Me.Panel7 = New System.Windows.Forms.Panel
            Me.unePARNetSupplementalExp_NC = New Infragistics.Win.UltraWinEditors.UltraNumericEditor
            Me.Label30 = New System.Windows.Forms.Label
            Me.Panel8 = New System.Windows.Forms.Panel
            Me.unePARNetChildSupportObligation_NC = New Infragistics.Win.UltraWinEditors.UltraNumericEditor
            Me.Label31 = New System.Windows.Forms.Label
            Me.Panel9 = New System.Windows.Forms.Panel
            Me.uneCurrentPovertyGuideline_C = New Infragistics.Win.UltraWinEditors.UltraNumericEditor
            Me.Panel10 = New System.Windows.Forms.Panel
            Me.Label32 = New System.Windows.Forms.Label
            Me.Panel11 = New System.Windows.Forms.Panel
            Me.uccNetIncomeOfOthers = New CISCalcAmountCtl.ucCalcAmount
            Me.Label34 = New System.Windows.Forms.Label
            Me.Label33 = New System.Windows.Forms.Label
            Me.uneTotalInPPRHousehold = New Infragistics.Win.UltraWinEditors.UltraNumericEditor
            Me.Panel12 = New System.Windows.Forms.Panel
            Me.Label39 = New System.Windows.Forms.Label
            Me.unePPRThreshold = New Infragistics.Win.UltraWinEditors.UltraNumericEditor
            Me.unePPRAmt = New Infragistics.Win.UltraWinEditors.UltraNumericEditor
            Me.Label35 = New System.Windows.Forms.Label
            Me.Panel15 = New System.Windows.Forms.Panel
            Me.lblNotes = New System.Windows.Forms.Label
            Me.TextBox3 = New System.Windows.Forms.TextBox
            Me.txtNotes = New System.Windows.Forms.TextBox
            Me.pnlN1.SuspendLayout()
            CType(Me.uneNumWitholdingAllowances_NC, System.ComponentModel.ISupportInitialize).BeginInit()
            CType(Me.uneNumWitholdingAllowances_C, System.ComponentModel.ISupportInitialize).BeginInit()
            Me.grpTaxMethod.SuspendLayout()
            Me.Panel14.SuspendLayout()
            Me.Panel13.SuspendLayout()
            CType(Me.uneGrossTaxableIncome_NC, System.ComponentModel.ISupportInitialize).BeginInit()
            CType(Me.uneGrossTaxableIncome_C, System.ComponentModel.ISupportInitialize).BeginInit()
            Me.pnlHeading.SuspendLayout()
            Me.pnlNames.SuspendLayout()
            CType(Me.uneNumOfChildrenOver12, System.ComponentModel.ISupportInitialize).BeginInit()
            CType(Me.uneNumOfChildren, System.ComponentModel.ISupportInitialize).BeginInit()
            Me.pnlN2.SuspendLayout()
            CType(Me.uneOtherDepDeductions_NC, System.ComponentModel.ISupportInitialize).BeginInit()
            CType(Me.uneOtherDepDeductions_C, System.ComponentModel.ISupportInitialize).BeginInit()
            CType(Me.uneAdjGrossTaxableInc_NC, System.ComponentModel.ISupportInitialize).BeginInit()
            CType(Me.uneAdjGrossTaxableInc_C, System.ComponentModel.ISupportInitialize).BeginInit()
            Me.pnlN3_N5.SuspendLayout()
            CType(Me.uneNetIncome_Comb, System.ComponentModel.ISupportInitialize).BeginInit()
            CType(Me.uneNetIncome_NC, System.ComponentModel.ISupportInitialize).BeginInit()
            CType(Me.uneNetIncome_C, System.ComponentModel.ISupportInitialize).BeginInit()
            CType(Me.uneNonTaxableIncome_NC, System.ComponentModel.ISupportInitialize).BeginInit()
            CType(Me.uneNonTaxableIncome_C, System.ComponentModel.ISupportInitialize).BeginInit()
            CType(Me.uneNetTaxableIncome_NC, System.ComponentModel.ISupportInitialize).BeginInit()
            CType(Me.uneNetTaxableIncome_C, System.ComponentModel.ISupportInitialize).BeginInit()
            Me.pnlN6_N7.SuspendLayout()
            CType(Me.unePerShareOfIncome_NC, System.ComponentModel.ISupportInitialize).BeginInit()
            CType(Me.unePerShareOfIncome_C, System.ComponentModel.ISupportInitialize).BeginInit()
            CType(Me.unePerShareOfIncome_Comb, System.ComponentModel.ISupportInitialize).BeginInit()
            Me.pnlN8_N13.SuspendLayout()
            Me.GroupBox1.SuspendLayout()
            CType(Me.PictureBox2, System.ComponentModel.ISupportInitialize).BeginInit()
            CType(Me.PictureBox1, System.ComponentModel.ISupportInitialize).BeginInit()
            CType(Me.uneWorkRelatedChildCare_Comb, System.ComponentModel.ISupportInitialize).BeginInit()
            CType(Me.uneChildShareInsPremium_Comb, System.ComponentModel.ISupportInitialize).BeginInit()
            CType(Me.uneUnReimbursedExp_Comb, System.ComponentModel.ISupportInitialize).BeginInit()
            CType(Me.uneCourtApprovedExp_Comb, System.ComponentModel.ISupportInitialize).BeginInit()
            CType(Me.uneTotalSupplementalExp_Comb, System.ComponentModel.ISupportInitialize).BeginInit()
            Me.pnlN13Notes.SuspendLayout()
            Me.pnlN14_N18.SuspendLayout()
            CType(Me.unePARSharedParentingVarExp_NC, System.ComponentModel.ISupportInitialize).BeginInit()
            CType(Me.unePARShareOfSPChildSupAmt_NC, System.ComponentModel.ISupportInitialize).BeginInit()
            CType(Me.uneGovtBenefits_Comb, System.ComponentModel.ISupportInitialize).BeginInit()
            CType(Me.uneSharedParentingChildSupAmt_Comb, System.ComponentModel.ISupportInitialize).BeginInit()
            CType(Me.unePARSharedParentingFixedExp_NC, System.ComponentModel.ISupportInitialize).BeginInit()
            Me.pnlN19_N20.SuspendLayout()
            CType(Me.unePerOvernights_C, System.ComponentModel.ISupportInitialize).BeginInit()
            CType(Me.unePerOvernight_NC, System.ComponentModel.ISupportInitialize).BeginInit()
            CType(Me.uneNumOvernights_Comb, System.ComponentModel.ISupportInitialize).BeginInit()
            CType(Me.uneNumOvernights_NC, System.ComponentModel.ISupportInitialize).BeginInit()
            CType(Me.uneNumOvernights_C, System.ComponentModel.ISupportInitialize).BeginInit()
            CType(Me.unePerOvernights_Comb, System.ComponentModel.ISupportInitialize).BeginInit()
            Me.pnlN21_N23.SuspendLayout()
            CType(Me.uneAdjChildSupportOrder_NC, System.ComponentModel.ISupportInitialize).BeginInit()
            CType(Me.uneCSObligationsWithoutODD_NC, System.ComponentModel.ISupportInitialize).BeginInit()
            CType(Me.uneCSObligationsWithODD_NC, System.ComponentModel.ISupportInitialize).BeginInit()
            Me.pnlN24.SuspendLayout()
            CType(Me.uneSelfSupportReserveTest_NC, System.ComponentModel.ISupportInitialize).BeginInit()
            CType(Me.uneSelfSupportReserveTest_C, System.ComponentModel.ISupportInitialize).BeginInit()
            Me.Panel1.SuspendLayout()
            CType(Me.uneMaxChildSupportObligation_NC, System.ComponentModel.ISupportInitialize).BeginInit()
            CType(Me.uneMaxChildSupportObligation_C, System.ComponentModel.ISupportInitialize).BeginInit()
            Me.Panel2.SuspendLayout()
            CType(Me.uneChildSupportOrder_NC, System.ComponentModel.ISupportInitialize).BeginInit()
            CType(Me.uneChildSupportOrder_C, System.ComponentModel.ISupportInitialize).BeginInit()
            Me.pnlPreparedBy.SuspendLayout()
            Me.pnlComments.SuspendLayout()
            CType(Me.uneParentTime_NC, System.ComponentModel.ISupportInitialize).BeginInit()
            CType(Me.uneParentTime_C, System.ComponentModel.ISupportInitialize).BeginInit()
            Me.grpNonCustTaxes.SuspendLayout()
            Me.grpCustodialTaxes.SuspendLayout()
            CType(Me.uneChildSupportGuidelinesAward, System.ComponentModel.ISupportInitialize).BeginInit()
            CType(Me.uneNonCustNumAllowances, System.ComponentModel.ISupportInitialize).BeginInit()
            CType(Me.uneCustNumAllowances, System.ComponentModel.ISupportInitialize).BeginInit()
            Me.Panel4.SuspendLayout()
            Me.Panel3.SuspendLayout()
            CType(Me.uneBasicChildSupport_Comb, System.ComponentModel.ISupportInitialize).BeginInit()
            Me.pnlN15.SuspendLayout()
            CType(Me.unePARAdjustedSPChildSupAmt_NC, System.ComponentModel.ISupportInitialize).BeginInit()
            Me.Panel5.SuspendLayout()
            CType(Me.unePARShareOfTotalSupplementalExp_NC, System.ComponentModel.ISupportInitialize).BeginInit()
            Me.Panel6.SuspendLayout()
            CType(Me.uneChildCarePaid_NC, System.ComponentModel.ISupportInitialize).BeginInit()
            CType(Me.uneHealthInsChildPaid_NC, System.ComponentModel.ISupportInitialize).BeginInit()
            CType(Me.uneUnreimbursedHealthcarePaid_NC, System.ComponentModel.ISupportInitialize).BeginInit()
            CType(Me.uneExtraordinaryExpPaid_NC, System.ComponentModel.ISupportInitialize).BeginInit()
            CType(Me.unePARTotalSupplementalExp_NC, System.ComponentModel.ISupportInitialize).BeginInit()
            Me.Panel7.SuspendLayout()
            CType(Me.unePARNetSupplementalExp_NC, System.ComponentModel.ISupportInitialize).BeginInit()
            Me.Panel8.SuspendLayout()
            CType(Me.unePARNetChildSupportObligation_NC, System.ComponentModel.ISupportInitialize).BeginInit()
            Me.Panel9.SuspendLayout()
            CType(Me.uneCurrentPovertyGuideline_C, System.ComponentModel.ISupportInitialize).BeginInit()
            Me.Panel10.SuspendLayout()
            Me.Panel11.SuspendLayout()
            CType(Me.uneTotalInPPRHousehold, System.ComponentModel.ISupportInitialize).BeginInit()
            Me.Panel12.SuspendLayout()
            CType(Me.unePPRThreshold, System.ComponentModel.ISupportInitialize).BeginInit()
            CType(Me.unePPRAmt, System.ComponentModel.ISupportInitialize).BeginInit()
            Me.Panel15.SuspendLayout()
            Me.SuspendLayout()
            '
            'pnlN1
            '
            Me.pnlN1.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
            Me.pnlN1.Controls.Add(Me.btnHelp)
            Me.pnlN1.Controls.Add(Me.Label65)
            Me.pnlN1.Controls.Add(Me.chkCalc_NC)
            Me.pnlN1.Controls.Add(Me.chkCalc_C)
            Me.pnlN1.Controls.Add(Me.uneNumWitholdingAllowances_NC)
            Me.pnlN1.Controls.Add(Me.uneNumWitholdingAllowances_C)
            Me.pnlN1.Controls.Add(Me.grpTaxMethod)
            Me.pnlN1.Controls.Add(Me.cboMaritalFilingStatus_C)
            Me.pnlN1.Controls.Add(Me.uneGrossTaxableIncome_NC)
            Me.pnlN1.Controls.Add(Me.uneGrossTaxableIncome_C)
            Me.pnlN1.Controls.Add(Me.lblNumWitholding)
            Me.pnlN1.Controls.Add(Me.lblMaritalFilingStatus)
            Me.pnlN1.Controls.Add(Me.lblGrossTaxableIncome)
            Me.pnlN1.Controls.Add(Me.lbl1a)
            Me.pnlN1.Controls.Add(Me.lbl1b)
            Me.pnlN1.Controls.Add(Me.cboMaritalFilingStatus_NC)
            Me.pnlN1.Controls.Add(Me.lbl1c)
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
            Me.pnlN1.Location = New System.Drawing.Point(0, 232)
            Me.pnlN1.Name = "pnlN1"
            Me.pnlN1.Size = New System.Drawing.Size(777, 260)
            Me.pnlN1.TabIndex = 3
            '
            'btnHelp
            '
            Me.btnHelp.Location = New System.Drawing.Point(738, 24)
            Me.btnHelp.Name = "btnHelp"
            Me.btnHelp.Size = New System.Drawing.Size(20, 20)
            Me.btnHelp.TabIndex = 27
            Me.btnHelp.TabStop = False
            Me.btnHelp.Text = "?"
            Me.btnHelp.UseVisualStyleBackColor = True
            '
            'Label65
            '
            Me.Label65.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
            Me.Label65.ForeColor = System.Drawing.Color.Blue
            Me.Label65.Location = New System.Drawing.Point(641, 3)
            Me.Label65.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
            Me.Label65.Name = "Label65"
            Me.Label65.Size = New System.Drawing.Size(124, 32)
            Me.Label65.TabIndex = 26
            Me.Label65.Text = "To override allowances, uncheck Calc box."
            '
            'chkCalc_NC
            '
            Me.chkCalc_NC.AutoSize = True
            Me.chkCalc_NC.Location = New System.Drawing.Point(585, 5)
            Me.chkCalc_NC.Name = "chkCalc_NC"
            Me.chkCalc_NC.Size = New System.Drawing.Size(51, 19)
            Me.chkCalc_NC.TabIndex = 4
            Me.chkCalc_NC.Text = "Calc"
            Me.chkCalc_NC.UseVisualStyleBackColor = True
            '
            'chkCalc_C
            '
            Me.chkCalc_C.AutoSize = True
            Me.chkCalc_C.Location = New System.Drawing.Point(435, 6)
            Me.chkCalc_C.Name = "chkCalc_C"
            Me.chkCalc_C.Size = New System.Drawing.Size(51, 19)
            Me.chkCalc_C.TabIndex = 2
            Me.chkCalc_C.Text = "Calc"
            Me.chkCalc_C.UseVisualStyleBackColor = True
            '
            'uneNumWitholdingAllowances_NC
            '
            Appearance8.BackColor = System.Drawing.Color.White
            Me.uneNumWitholdingAllowances_NC.Appearance = Appearance8
            Me.uneNumWitholdingAllowances_NC.BackColor = System.Drawing.Color.White
            Me.uneNumWitholdingAllowances_NC.Font = New System.Drawing.Font("Courier New", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
            Me.uneNumWitholdingAllowances_NC.FormatString = "#,##0;-#,##0"
            Me.uneNumWitholdingAllowances_NC.Location = New System.Drawing.Point(537, 4)
            Me.uneNumWitholdingAllowances_NC.MaskInput = "nnn"
            Me.uneNumWitholdingAllowances_NC.Name = "uneNumWitholdingAllowances_NC"
            Me.uneNumWitholdingAllowances_NC.Nullable = True
            Me.uneNumWitholdingAllowances_NC.PromptChar = Global.Microsoft.VisualBasic.ChrW(32)
            Me.uneNumWitholdingAllowances_NC.Size = New System.Drawing.Size(42, 23)
            Me.uneNumWitholdingAllowances_NC.SpinButtonAlignment = Infragistics.Win.ButtonAlignment.Left
            Me.uneNumWitholdingAllowances_NC.TabIndex = 3
            Me.uneNumWitholdingAllowances_NC.TabNavigation = Infragistics.Win.UltraWinMaskedEdit.MaskedEditTabNavigation.NextControl
            Me.uneNumWitholdingAllowances_NC.Value = Nothing
            '
            'uneNumWitholdingAllowances_C
            '
            Appearance7.BackColor = System.Drawing.Color.White
            Me.uneNumWitholdingAllowances_C.Appearance = Appearance7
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
            '
            'grpTaxMethod
            '
            Me.grpTaxMethod.Controls.Add(Me.Panel14)
            Me.grpTaxMethod.Controls.Add(Me.Panel13)
            Me.grpTaxMethod.Location = New System.Drawing.Point(3, 60)
            Me.grpTaxMethod.Name = "grpTaxMethod"
            Me.grpTaxMethod.Size = New System.Drawing.Size(630, 73)
            Me.grpTaxMethod.TabIndex = 8
            Me.grpTaxMethod.TabStop = False
            Me.grpTaxMethod.Text = "Tax Method"
            '
            'Panel14
            '
            Me.Panel14.Controls.Add(Me.optTaxMethod_App9H_NC)
            Me.Panel14.Controls.Add(Me.optTaxMethod_Circe_NC)
            Me.Panel14.Controls.Add(Me.optTaxMethod_Other_NC)
            Me.Panel14.Location = New System.Drawing.Point(517, 10)
            Me.Panel14.Name = "Panel14"
            Me.Panel14.Size = New System.Drawing.Size(103, 63)
            Me.Panel14.TabIndex = 1
            '
            'optTaxMethod_App9H_NC
            '
            Me.optTaxMethod_App9H_NC.AutoSize = True
            Me.optTaxMethod_App9H_NC.Location = New System.Drawing.Point(23, 0)
            Me.optTaxMethod_App9H_NC.Margin = New System.Windows.Forms.Padding(4)
            Me.optTaxMethod_App9H_NC.Name = "optTaxMethod_App9H_NC"
            Me.optTaxMethod_App9H_NC.Size = New System.Drawing.Size(73, 19)
            Me.optTaxMethod_App9H_NC.TabIndex = 0
            Me.optTaxMethod_App9H_NC.TabStop = True
            Me.optTaxMethod_App9H_NC.Text = "App IX-H"
            Me.optTaxMethod_App9H_NC.UseVisualStyleBackColor = True
            '
            'optTaxMethod_Circe_NC
            '
            Me.optTaxMethod_Circe_NC.AutoSize = True
            Me.optTaxMethod_Circe_NC.Location = New System.Drawing.Point(23, 22)
            Me.optTaxMethod_Circe_NC.Margin = New System.Windows.Forms.Padding(4)
            Me.optTaxMethod_Circe_NC.Name = "optTaxMethod_Circe_NC"
            Me.optTaxMethod_Circe_NC.Size = New System.Drawing.Size(59, 19)
            Me.optTaxMethod_Circe_NC.TabIndex = 1
            Me.optTaxMethod_Circe_NC.TabStop = True
            Me.optTaxMethod_Circe_NC.Text = "Circ-E"
            Me.optTaxMethod_Circe_NC.UseVisualStyleBackColor = True
            '
            'optTaxMethod_Other_NC
            '
            Me.optTaxMethod_Other_NC.AutoSize = True
            Me.optTaxMethod_Other_NC.Location = New System.Drawing.Point(23, 44)
            Me.optTaxMethod_Other_NC.Margin = New System.Windows.Forms.Padding(4)
            Me.optTaxMethod_Other_NC.Name = "optTaxMethod_Other_NC"
            Me.optTaxMethod_Other_NC.Size = New System.Drawing.Size(57, 19)
            Me.optTaxMethod_Other_NC.TabIndex = 2
            Me.optTaxMethod_Other_NC.TabStop = True
            Me.optTaxMethod_Other_NC.Text = "Other"
            Me.optTaxMethod_Other_NC.UseVisualStyleBackColor = True
            '
            'Panel13
            '
            Me.Panel13.Controls.Add(Me.optTaxMethod_App9H_C)
            Me.Panel13.Controls.Add(Me.optTaxMethod_Circe_C)
            Me.Panel13.Controls.Add(Me.optTaxMethod_Other_C)
            Me.Panel13.Location = New System.Drawing.Point(386, 10)
            Me.Panel13.Name = "Panel13"
            Me.Panel13.Size = New System.Drawing.Size(97, 64)
            Me.Panel13.TabIndex = 0
            '
            'optTaxMethod_App9H_C
            '
            Me.optTaxMethod_App9H_C.AutoSize = True
            Me.optTaxMethod_App9H_C.Location = New System.Drawing.Point(9, 0)
            Me.optTaxMethod_App9H_C.Margin = New System.Windows.Forms.Padding(4)
            Me.optTaxMethod_App9H_C.Name = "optTaxMethod_App9H_C"
            Me.optTaxMethod_App9H_C.Size = New System.Drawing.Size(73, 19)
            Me.optTaxMethod_App9H_C.TabIndex = 0
            Me.optTaxMethod_App9H_C.TabStop = True
            Me.optTaxMethod_App9H_C.Text = "App IX-H"
            Me.optTaxMethod_App9H_C.UseVisualStyleBackColor = True
            '
            'optTaxMethod_Circe_C
            '
            Me.optTaxMethod_Circe_C.AutoSize = True
            Me.optTaxMethod_Circe_C.Location = New System.Drawing.Point(9, 22)
            Me.optTaxMethod_Circe_C.Margin = New System.Windows.Forms.Padding(4)
            Me.optTaxMethod_Circe_C.Name = "optTaxMethod_Circe_C"
            Me.optTaxMethod_Circe_C.Size = New System.Drawing.Size(59, 19)
            Me.optTaxMethod_Circe_C.TabIndex = 1
            Me.optTaxMethod_Circe_C.TabStop = True
            Me.optTaxMethod_Circe_C.Text = "Circ-E"
            Me.optTaxMethod_Circe_C.UseVisualStyleBackColor = True
            '
            'optTaxMethod_Other_C
            '
            Me.optTaxMethod_Other_C.AutoSize = True
            Me.optTaxMethod_Other_C.Location = New System.Drawing.Point(9, 44)
            Me.optTaxMethod_Other_C.Margin = New System.Windows.Forms.Padding(4)
            Me.optTaxMethod_Other_C.Name = "optTaxMethod_Other_C"
            Me.optTaxMethod_Other_C.Size = New System.Drawing.Size(57, 19)
            Me.optTaxMethod_Other_C.TabIndex = 2
            Me.optTaxMethod_Other_C.TabStop = True
            Me.optTaxMethod_Other_C.Text = "Other"
            Me.optTaxMethod_Other_C.UseVisualStyleBackColor = True
            '
            'cboMaritalFilingStatus_C
            '
            Me.cboMaritalFilingStatus_C.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
            Me.cboMaritalFilingStatus_C.Font = New System.Drawing.Font("Courier New", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
            Me.cboMaritalFilingStatus_C.FormattingEnabled = True
            Me.cboMaritalFilingStatus_C.Location = New System.Drawing.Point(366, 33)
            Me.cboMaritalFilingStatus_C.Name = "cboMaritalFilingStatus_C"
            Me.cboMaritalFilingStatus_C.Size = New System.Drawing.Size(120, 23)
            Me.cboMaritalFilingStatus_C.TabIndex = 6
            '
            'uneGrossTaxableIncome_NC
            '
            Appearance1.BackColor = System.Drawing.Color.Red
            Appearance1.BackColorDisabled = System.Drawing.Color.Red
            Appearance1.FontData.BoldAsString = "False"
            Appearance1.FontData.Name = "Courier New"
            Appearance1.ForeColorDisabled = System.Drawing.Color.White
            Me.uneGrossTaxableIncome_NC.Appearance = Appearance1
            Me.uneGrossTaxableIncome_NC.BackColor = System.Drawing.Color.Red
            Me.uneGrossTaxableIncome_NC.Enabled = False
            Me.uneGrossTaxableIncome_NC.Font = New System.Drawing.Font("Courier New", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
            Me.uneGrossTaxableIncome_NC.FormatString = "#,##0;-#,##0"
            Me.uneGrossTaxableIncome_NC.Location = New System.Drawing.Point(537, 140)
            Me.uneGrossTaxableIncome_NC.MaskInput = "-nnn,nnn,nnn"
            Me.uneGrossTaxableIncome_NC.Name = "uneGrossTaxableIncome_NC"
            Me.uneGrossTaxableIncome_NC.Nullable = True
            Me.uneGrossTaxableIncome_NC.PromptChar = Global.Microsoft.VisualBasic.ChrW(32)
            Me.uneGrossTaxableIncome_NC.Size = New System.Drawing.Size(80, 23)
            Me.uneGrossTaxableIncome_NC.SpinButtonAlignment = Infragistics.Win.ButtonAlignment.Left
            Me.uneGrossTaxableIncome_NC.TabIndex = 21
            Me.uneGrossTaxableIncome_NC.TabNavigation = Infragistics.Win.UltraWinMaskedEdit.MaskedEditTabNavigation.NextControl
            Me.uneGrossTaxableIncome_NC.Value = Nothing
            '
            'uneGrossTaxableIncome_C
            '
            Appearance2.BackColor = System.Drawing.Color.Red
            Appearance2.BackColorDisabled = System.Drawing.Color.Red
            Appearance2.FontData.BoldAsString = "False"
            Appearance2.FontData.Name = "Courier New"
            Appearance2.ForeColorDisabled = System.Drawing.Color.White
            Me.uneGrossTaxableIncome_C.Appearance = Appearance2
            Me.uneGrossTaxableIncome_C.BackColor = System.Drawing.Color.Red
            Me.uneGrossTaxableIncome_C.Enabled = False
            Me.uneGrossTaxableIncome_C.Font = New System.Drawing.Font("Courier New", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
            Me.uneGrossTaxableIncome_C.FormatString = "#,##0;-#,##0"
            Me.uneGrossTaxableIncome_C.Location = New System.Drawing.Point(389, 140)
            Me.uneGrossTaxableIncome_C.MaskInput = "-nnn,nnn,nnn"
            Me.uneGrossTaxableIncome_C.Name = "uneGrossTaxableIncome_C"
            Me.uneGrossTaxableIncome_C.Nullable = True
            Me.uneGrossTaxableIncome_C.PromptChar = Global.Microsoft.VisualBasic.ChrW(32)
            Me.uneGrossTaxableIncome_C.Size = New System.Drawing.Size(80, 23)
            Me.uneGrossTaxableIncome_C.SpinButtonAlignment = Infragistics.Win.ButtonAlignment.Left
            Me.uneGrossTaxableIncome_C.TabIndex = 11
            Me.uneGrossTaxableIncome_C.TabNavigation = Infragistics.Win.UltraWinMaskedEdit.MaskedEditTabNavigation.NextControl
            Me.uneGrossTaxableIncome_C.Value = Nothing
            '
            'lblNumWitholding
            '
            Me.lblNumWitholding.AutoSize = True
            Me.lblNumWitholding.Location = New System.Drawing.Point(3, 2)
            Me.lblNumWitholding.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
            Me.lblNumWitholding.Name = "lblNumWitholding"
            Me.lblNumWitholding.Size = New System.Drawing.Size(188, 15)
            Me.lblNumWitholding.TabIndex = 0
            Me.lblNumWitholding.Text = "Number withholding allowances"
            '
            'lblMaritalFilingStatus
            '
            Me.lblMaritalFilingStatus.AutoSize = True
            Me.lblMaritalFilingStatus.Location = New System.Drawing.Point(3, 36)
            Me.lblMaritalFilingStatus.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
            Me.lblMaritalFilingStatus.Name = "lblMaritalFilingStatus"
            Me.lblMaritalFilingStatus.Size = New System.Drawing.Size(115, 15)
            Me.lblMaritalFilingStatus.TabIndex = 5
            Me.lblMaritalFilingStatus.Text = "Marital filing status"
            '
            'lblGrossTaxableIncome
            '
            Me.lblGrossTaxableIncome.AutoSize = True
            Me.lblGrossTaxableIncome.Location = New System.Drawing.Point(28, 144)
            Me.lblGrossTaxableIncome.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
            Me.lblGrossTaxableIncome.Name = "lblGrossTaxableIncome"
            Me.lblGrossTaxableIncome.Size = New System.Drawing.Size(134, 15)
            Me.lblGrossTaxableIncome.TabIndex = 10
            Me.lblGrossTaxableIncome.Text = "Gross Taxable Income"
            '
            'lbl1a
            '
            Me.lbl1a.AutoSize = True
            Me.lbl1a.Location = New System.Drawing.Point(17, 172)
            Me.lbl1a.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
            Me.lbl1a.Name = "lbl1a"
            Me.lbl1a.Size = New System.Drawing.Size(286, 15)
            Me.lbl1a.TabIndex = 12
            Me.lbl1a.Text = "1a. Mandatory Retirement Contributions (non-tax)"
            '
            'lbl1b
            '
            Me.lbl1b.AutoSize = True
            Me.lbl1b.Location = New System.Drawing.Point(17, 202)
            Me.lbl1b.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
            Me.lbl1b.Name = "lbl1b"
            Me.lbl1b.Size = New System.Drawing.Size(302, 15)
            Me.lbl1b.TabIndex = 15
            Me.lbl1b.Text = "1b. Alimony Paid (Current and/or Past Relationships)"
            '
            'cboMaritalFilingStatus_NC
            '
            Me.cboMaritalFilingStatus_NC.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
            Me.cboMaritalFilingStatus_NC.Font = New System.Drawing.Font("Courier New", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
            Me.cboMaritalFilingStatus_NC.FormattingEnabled = True
            Me.cboMaritalFilingStatus_NC.Location = New System.Drawing.Point(512, 33)
            Me.cboMaritalFilingStatus_NC.Name = "cboMaritalFilingStatus_NC"
            Me.cboMaritalFilingStatus_NC.Size = New System.Drawing.Size(120, 23)
            Me.cboMaritalFilingStatus_NC.TabIndex = 7
            '
            'lbl1c
            '
            Me.lbl1c.AutoSize = True
            Me.lbl1c.Location = New System.Drawing.Point(17, 232)
            Me.lbl1c.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
            Me.lbl1c.Name = "lbl1c"
            Me.lbl1c.Size = New System.Drawing.Size(329, 15)
            Me.lbl1c.TabIndex = 18
            Me.lbl1c.Text = "1c. Alimony Received (Current and/or Past Relationships)"
            '
            'uccMandatoryRetContributions_C
            '
            Me.uccMandatoryRetContributions_C.BackColor = System.Drawing.Color.Transparent
            Me.uccMandatoryRetContributions_C.Location = New System.Drawing.Point(364, 167)
            Me.uccMandatoryRetContributions_C.Name = "uccMandatoryRetContributions_C"
            Me.uccMandatoryRetContributions_C.ShowCalc = True
            Me.uccMandatoryRetContributions_C.ShowHelp = True
            Me.uccMandatoryRetContributions_C.Size = New System.Drawing.Size(128, 32)
            Me.uccMandatoryRetContributions_C.TabIndex = 14
            '
            'uccMandatoryRetContributions_NC
            '
            Me.uccMandatoryRetContributions_NC.BackColor = System.Drawing.Color.Transparent
            Me.uccMandatoryRetContributions_NC.Location = New System.Drawing.Point(512, 167)
            Me.uccMandatoryRetContributions_NC.Name = "uccMandatoryRetContributions_NC"
            Me.uccMandatoryRetContributions_NC.ShowCalc = True
            Me.uccMandatoryRetContributions_NC.ShowHelp = True
            Me.uccMandatoryRetContributions_NC.Size = New System.Drawing.Size(128, 32)
            Me.uccMandatoryRetContributions_NC.TabIndex = 22
            '
            'uccAlimonyPaid_C
            '
            Me.uccAlimonyPaid_C.BackColor = System.Drawing.Color.Transparent
            Me.uccAlimonyPaid_C.Location = New System.Drawing.Point(364, 197)
            Me.uccAlimonyPaid_C.Name = "uccAlimonyPaid_C"
            Me.uccAlimonyPaid_C.ShowCalc = True
            Me.uccAlimonyPaid_C.ShowHelp = True
            Me.uccAlimonyPaid_C.Size = New System.Drawing.Size(128, 32)
            Me.uccAlimonyPaid_C.TabIndex = 17
            '
            'uccAlimonyPaid_NC
            '
            Me.uccAlimonyPaid_NC.BackColor = System.Drawing.Color.Transparent
            Me.uccAlimonyPaid_NC.Location = New System.Drawing.Point(512, 197)
            Me.uccAlimonyPaid_NC.Name = "uccAlimonyPaid_NC"
            Me.uccAlimonyPaid_NC.ShowCalc = True
            Me.uccAlimonyPaid_NC.ShowHelp = True
            Me.uccAlimonyPaid_NC.Size = New System.Drawing.Size(128, 32)
            Me.uccAlimonyPaid_NC.TabIndex = 23
            '
            'Label7
            '
            Me.Label7.AutoSize = True
            Me.Label7.Location = New System.Drawing.Point(343, 232)
            Me.Label7.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
            Me.Label7.Name = "Label7"
            Me.Label7.Size = New System.Drawing.Size(22, 15)
            Me.Label7.TabIndex = 19
            Me.Label7.Text = "(+)"
            '
            'Label6
            '
            Me.Label6.AutoSize = True
            Me.Label6.Location = New System.Drawing.Point(346, 202)
            Me.Label6.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
            Me.Label6.Name = "Label6"
            Me.Label6.Size = New System.Drawing.Size(19, 15)
            Me.Label6.TabIndex = 16
            Me.Label6.Text = "(-)"
            '
            'Label5
            '
            Me.Label5.AutoSize = True
            Me.Label5.Location = New System.Drawing.Point(346, 173)
            Me.Label5.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
            Me.Label5.Name = "Label5"
            Me.Label5.Size = New System.Drawing.Size(19, 15)
            Me.Label5.TabIndex = 13
            Me.Label5.Text = "(-)"
            '
            'uccAlimonyRecd_C
            '
            Me.uccAlimonyRecd_C.BackColor = System.Drawing.Color.Transparent
            Me.uccAlimonyRecd_C.Location = New System.Drawing.Point(364, 227)
            Me.uccAlimonyRecd_C.Name = "uccAlimonyRecd_C"
            Me.uccAlimonyRecd_C.ShowCalc = True
            Me.uccAlimonyRecd_C.ShowHelp = True
            Me.uccAlimonyRecd_C.Size = New System.Drawing.Size(128, 32)
            Me.uccAlimonyRecd_C.TabIndex = 20
            '
            'uccAlimonyRecd_NC
            '
            Me.uccAlimonyRecd_NC.BackColor = System.Drawing.Color.Transparent
            Me.uccAlimonyRecd_NC.Location = New System.Drawing.Point(512, 227)
            Me.uccAlimonyRecd_NC.Name = "uccAlimonyRecd_NC"
            Me.uccAlimonyRecd_NC.ShowCalc = True
            Me.uccAlimonyRecd_NC.ShowHelp = True
            Me.uccAlimonyRecd_NC.Size = New System.Drawing.Size(128, 32)
            Me.uccAlimonyRecd_NC.TabIndex = 24
            '
            'btnN1
            '
            Me.btnN1.BackColor = System.Drawing.Color.LightSkyBlue
            Me.btnN1.Location = New System.Drawing.Point(3, 140)
            Me.btnN1.Name = "btnN1"
            Me.btnN1.Size = New System.Drawing.Size(25, 23)
            Me.btnN1.TabIndex = 9
            Me.btnN1.Text = "1."
            Me.btnN1.UseVisualStyleBackColor = False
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
            Me.pnlHeading.Location = New System.Drawing.Point(0, 186)
            Me.pnlHeading.Name = "pnlHeading"
            Me.pnlHeading.Size = New System.Drawing.Size(777, 47)
            Me.pnlHeading.TabIndex = 2
            '
            'lblCombinedHeading
            '
            Me.lblCombinedHeading.AutoSize = True
            Me.lblCombinedHeading.Location = New System.Drawing.Point(663, 6)
            Me.lblCombinedHeading.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
            Me.lblCombinedHeading.Name = "lblCombinedHeading"
            Me.lblCombinedHeading.Size = New System.Drawing.Size(64, 15)
            Me.lblCombinedHeading.TabIndex = 7
            Me.lblCombinedHeading.Text = "Combined"
            '
            'lnlNonCustodial
            '
            Me.lnlNonCustodial.Location = New System.Drawing.Point(506, 6)
            Me.lnlNonCustodial.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
            Me.lnlNonCustodial.Name = "lnlNonCustodial"
            InitializeComponentPart2()
            InitializeComponentPart3()
            InitializeComponentPart4()
            InitializeComponentPart5()
            InitializeComponentPart6()
        End Sub

    End Class
End Namespace
