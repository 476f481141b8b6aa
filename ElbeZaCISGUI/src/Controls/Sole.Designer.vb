Namespace Controls
Partial Class Sole
    Inherits System.Windows.Forms.UserControl

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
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
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(Sole))
        Dim Appearance9 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Me.Label21 = New System.Windows.Forms.Label
        Me.cboCustTaxMarital = New System.Windows.Forms.ComboBox
        Me.Label20 = New System.Windows.Forms.Label
        Me.Label19 = New System.Windows.Forms.Label
        Me.Label18 = New System.Windows.Forms.Label
        Me.lbl20Notes = New System.Windows.Forms.Label
        Me.pnlN20Notes = New System.Windows.Forms.Panel
        Me.lbl20 = New System.Windows.Forms.Label
        Me.lbl19 = New System.Windows.Forms.Label
        Me.uneParShareOfObligation_NC = New Infragistics.Win.UltraWinEditors.UltraNumericEditor
        Me.pnlN21_N23 = New System.Windows.Forms.Panel
        Me.uneCurrentPovertyGuideline_C = New Infragistics.Win.UltraWinEditors.UltraNumericEditor
        Me.uneAdjChildSupportOrder_NC = New Infragistics.Win.UltraWinEditors.UltraNumericEditor
        Me.uneCSObligationsWithoutODD_NC = New Infragistics.Win.UltraWinEditors.UltraNumericEditor
        Me.uneCSObligationsWithODD_NC = New Infragistics.Win.UltraWinEditors.UltraNumericEditor
        Me.Label4 = New System.Windows.Forms.Label
        Me.lbl23 = New System.Windows.Forms.Label
        Me.lbl22 = New System.Windows.Forms.Label
        Me.lbl21 = New System.Windows.Forms.Label
        Me.uneParShareOfObligation_C = New Infragistics.Win.UltraWinEditors.UltraNumericEditor
        Me.pnlN24 = New System.Windows.Forms.Panel
        Me.uneSelfSupportReserveTest_NC = New Infragistics.Win.UltraWinEditors.UltraNumericEditor
        Me.uneSelfSupportReserveTest_C = New Infragistics.Win.UltraWinEditors.UltraNumericEditor
        Me.lbl24 = New System.Windows.Forms.Label
        Me.lbl14 = New System.Windows.Forms.Label
        Me.lbl18 = New System.Windows.Forms.Label
        Me.lbl17 = New System.Windows.Forms.Label
        Me.lbl16 = New System.Windows.Forms.Label
        Me.Label22 = New System.Windows.Forms.Label
        Me.uneNumOvernights_C = New Infragistics.Win.UltraWinEditors.UltraNumericEditor
        Me.uneTotalChildSupport_Comb = New Infragistics.Win.UltraWinEditors.UltraNumericEditor
        Me.pnlN8_N13 = New System.Windows.Forms.Panel
        Me.GroupBox1 = New System.Windows.Forms.GroupBox
        Me.PictureBox2 = New System.Windows.Forms.PictureBox
        Me.PictureBox1 = New System.Windows.Forms.PictureBox
        Me.Label30 = New System.Windows.Forms.Label
        Me.Label31 = New System.Windows.Forms.Label
        Me.uneGovtBenefits_Comb = New Infragistics.Win.UltraWinEditors.UltraNumericEditor
        Me.uneCourtApprovedExp_Comb = New Infragistics.Win.UltraWinEditors.UltraNumericEditor
        Me.uneUnReimbursedExp_Comb = New Infragistics.Win.UltraWinEditors.UltraNumericEditor
        Me.uneChildShareInsPremium_Comb = New Infragistics.Win.UltraWinEditors.UltraNumericEditor
        Me.uneWorkRelatedChildCare_Comb = New Infragistics.Win.UltraWinEditors.UltraNumericEditor
        Me.Label17 = New System.Windows.Forms.Label
        Me.Label16 = New System.Windows.Forms.Label
        Me.Label15 = New System.Windows.Forms.Label
        Me.Label14 = New System.Windows.Forms.Label
        Me.Label13 = New System.Windows.Forms.Label
        Me.btnHealthCare = New System.Windows.Forms.Button
        Me.btnLine8 = New System.Windows.Forms.Button
        Me.lbl13 = New System.Windows.Forms.Label
        Me.lbl12 = New System.Windows.Forms.Label
        Me.lbl11 = New System.Windows.Forms.Label
        Me.lbl10 = New System.Windows.Forms.Label
        Me.lbl9 = New System.Windows.Forms.Label
        Me.lbl8 = New System.Windows.Forms.Label
        Me.lbl6 = New System.Windows.Forms.Label
        Me.lbl7 = New System.Windows.Forms.Label
        Me.pnlN13Notes = New System.Windows.Forms.Panel
        Me.lbl13Notes = New System.Windows.Forms.Label
        Me.Label2 = New System.Windows.Forms.Label
        Me.pnlN19_N20 = New System.Windows.Forms.Panel
        Me.unePerOvernight_NC = New Infragistics.Win.UltraWinEditors.UltraCurrencyEditor
        Me.Label28 = New System.Windows.Forms.Label
        Me.uneNetChildSupportObligations_NC = New Infragistics.Win.UltraWinEditors.UltraNumericEditor
        Me.uneAdjParentingTimeExp_NC = New Infragistics.Win.UltraWinEditors.UltraNumericEditor
        Me.Label3 = New System.Windows.Forms.Label
        Me.uneNumOvernights_Comb = New Infragistics.Win.UltraWinEditors.UltraNumericEditor
        Me.uneNumOvernights_NC = New Infragistics.Win.UltraWinEditors.UltraNumericEditor
        Me.lbl15 = New System.Windows.Forms.Label
        Me.pnlN14_N18 = New System.Windows.Forms.Panel
        Me.uneExtraordinaryExpPaid_NC = New Infragistics.Win.UltraWinEditors.UltraNumericEditor
        Me.uneUnreimbursedHealthcarePaid_NC = New Infragistics.Win.UltraWinEditors.UltraNumericEditor
        Me.uneHealthInsChildPaid_NC = New Infragistics.Win.UltraWinEditors.UltraNumericEditor
        Me.uneChildCarePaid_NC = New Infragistics.Win.UltraWinEditors.UltraNumericEditor
        Me.optNonCustTaxesOther = New System.Windows.Forms.RadioButton
        Me.optNonCustTaxesCirce = New System.Windows.Forms.RadioButton
        Me.grpNonCustTaxes = New System.Windows.Forms.GroupBox
        Me.optNonCustTaxesApp9H = New System.Windows.Forms.RadioButton
        Me.pnlComments = New System.Windows.Forms.Panel
        Me.chkAutoInsertOver12SAA = New System.Windows.Forms.CheckBox
        Me.uneParentTime_C = New Infragistics.Win.UltraWinEditors.UltraCurrencyEditor
        Me.uneParentTime_NC = New Infragistics.Win.UltraWinEditors.UltraCurrencyEditor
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
        Me.lblPreparedBy = New System.Windows.Forms.Label
        Me.Panel4 = New System.Windows.Forms.Panel
        Me.lblCommentsHeading = New System.Windows.Forms.Label
        Me.lblTitle = New System.Windows.Forms.Label
        Me.lblDate = New System.Windows.Forms.Label
        Me.Panel1 = New System.Windows.Forms.Panel
        Me.uneMaxChildSupportObligation_NC = New Infragistics.Win.UltraWinEditors.UltraNumericEditor
        Me.lbl25 = New System.Windows.Forms.Label
        Me.TextBox4 = New System.Windows.Forms.TextBox
        Me.txtPreparedBy = New System.Windows.Forms.TextBox
        Me.txtTitle = New System.Windows.Forms.TextBox
        Me.Panel2 = New System.Windows.Forms.Panel
        Me.uneChildSupportOrder_NC = New Infragistics.Win.UltraWinEditors.UltraNumericEditor
        Me.lbl26 = New System.Windows.Forms.Label
        Me.dtpDate = New System.Windows.Forms.DateTimePicker
        Me.pnlPreparedBy = New System.Windows.Forms.Panel
        Me.unePerShareOfIncome_Comb = New Infragistics.Win.UltraWinEditors.UltraNumericEditor
        Me.pnlN6_N7 = New System.Windows.Forms.Panel
        Me.unePerShareOfIncome_NC = New Infragistics.Win.UltraWinEditors.UltraCurrencyEditor
        Me.unePerShareOfIncome_C = New Infragistics.Win.UltraWinEditors.UltraCurrencyEditor
        Me.Label27 = New System.Windows.Forms.Label
        Me.Label26 = New System.Windows.Forms.Label
        Me.Label25 = New System.Windows.Forms.Label
        Me.uneBasicChildSupport_Comb = New Infragistics.Win.UltraWinEditors.UltraNumericEditor
        Me.cboMaritalFilingStatus_C = New System.Windows.Forms.ComboBox
        Me.lbl4 = New System.Windows.Forms.Label
        Me.lblNameSeparator = New System.Windows.Forms.Label
        Me.optTaxMethod_App9H_C = New System.Windows.Forms.RadioButton
        Me.lblLast = New System.Windows.Forms.Label
        Me.optTaxMethod_App9H_NC = New System.Windows.Forms.RadioButton
        Me.lblMiddle = New System.Windows.Forms.Label
        Me.optTaxMethod_Circe_NC = New System.Windows.Forms.RadioButton
        Me.lblCountySeparator = New System.Windows.Forms.Label
        Me.optTaxMethod_Circe_C = New System.Windows.Forms.RadioButton
        Me.optTaxMethod_Other_C = New System.Windows.Forms.RadioButton
        Me.lblDocketNoSeparator = New System.Windows.Forms.Label
        Me.optTaxMethod_Other_NC = New System.Windows.Forms.RadioButton
        Me.lblFirst = New System.Windows.Forms.Label
        Me.lblNumWitholding = New System.Windows.Forms.Label
        Me.txtHusband_FirstName = New System.Windows.Forms.TextBox
        Me.lblMaritalFilingStatus = New System.Windows.Forms.Label
        Me.lblCounty = New System.Windows.Forms.Label
        Me.lblGrossTaxableIncome = New System.Windows.Forms.Label
        Me.uneNumWitholdingAllowances_NC = New Infragistics.Win.UltraWinEditors.UltraNumericEditor
        Me.lbl1a = New System.Windows.Forms.Label
        Me.lbl1b = New System.Windows.Forms.Label
        Me.lblDocketNo = New System.Windows.Forms.Label
        Me.uneNumOfChildren = New Infragistics.Win.UltraWinEditors.UltraNumericEditor
        Me.cboMaritalFilingStatus_NC = New System.Windows.Forms.ComboBox
        Me.lbl1c = New System.Windows.Forms.Label
        Me.uneNumWitholdingAllowances_C = New Infragistics.Win.UltraWinEditors.UltraNumericEditor
        Me.lblFather = New System.Windows.Forms.Label
        Me.txtHusband_LastName = New System.Windows.Forms.TextBox
        Me.txtHusband_MiddleName = New System.Windows.Forms.TextBox
        Me.Label7 = New System.Windows.Forms.Label
        Me.txtWife_LastName = New System.Windows.Forms.TextBox
        Me.txtDocketNo = New System.Windows.Forms.TextBox
        Me.Label6 = New System.Windows.Forms.Label
        Me.Label5 = New System.Windows.Forms.Label
        Me.cboCounty = New System.Windows.Forms.ComboBox
        Me.lblCombinedHeading = New System.Windows.Forms.Label
        Me.lnlNonCustodial = New System.Windows.Forms.Label
        Me.pnlHeading = New System.Windows.Forms.Panel
        Me.lblCustodial = New System.Windows.Forms.Label
        Me.lblCustodialSep = New System.Windows.Forms.Label
        Me.lblNonCustodialSep = New System.Windows.Forms.Label
        Me.lblCombinedSep = New System.Windows.Forms.Label
        Me.Label1 = New System.Windows.Forms.Label
        Me.lblAllAmountsMustbeWeekly = New System.Windows.Forms.Label
        Me.btnN1 = New System.Windows.Forms.Button
        Me.pnlN1 = New System.Windows.Forms.Panel
        Me.btnHelp = New System.Windows.Forms.Button
        Me.Label65 = New System.Windows.Forms.Label
        Me.chkCalc_NC = New System.Windows.Forms.CheckBox
        Me.chkCalc_C = New System.Windows.Forms.CheckBox
        Me.grpTaxMethod = New System.Windows.Forms.GroupBox
        Me.Panel5 = New System.Windows.Forms.Panel
        Me.Panel3 = New System.Windows.Forms.Panel
        Me.uneGrossTaxableIncome_NC = New Infragistics.Win.UltraWinEditors.UltraNumericEditor
        Me.uneGrossTaxableIncome_C = New Infragistics.Win.UltraWinEditors.UltraNumericEditor
        Me.uccMandatoryRetContributions_C = New CISCalcAmountCtl.ucCalcAmount
        Me.uccMandatoryRetContributions_NC = New CISCalcAmountCtl.ucCalcAmount
        Me.uccAlimonyPaid_C = New CISCalcAmountCtl.ucCalcAmount
        Me.uccAlimonyPaid_NC = New CISCalcAmountCtl.ucCalcAmount
        Me.uccAlimonyRecd_C = New CISCalcAmountCtl.ucCalcAmount
        Me.uccAlimonyRecd_NC = New CISCalcAmountCtl.ucCalcAmount
        Me.lblNumOfChildren = New System.Windows.Forms.Label
        Me.pnlNames = New System.Windows.Forms.Panel
        Me.cboPlaintiffIs = New System.Windows.Forms.ComboBox
        Me.Label46 = New System.Windows.Forms.Label
        Me.lblNumChildrenOver12Sep = New System.Windows.Forms.Label
        Me.Label24 = New System.Windows.Forms.Label
        Me.uneNumOfChildrenOver12 = New Infragistics.Win.UltraWinEditors.UltraNumericEditor
        Me.txtWife_MiddleName = New System.Windows.Forms.TextBox
        Me.txtWife_FirstName = New System.Windows.Forms.TextBox
        Me.lblMother = New System.Windows.Forms.Label
        Me.optDefendant = New System.Windows.Forms.RadioButton
        Me.optPlaintiff = New System.Windows.Forms.RadioButton
        Me.lblCustodialParentIs = New System.Windows.Forms.Label
        Me.lblVs = New System.Windows.Forms.Label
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
        Me.lbl2c = New System.Windows.Forms.Label
        Me.lbl2 = New System.Windows.Forms.Label
        Me.Label23 = New System.Windows.Forms.Label
        Me.pnlN2 = New System.Windows.Forms.Panel
        Me.Label29 = New System.Windows.Forms.Label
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
        Me.lblNotes = New System.Windows.Forms.Label
        Me.txtNotes = New System.Windows.Forms.TextBox
        Me.Panel6 = New System.Windows.Forms.Panel
        Me.TextBox3 = New System.Windows.Forms.TextBox
        Me.pnlN20Notes.SuspendLayout()
        CType(Me.uneParShareOfObligation_NC, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.pnlN21_N23.SuspendLayout()
        CType(Me.uneCurrentPovertyGuideline_C, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.uneAdjChildSupportOrder_NC, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.uneCSObligationsWithoutODD_NC, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.uneCSObligationsWithODD_NC, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.uneParShareOfObligation_C, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.pnlN24.SuspendLayout()
        CType(Me.uneSelfSupportReserveTest_NC, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.uneSelfSupportReserveTest_C, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.uneNumOvernights_C, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.uneTotalChildSupport_Comb, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.pnlN8_N13.SuspendLayout()
        Me.GroupBox1.SuspendLayout()
        CType(Me.PictureBox2, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.PictureBox1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.uneGovtBenefits_Comb, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.uneCourtApprovedExp_Comb, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.uneUnReimbursedExp_Comb, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.uneChildShareInsPremium_Comb, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.uneWorkRelatedChildCare_Comb, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.pnlN13Notes.SuspendLayout()
        Me.pnlN19_N20.SuspendLayout()
        CType(Me.unePerOvernight_NC, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.uneNetChildSupportObligations_NC, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.uneAdjParentingTimeExp_NC, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.uneNumOvernights_Comb, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.uneNumOvernights_NC, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.pnlN14_N18.SuspendLayout()
        CType(Me.uneExtraordinaryExpPaid_NC, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.uneUnreimbursedHealthcarePaid_NC, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.uneHealthInsChildPaid_NC, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.uneChildCarePaid_NC, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.grpNonCustTaxes.SuspendLayout()
        Me.pnlComments.SuspendLayout()
        CType(Me.uneParentTime_C, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.uneParentTime_NC, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.grpCustodialTaxes.SuspendLayout()
        CType(Me.uneChildSupportGuidelinesAward, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.uneNonCustNumAllowances, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.uneCustNumAllowances, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.Panel4.SuspendLayout()
        Me.Panel1.SuspendLayout()
        CType(Me.uneMaxChildSupportObligation_NC, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.Panel2.SuspendLayout()
        CType(Me.uneChildSupportOrder_NC, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.pnlPreparedBy.SuspendLayout()
        CType(Me.unePerShareOfIncome_Comb, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.pnlN6_N7.SuspendLayout()
        CType(Me.unePerShareOfIncome_NC, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.unePerShareOfIncome_C, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.uneBasicChildSupport_Comb, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.uneNumWitholdingAllowances_NC, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.uneNumOfChildren, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.uneNumWitholdingAllowances_C, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.pnlHeading.SuspendLayout()
        Me.pnlN1.SuspendLayout()
        Me.grpTaxMethod.SuspendLayout()
        Me.Panel5.SuspendLayout()
        Me.Panel3.SuspendLayout()
        CType(Me.uneGrossTaxableIncome_NC, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.uneGrossTaxableIncome_C, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.pnlNames.SuspendLayout()
        CType(Me.uneNumOfChildrenOver12, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.pnlN3_N5.SuspendLayout()
        CType(Me.uneNetIncome_Comb, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.uneNetIncome_NC, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.uneNetIncome_C, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.uneNonTaxableIncome_NC, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.uneNonTaxableIncome_C, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.uneNetTaxableIncome_NC, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.uneNetTaxableIncome_C, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.pnlN2.SuspendLayout()
        CType(Me.uneOtherDepDeductions_NC, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.uneOtherDepDeductions_C, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.uneAdjGrossTaxableInc_NC, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.uneAdjGrossTaxableInc_C, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.Panel6.SuspendLayout()
        Me.SuspendLayout()
        '
        'Label21
        '
        Me.Label21.AutoSize = True
        Me.Label21.Location = New System.Drawing.Point(346, 117)
        Me.Label21.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label21.Name = "Label21"
        Me.Label21.Size = New System.Drawing.Size(19, 15)
        Me.Label21.TabIndex = 13
        Me.Label21.Text = "(-)"
        '
        'cboCustTaxMarital
        '
        Me.cboCustTaxMarital.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cboCustTaxMarital.Font = New System.Drawing.Font("Courier New", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cboCustTaxMarital.FormattingEnabled = True
        Me.cboCustTaxMarital.Location = New System.Drawing.Point(570, 369)
        Me.cboCustTaxMarital.Name = "cboCustTaxMarital"
        Me.cboCustTaxMarital.Size = New System.Drawing.Size(120, 23)
        Me.cboCustTaxMarital.TabIndex = 21
        '
        'Label20
        '
        Me.Label20.AutoSize = True
        Me.Label20.Location = New System.Drawing.Point(346, 89)
        Me.Label20.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label20.Name = "Label20"
        Me.Label20.Size = New System.Drawing.Size(19, 15)
        Me.Label20.TabIndex = 10
        Me.Label20.Text = "(-)"
        '
        'Label19
        '
        Me.Label19.AutoSize = True
        Me.Label19.Location = New System.Drawing.Point(346, 61)
        Me.Label19.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label19.Name = "Label19"
        Me.Label19.Size = New System.Drawing.Size(19, 15)
        Me.Label19.TabIndex = 7
        Me.Label19.Text = "(-)"
        '
        'Label18
        '
        Me.Label18.AutoSize = True
        Me.Label18.Location = New System.Drawing.Point(346, 32)
        Me.Label18.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label18.Name = "Label18"
        Me.Label18.Size = New System.Drawing.Size(19, 15)
        Me.Label18.TabIndex = 4
        Me.Label18.Text = "(-)"
        '
        'lbl20Notes
        '
        Me.lbl20Notes.AutoSize = True
        Me.lbl20Notes.Location = New System.Drawing.Point(152, 10)
        Me.lbl20Notes.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.lbl20Notes.Name = "lbl20Notes"
        Me.lbl20Notes.Size = New System.Drawing.Size(433, 15)
        Me.lbl20Notes.TabIndex = 0
        Me.lbl20Notes.Text = "If neither Parent is Requesting the other dependent adjustment,go to line 24"
        '
        'pnlN20Notes
        '
        Me.pnlN20Notes.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.pnlN20Notes.Controls.Add(Me.lbl20Notes)
        Me.pnlN20Notes.Location = New System.Drawing.Point(0, 1264)
        Me.pnlN20Notes.Name = "pnlN20Notes"
        Me.pnlN20Notes.Size = New System.Drawing.Size(777, 35)
        Me.pnlN20Notes.TabIndex = 11
        '
        'lbl20
        '
        Me.lbl20.AutoSize = True
        Me.lbl20.Location = New System.Drawing.Point(4, 93)
        Me.lbl20.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.lbl20.Name = "lbl20"
        Me.lbl20.Size = New System.Drawing.Size(192, 15)
        Me.lbl20.TabIndex = 9
        Me.lbl20.Text = "20. Net Child Support Obligations"
        '
        'lbl19
        '
        Me.lbl19.AutoSize = True
        Me.lbl19.Location = New System.Drawing.Point(3, 64)
        Me.lbl19.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.lbl19.Name = "lbl19"
        Me.lbl19.Size = New System.Drawing.Size(259, 15)
        Me.lbl19.TabIndex = 6
        Me.lbl19.Text = "19. Adjustment for Parenting Time Expenses"
        '
        'uneParShareOfObligation_NC
        '
        Appearance1.BackColor = System.Drawing.Color.Red
        Appearance1.BackColorDisabled = System.Drawing.Color.Red
        Appearance1.FontData.BoldAsString = "False"
        Appearance1.FontData.Name = "Courier New"
        Appearance1.ForeColorDisabled = System.Drawing.Color.White
        Me.uneParShareOfObligation_NC.Appearance = Appearance1
        Me.uneParShareOfObligation_NC.BackColor = System.Drawing.Color.Red
        Me.uneParShareOfObligation_NC.Enabled = False
        Me.uneParShareOfObligation_NC.Font = New System.Drawing.Font("Courier New", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.uneParShareOfObligation_NC.FormatString = "#,##0;-#,##0"
        Me.uneParShareOfObligation_NC.Location = New System.Drawing.Point(538, 5)
        Me.uneParShareOfObligation_NC.MaskInput = "-nnn,nnn,nnn"
        Me.uneParShareOfObligation_NC.Name = "uneParShareOfObligation_NC"
        Me.uneParShareOfObligation_NC.Nullable = True
        Me.uneParShareOfObligation_NC.PromptChar = Global.Microsoft.VisualBasic.ChrW(32)
        Me.uneParShareOfObligation_NC.Size = New System.Drawing.Size(80, 23)
        Me.uneParShareOfObligation_NC.SpinButtonAlignment = Infragistics.Win.ButtonAlignment.Left
        Me.uneParShareOfObligation_NC.TabIndex = 2
        Me.uneParShareOfObligation_NC.TabNavigation = Infragistics.Win.UltraWinMaskedEdit.MaskedEditTabNavigation.NextControl
        Me.uneParShareOfObligation_NC.Value = Nothing
        '
        'pnlN21_N23
        '
        Me.pnlN21_N23.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.pnlN21_N23.Controls.Add(Me.uneCurrentPovertyGuideline_C)
        Me.pnlN21_N23.Controls.Add(Me.uneAdjChildSupportOrder_NC)
        Me.pnlN21_N23.Controls.Add(Me.uneCSObligationsWithoutODD_NC)
        Me.pnlN21_N23.Controls.Add(Me.uneCSObligationsWithODD_NC)
        Me.pnlN21_N23.Controls.Add(Me.Label4)
        Me.pnlN21_N23.Controls.Add(Me.lbl23)
        Me.pnlN21_N23.Controls.Add(Me.lbl22)
        Me.pnlN21_N23.Controls.Add(Me.lbl21)
        Me.pnlN21_N23.Location = New System.Drawing.Point(0, 1298)
        Me.pnlN21_N23.Name = "pnlN21_N23"
        Me.pnlN21_N23.Size = New System.Drawing.Size(777, 125)
        Me.pnlN21_N23.TabIndex = 12
        '
        'uneCurrentPovertyGuideline_C
        '
        Appearance2.BackColor = System.Drawing.Color.Red
        Appearance2.BackColorDisabled = System.Drawing.Color.Red
        Appearance2.FontData.BoldAsString = "False"
        Appearance2.FontData.Name = "Courier New"
        Appearance2.ForeColorDisabled = System.Drawing.Color.White
        Me.uneCurrentPovertyGuideline_C.Appearance = Appearance2
        Me.uneCurrentPovertyGuideline_C.BackColor = System.Drawing.Color.Red
        Me.uneCurrentPovertyGuideline_C.Enabled = False
        Me.uneCurrentPovertyGuideline_C.Font = New System.Drawing.Font("Courier New", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.uneCurrentPovertyGuideline_C.FormatString = "#,##0;-#,##0"
        Me.uneCurrentPovertyGuideline_C.Location = New System.Drawing.Point(391, 92)
        Me.uneCurrentPovertyGuideline_C.MaskInput = "-nnn,nnn,nnn"
        Me.uneCurrentPovertyGuideline_C.Name = "uneCurrentPovertyGuideline_C"
        Me.uneCurrentPovertyGuideline_C.Nullable = True
        Me.uneCurrentPovertyGuideline_C.PromptChar = Global.Microsoft.VisualBasic.ChrW(32)
        Me.uneCurrentPovertyGuideline_C.Size = New System.Drawing.Size(80, 23)
        Me.uneCurrentPovertyGuideline_C.SpinButtonAlignment = Infragistics.Win.ButtonAlignment.Left
        Me.uneCurrentPovertyGuideline_C.TabIndex = 7
        Me.uneCurrentPovertyGuideline_C.TabNavigation = Infragistics.Win.UltraWinMaskedEdit.MaskedEditTabNavigation.NextControl
        Me.uneCurrentPovertyGuideline_C.Value = Nothing
        '
        'uneAdjChildSupportOrder_NC
        '
        Appearance3.BackColor = System.Drawing.Color.Red
        Appearance3.BackColorDisabled = System.Drawing.Color.Red
        Appearance3.FontData.BoldAsString = "False"
        Appearance3.FontData.Name = "Courier New"
        Appearance3.ForeColorDisabled = System.Drawing.Color.White
        Me.uneAdjChildSupportOrder_NC.Appearance = Appearance3
        Me.uneAdjChildSupportOrder_NC.BackColor = System.Drawing.Color.Red
        Me.uneAdjChildSupportOrder_NC.Enabled = False
        Me.uneAdjChildSupportOrder_NC.Font = New System.Drawing.Font("Courier New", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.uneAdjChildSupportOrder_NC.FormatString = "#,##0;-#,##0"
        Me.uneAdjChildSupportOrder_NC.Location = New System.Drawing.Point(538, 64)
        Me.uneAdjChildSupportOrder_NC.MaskInput = "-nnn,nnn,nnn"
        Me.uneAdjChildSupportOrder_NC.Name = "uneAdjChildSupportOrder_NC"
        Me.uneAdjChildSupportOrder_NC.Nullable = True
        Me.uneAdjChildSupportOrder_NC.PromptChar = Global.Microsoft.VisualBasic.ChrW(32)
        Me.uneAdjChildSupportOrder_NC.Size = New System.Drawing.Size(80, 23)
        Me.uneAdjChildSupportOrder_NC.SpinButtonAlignment = Infragistics.Win.ButtonAlignment.Left
        Me.uneAdjChildSupportOrder_NC.TabIndex = 5
        Me.uneAdjChildSupportOrder_NC.TabNavigation = Infragistics.Win.UltraWinMaskedEdit.MaskedEditTabNavigation.NextControl
        Me.uneAdjChildSupportOrder_NC.Value = Nothing
        '
        'uneCSObligationsWithoutODD_NC
        '
        Appearance4.BackColor = System.Drawing.Color.Red
        Appearance4.BackColorDisabled = System.Drawing.Color.Red
        Appearance4.FontData.BoldAsString = "False"
        Appearance4.FontData.Name = "Courier New"
        Appearance4.ForeColorDisabled = System.Drawing.Color.White
        Me.uneCSObligationsWithoutODD_NC.Appearance = Appearance4
        Me.uneCSObligationsWithoutODD_NC.BackColor = System.Drawing.Color.Red
        Me.uneCSObligationsWithoutODD_NC.Enabled = False
        Me.uneCSObligationsWithoutODD_NC.Font = New System.Drawing.Font("Courier New", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.uneCSObligationsWithoutODD_NC.FormatString = "#,##0;-#,##0"
        Me.uneCSObligationsWithoutODD_NC.Location = New System.Drawing.Point(538, 35)
        Me.uneCSObligationsWithoutODD_NC.MaskInput = "-nnn,nnn,nnn"
        Me.uneCSObligationsWithoutODD_NC.Name = "uneCSObligationsWithoutODD_NC"
        Me.uneCSObligationsWithoutODD_NC.Nullable = True
        Me.uneCSObligationsWithoutODD_NC.PromptChar = Global.Microsoft.VisualBasic.ChrW(32)
        Me.uneCSObligationsWithoutODD_NC.Size = New System.Drawing.Size(80, 23)
        Me.uneCSObligationsWithoutODD_NC.SpinButtonAlignment = Infragistics.Win.ButtonAlignment.Left
        Me.uneCSObligationsWithoutODD_NC.TabIndex = 3
        Me.uneCSObligationsWithoutODD_NC.TabNavigation = Infragistics.Win.UltraWinMaskedEdit.MaskedEditTabNavigation.NextControl
        Me.uneCSObligationsWithoutODD_NC.Value = Nothing
        '
        'uneCSObligationsWithODD_NC
        '
        Appearance5.BackColor = System.Drawing.Color.Red
        Appearance5.BackColorDisabled = System.Drawing.Color.Red
        Appearance5.FontData.BoldAsString = "False"
        Appearance5.FontData.Name = "Courier New"
        Appearance5.ForeColorDisabled = System.Drawing.Color.White
        Me.uneCSObligationsWithODD_NC.Appearance = Appearance5
        Me.uneCSObligationsWithODD_NC.BackColor = System.Drawing.Color.Red
        Me.uneCSObligationsWithODD_NC.Enabled = False
        Me.uneCSObligationsWithODD_NC.Font = New System.Drawing.Font("Courier New", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.uneCSObligationsWithODD_NC.FormatString = "#,##0;-#,##0"
        Me.uneCSObligationsWithODD_NC.Location = New System.Drawing.Point(538, 6)
        Me.uneCSObligationsWithODD_NC.MaskInput = "-nnn,nnn,nnn"
        Me.uneCSObligationsWithODD_NC.Name = "uneCSObligationsWithODD_NC"
        Me.uneCSObligationsWithODD_NC.Nullable = True
        Me.uneCSObligationsWithODD_NC.PromptChar = Global.Microsoft.VisualBasic.ChrW(32)
        Me.uneCSObligationsWithODD_NC.Size = New System.Drawing.Size(80, 23)
        Me.uneCSObligationsWithODD_NC.SpinButtonAlignment = Infragistics.Win.ButtonAlignment.Left
        Me.uneCSObligationsWithODD_NC.TabIndex = 1
        Me.uneCSObligationsWithODD_NC.TabNavigation = Infragistics.Win.UltraWinMaskedEdit.MaskedEditTabNavigation.NextControl
        Me.uneCSObligationsWithODD_NC.Value = Nothing
        '
        'Label4
        '
        Me.Label4.AutoSize = True
        Me.Label4.Location = New System.Drawing.Point(95, 97)
        Me.Label4.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(291, 15)
        Me.Label4.TabIndex = 6
        Me.Label4.Text = "Current poverty guideline for one person per week"
        '
        'lbl23
        '
        Me.lbl23.AutoSize = True
        Me.lbl23.Location = New System.Drawing.Point(5, 67)
        Me.lbl23.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.lbl23.Name = "lbl23"
        Me.lbl23.Size = New System.Drawing.Size(192, 15)
        Me.lbl23.TabIndex = 4
        Me.lbl23.Text = "23. Adjusted Child Support Order"
        '
        'lbl22
        '
        Me.lbl22.AutoSize = True
        Me.lbl22.Location = New System.Drawing.Point(5, 38)
        Me.lbl22.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.lbl22.Name = "lbl22"
        Me.lbl22.Size = New System.Drawing.Size(361, 15)
        Me.lbl22.TabIndex = 2
        Me.lbl22.Text = "22. Line 20 CS Obligation without  Other Dependant Deductions"
        '
        'lbl21
        '
        Me.lbl21.AutoSize = True
        Me.lbl21.Location = New System.Drawing.Point(5, 9)
        Me.lbl21.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.lbl21.Name = "lbl21"
        Me.lbl21.Size = New System.Drawing.Size(340, 15)
        Me.lbl21.TabIndex = 0
        Me.lbl21.Text = "21. Line 20 CS Obligation with Other Dependant Deductions"
        '
        'uneParShareOfObligation_C
        '
        Appearance6.BackColor = System.Drawing.Color.Red
        Appearance6.BackColorDisabled = System.Drawing.Color.Red
        Appearance6.FontData.BoldAsString = "False"
        Appearance6.FontData.Name = "Courier New"
        Appearance6.ForeColorDisabled = System.Drawing.Color.White
        Me.uneParShareOfObligation_C.Appearance = Appearance6
        Me.uneParShareOfObligation_C.BackColor = System.Drawing.Color.Red
        Me.uneParShareOfObligation_C.Enabled = False
        Me.uneParShareOfObligation_C.Font = New System.Drawing.Font("Courier New", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.uneParShareOfObligation_C.FormatString = "#,##0;-#,##0"
        Me.uneParShareOfObligation_C.Location = New System.Drawing.Point(389, 5)
        Me.uneParShareOfObligation_C.MaskInput = "-nnn,nnn,nnn"
        Me.uneParShareOfObligation_C.Name = "uneParShareOfObligation_C"
        Me.uneParShareOfObligation_C.Nullable = True
        Me.uneParShareOfObligation_C.PromptChar = Global.Microsoft.VisualBasic.ChrW(32)
        Me.uneParShareOfObligation_C.Size = New System.Drawing.Size(80, 23)
        Me.uneParShareOfObligation_C.SpinButtonAlignment = Infragistics.Win.ButtonAlignment.Left
        Me.uneParShareOfObligation_C.TabIndex = 1
        Me.uneParShareOfObligation_C.TabNavigation = Infragistics.Win.UltraWinMaskedEdit.MaskedEditTabNavigation.NextControl
        Me.uneParShareOfObligation_C.Value = Nothing
        '
        'pnlN24
        '
        Me.pnlN24.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.pnlN24.Controls.Add(Me.uneSelfSupportReserveTest_NC)
        Me.pnlN24.Controls.Add(Me.uneSelfSupportReserveTest_C)
        Me.pnlN24.Controls.Add(Me.lbl24)
        Me.pnlN24.Location = New System.Drawing.Point(0, 1420)
        Me.pnlN24.Name = "pnlN24"
        Me.pnlN24.Size = New System.Drawing.Size(777, 111)
        Me.pnlN24.TabIndex = 13
        '
        'uneSelfSupportReserveTest_NC
        '
        Appearance7.BackColor = System.Drawing.Color.Red
        Appearance7.BackColorDisabled = System.Drawing.Color.Red
        Appearance7.FontData.BoldAsString = "False"
        Appearance7.FontData.Name = "Courier New"
        Appearance7.ForeColorDisabled = System.Drawing.Color.White
        Me.uneSelfSupportReserveTest_NC.Appearance = Appearance7
        Me.uneSelfSupportReserveTest_NC.BackColor = System.Drawing.Color.Red
        Me.uneSelfSupportReserveTest_NC.Enabled = False
        Me.uneSelfSupportReserveTest_NC.Font = New System.Drawing.Font("Courier New", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.uneSelfSupportReserveTest_NC.FormatString = "#,##0;-#,##0"
        Me.uneSelfSupportReserveTest_NC.Location = New System.Drawing.Point(538, 6)
        Me.uneSelfSupportReserveTest_NC.MaskInput = "-nnn,nnn,nnn"
        Me.uneSelfSupportReserveTest_NC.Name = "uneSelfSupportReserveTest_NC"
        Me.uneSelfSupportReserveTest_NC.Nullable = True
        Me.uneSelfSupportReserveTest_NC.PromptChar = Global.Microsoft.VisualBasic.ChrW(32)
        Me.uneSelfSupportReserveTest_NC.Size = New System.Drawing.Size(80, 23)
        Me.uneSelfSupportReserveTest_NC.SpinButtonAlignment = Infragistics.Win.ButtonAlignment.Left
        Me.uneSelfSupportReserveTest_NC.TabIndex = 2
        Me.uneSelfSupportReserveTest_NC.TabNavigation = Infragistics.Win.UltraWinMaskedEdit.MaskedEditTabNavigation.NextControl
        Me.uneSelfSupportReserveTest_NC.Value = Nothing
        '
        'uneSelfSupportReserveTest_C
        '
        Appearance8.BackColor = System.Drawing.Color.Red
        Appearance8.BackColorDisabled = System.Drawing.Color.Red
        Appearance8.FontData.BoldAsString = "False"
        Appearance8.FontData.Name = "Courier New"
        Appearance8.ForeColorDisabled = System.Drawing.Color.White
        Me.uneSelfSupportReserveTest_C.Appearance = Appearance8
        Me.uneSelfSupportReserveTest_C.BackColor = System.Drawing.Color.Red
        Me.uneSelfSupportReserveTest_C.Enabled = False
        Me.uneSelfSupportReserveTest_C.Font = New System.Drawing.Font("Courier New", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.uneSelfSupportReserveTest_C.FormatString = "#,##0;-#,##0"
        Me.uneSelfSupportReserveTest_C.Location = New System.Drawing.Point(391, 6)
        Me.uneSelfSupportReserveTest_C.MaskInput = "-nnn,nnn,nnn"
        Me.uneSelfSupportReserveTest_C.Name = "uneSelfSupportReserveTest_C"
        Me.uneSelfSupportReserveTest_C.Nullable = True
        Me.uneSelfSupportReserveTest_C.PromptChar = Global.Microsoft.VisualBasic.ChrW(32)
        Me.uneSelfSupportReserveTest_C.Size = New System.Drawing.Size(80, 23)
        Me.uneSelfSupportReserveTest_C.SpinButtonAlignment = Infragistics.Win.ButtonAlignment.Left
        Me.uneSelfSupportReserveTest_C.TabIndex = 1
        Me.uneSelfSupportReserveTest_C.TabNavigation = Infragistics.Win.UltraWinMaskedEdit.MaskedEditTabNavigation.NextControl
        Me.uneSelfSupportReserveTest_C.Value = Nothing
        '
        'lbl24
        '
        Me.lbl24.Location = New System.Drawing.Point(4, 9)
        Me.lbl24.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.lbl24.Name = "lbl24"
        Me.lbl24.Size = New System.Drawing.Size(354, 105)
        Me.lbl24.TabIndex = 0
        Me.lbl24.Text = resources.GetString("lbl24.Text")
        '
        'lbl14
        '
        Me.lbl14.AutoSize = True
        Me.lbl14.Location = New System.Drawing.Point(2, 9)
        Me.lbl14.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.lbl14.Name = "lbl14"
        Me.lbl14.Size = New System.Drawing.Size(286, 15)
        Me.lbl14.TabIndex = 0
        Me.lbl14.Text = "14. Each Parent's Share of the Support Obligation"
        '
        'lbl18
        '
        Me.lbl18.AutoSize = True
        Me.lbl18.Location = New System.Drawing.Point(3, 121)
        Me.lbl18.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.lbl18.Name = "lbl18"
        Me.lbl18.Size = New System.Drawing.Size(289, 15)
        Me.lbl18.TabIndex = 12
        Me.lbl18.Text = "18. Court - Approved Extraordinary Expenses Paid"
        '
        'lbl17
        '
        Me.lbl17.AutoSize = True
        Me.lbl17.Location = New System.Drawing.Point(3, 93)
        Me.lbl17.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.lbl17.Name = "lbl17"
        Me.lbl17.Size = New System.Drawing.Size(264, 15)
        Me.lbl17.TabIndex = 9
        Me.lbl17.Text = "17. Unreimbursed Health Care Expenses Paid"
        '
        'lbl16
        '
        Me.lbl16.AutoSize = True
        Me.lbl16.Location = New System.Drawing.Point(3, 65)
        Me.lbl16.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.lbl16.Name = "lbl16"
        Me.lbl16.Size = New System.Drawing.Size(277, 15)
        Me.lbl16.TabIndex = 6
        Me.lbl16.Text = "16. Health Insurance Premium for the Child Paid"
        '
        'Label22
        '
        Me.Label22.AutoSize = True
        Me.Label22.Location = New System.Drawing.Point(346, 60)
        Me.Label22.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label22.Name = "Label22"
        Me.Label22.Size = New System.Drawing.Size(19, 15)
        Me.Label22.TabIndex = 7
        Me.Label22.Text = "(-)"
        '
        'uneNumOvernights_C
        '
        Me.uneNumOvernights_C.Font = New System.Drawing.Font("Courier New", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.uneNumOvernights_C.FormatString = "#,##0;-#,##0"
        Me.uneNumOvernights_C.Location = New System.Drawing.Point(408, 5)
        Me.uneNumOvernights_C.MaskInput = "nnn"
        Me.uneNumOvernights_C.Name = "uneNumOvernights_C"
        Me.uneNumOvernights_C.Nullable = True
        Me.uneNumOvernights_C.PromptChar = Global.Microsoft.VisualBasic.ChrW(32)
        Me.uneNumOvernights_C.Size = New System.Drawing.Size(38, 23)
        Me.uneNumOvernights_C.SpinButtonAlignment = Infragistics.Win.ButtonAlignment.Left
        Me.uneNumOvernights_C.TabIndex = 1
        Me.uneNumOvernights_C.TabNavigation = Infragistics.Win.UltraWinMaskedEdit.MaskedEditTabNavigation.NextControl
        Me.uneNumOvernights_C.Value = Nothing
        '
        'uneTotalChildSupport_Comb
        '
        Appearance9.BackColor = System.Drawing.Color.Red
        Appearance9.BackColorDisabled = System.Drawing.Color.Red
        Appearance9.FontData.BoldAsString = "False"
        Appearance9.FontData.Name = "Courier New"
        Appearance9.ForeColorDisabled = System.Drawing.Color.White
        Me.uneTotalChildSupport_Comb.Appearance = Appearance9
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
        'pnlN8_N13
        '
        Me.pnlN8_N13.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.pnlN8_N13.Controls.Add(Me.GroupBox1)
        Me.pnlN8_N13.Controls.Add(Me.uneGovtBenefits_Comb)
        Me.pnlN8_N13.Controls.Add(Me.uneCourtApprovedExp_Comb)
        Me.pnlN8_N13.Controls.Add(Me.uneUnReimbursedExp_Comb)
        Me.pnlN8_N13.Controls.Add(Me.uneChildShareInsPremium_Comb)
        Me.pnlN8_N13.Controls.Add(Me.uneWorkRelatedChildCare_Comb)
        Me.pnlN8_N13.Controls.Add(Me.uneTotalChildSupport_Comb)
        Me.pnlN8_N13.Controls.Add(Me.Label17)
        Me.pnlN8_N13.Controls.Add(Me.Label16)
        Me.pnlN8_N13.Controls.Add(Me.Label15)
        Me.pnlN8_N13.Controls.Add(Me.Label14)
        Me.pnlN8_N13.Controls.Add(Me.Label13)
        Me.pnlN8_N13.Controls.Add(Me.btnHealthCare)
        Me.pnlN8_N13.Controls.Add(Me.btnLine8)
        Me.pnlN8_N13.Controls.Add(Me.lbl13)
        Me.pnlN8_N13.Controls.Add(Me.lbl12)
        Me.pnlN8_N13.Controls.Add(Me.lbl11)
        Me.pnlN8_N13.Controls.Add(Me.lbl10)
        Me.pnlN8_N13.Controls.Add(Me.lbl9)
        Me.pnlN8_N13.Controls.Add(Me.lbl8)
        Me.pnlN8_N13.Location = New System.Drawing.Point(0, 783)
        Me.pnlN8_N13.Name = "pnlN8_N13"
        Me.pnlN8_N13.Size = New System.Drawing.Size(777, 176)
        Me.pnlN8_N13.TabIndex = 7
        '
        'GroupBox1
        '
        Me.GroupBox1.Controls.Add(Me.PictureBox2)
        Me.GroupBox1.Controls.Add(Me.PictureBox1)
        Me.GroupBox1.Controls.Add(Me.Label30)
        Me.GroupBox1.Controls.Add(Me.Label31)
        Me.GroupBox1.Location = New System.Drawing.Point(389, -1)
        Me.GroupBox1.Name = "GroupBox1"
        InitializeComponentPart2()
        InitializeComponentPart3()
        InitializeComponentPart4()
        InitializeComponentPart5()
    End Sub
End Class
End Namespace
