Partial Class MainWorksheet
  Inherits System.Windows.Forms.UserControl

  'NOTE: The following procedure is required by the Windows Form Designer
  'It can be modified using the Windows Form Designer.  
  'Do not modify it using the code editor.
  <System.Diagnostics.DebuggerStepThrough()> _
  Private Sub InitializeComponent()
    Dim Appearance1 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
    Dim Appearance3 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
    Dim Appearance4 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
    Dim Appearance5 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
    Dim Appearance6 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
    Dim Appearance2 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
    Dim Appearance7 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
    Me.lblCombinedHeading = New System.Windows.Forms.Label
    Me.lblMother = New System.Windows.Forms.Label
    Me.lblFather = New System.Windows.Forms.Label
    Me.lblCustodialSep = New System.Windows.Forms.Label
    Me.lblCombinedSep = New System.Windows.Forms.Label
    Me.lblNonCustodialSep = New System.Windows.Forms.Label
    Me.txtCaseNo = New System.Windows.Forms.TextBox
    Me.Label1 = New System.Windows.Forms.Label
    Me.lblAllAmountsMustbeWeekly = New System.Windows.Forms.Label
    Me.lblDocketNo = New System.Windows.Forms.Label
    Me.lbl4 = New System.Windows.Forms.Label
    Me.lblFirst = New System.Windows.Forms.Label
    Me.txtRespondent_FirstName = New System.Windows.Forms.TextBox
    Me.lblDef = New System.Windows.Forms.Label
    Me.txtRespondent_LastName = New System.Windows.Forms.TextBox
    Me.txtPetitioner_LastName = New System.Windows.Forms.TextBox
    Me.txtRespondent_MiddleName = New System.Windows.Forms.TextBox
    Me.lblDocketNoSeparator = New System.Windows.Forms.Label
    Me.lblNameSeparator = New System.Windows.Forms.Label
    Me.lblLast = New System.Windows.Forms.Label
    Me.lblMiddle = New System.Windows.Forms.Label
    Me.lbl5 = New System.Windows.Forms.Label
    Me.uneGrossInc_M = New Infragistics.Win.UltraWinEditors.UltraNumericEditor
    Me.uneNumOfChildOtherCourtOrder_F = New Infragistics.Win.UltraWinEditors.UltraNumericEditor
    Me.txtPetitioner_MiddleName = New System.Windows.Forms.TextBox
    Me.txtPetitioner_FirstName = New System.Windows.Forms.TextBox
    Me.lbl2 = New System.Windows.Forms.Label
    Me.lblPlaintiff = New System.Windows.Forms.Label
    Me.lbl3 = New System.Windows.Forms.Label
    Me.lblVs = New System.Windows.Forms.Label
    Me.Panel14 = New System.Windows.Forms.Panel
    Me.uneNumOfChildOtherHasLegalDuty_M = New Infragistics.Win.UltraWinEditors.UltraNumericEditor
    Me.uneNumOfChildOtherCourtOrder_M = New Infragistics.Win.UltraWinEditors.UltraNumericEditor
    Me.uneNumOfChildOtherHasLegalDuty_F = New Infragistics.Win.UltraWinEditors.UltraNumericEditor
    Me.uneOtherChildSupport_M = New Infragistics.Win.UltraWinEditors.UltraNumericEditor
    Me.uneOtherChildSupport_F = New Infragistics.Win.UltraWinEditors.UltraNumericEditor
    Me.uccSupportPaid_Other_M = New ElbeZa.SupportAZ.CalcAmountCtl.ucCalcAmount
    Me.uccAlimonyPaid_M = New ElbeZa.SupportAZ.CalcAmountCtl.ucCalcAmount
    Me.uccAlimonyReceived_M = New ElbeZa.SupportAZ.CalcAmountCtl.ucCalcAmount
    Me.uccAlimonyPaid_F = New ElbeZa.SupportAZ.CalcAmountCtl.ucCalcAmount
    Me.uccAlimonyReceived_F = New ElbeZa.SupportAZ.CalcAmountCtl.ucCalcAmount
    Me.uccSupportPaid_Other_F = New ElbeZa.SupportAZ.CalcAmountCtl.ucCalcAmount
    Me.Label12 = New System.Windows.Forms.Label
    Me.Label5 = New System.Windows.Forms.Label
    Me.Label9 = New System.Windows.Forms.Label
    Me.Label7 = New System.Windows.Forms.Label
    Me.Label6 = New System.Windows.Forms.Label
    Me.Panel11 = New System.Windows.Forms.Panel
    Me.uneNumOfChildInOver12 = New Infragistics.Win.UltraWinEditors.UltraNumericEditor
    Me.uneNumOfChildInThisGuidlines = New Infragistics.Win.UltraWinEditors.UltraNumericEditor
    Me.cboPetitionerIs = New System.Windows.Forms.ComboBox
    Me.txtATLASNo = New System.Windows.Forms.TextBox
    Me.Label51 = New System.Windows.Forms.Label
    Me.Label2 = New System.Windows.Forms.Label
    Me.Label24 = New System.Windows.Forms.Label
    Me.txtCostodialparentis = New System.Windows.Forms.TextBox
    Me.Label15 = New System.Windows.Forms.Label
    Me.Label4 = New System.Windows.Forms.Label
    Me.lblPacsesNoSep = New System.Windows.Forms.Label
    Me.Label23 = New System.Windows.Forms.Label
    Me.Panel13 = New System.Windows.Forms.Panel
    Me.uneGrossInc_F = New Infragistics.Win.UltraWinEditors.UltraNumericEditor
    Me.Panel12 = New System.Windows.Forms.Panel
    Me.Panel15 = New System.Windows.Forms.Panel
    Me.uneShareOfIncome_M = New Infragistics.Win.UltraWinEditors.UltraCurrencyEditor
    Me.uneShareOfIncome_F = New Infragistics.Win.UltraWinEditors.UltraCurrencyEditor
    Me.Label17 = New System.Windows.Forms.Label
    Me.Label20 = New System.Windows.Forms.Label
    Me.Label29 = New System.Windows.Forms.Label
    Me.unePerShareOfIncome_C = New Infragistics.Win.UltraWinEditors.UltraNumericEditor
    Me.uneAdjGrossInc_Com = New Infragistics.Win.UltraWinEditors.UltraNumericEditor
    Me.uneAdjGrossInc_M = New Infragistics.Win.UltraWinEditors.UltraNumericEditor
    Me.uneAdjGrossInc_F = New Infragistics.Win.UltraWinEditors.UltraNumericEditor
    Me.Label8 = New System.Windows.Forms.Label
    Me.Label10 = New System.Windows.Forms.Label
    Me.Panel17 = New System.Windows.Forms.Panel
    Me.pnlNCP = New System.Windows.Forms.Panel
    Me.lblNCP1 = New System.Windows.Forms.Label
    Me.lblNCP2 = New System.Windows.Forms.Label
    Me.lblNCPOvernight = New System.Windows.Forms.Label
    Me.btnHelp = New System.Windows.Forms.Button
    Me.lblNCP3 = New System.Windows.Forms.Label
    Me.unePTCAPercent = New Infragistics.Win.UltraWinEditors.UltraCurrencyEditor
    Me.chkTableB = New System.Windows.Forms.CheckBox
    Me.chkTableA = New System.Windows.Forms.CheckBox
    Me.Label57 = New System.Windows.Forms.Label
    Me.uneParentingTimeCostAdj_F = New Infragistics.Win.UltraWinEditors.UltraNumericEditor
    Me.lblPTCA = New System.Windows.Forms.Label
    Me.uneParentingTimeCostAdj_M = New Infragistics.Win.UltraWinEditors.UltraNumericEditor
    Me.Panel19 = New System.Windows.Forms.Panel
    Me.Label59 = New System.Windows.Forms.Label
    Me.uneNumOfChildrenOver12 = New Infragistics.Win.UltraWinEditors.UltraNumericEditor
    Me.PictureBox1 = New System.Windows.Forms.PictureBox
    Me.Label36 = New System.Windows.Forms.Label
    Me.btnChildCareExpAdj = New System.Windows.Forms.Button
    Me.uneTeenChildExpAdj_Com = New Infragistics.Win.UltraWinEditors.UltraNumericEditor
    Me.uneExtraordinaryChildExp_Com = New Infragistics.Win.UltraWinEditors.UltraNumericEditor
    Me.uneEdu_Exp_Com = New Infragistics.Win.UltraWinEditors.UltraNumericEditor
    Me.uneNetChildCareCost_Com = New Infragistics.Win.UltraWinEditors.UltraNumericEditor
    Me.uneMedicalSupport_Com = New Infragistics.Win.UltraWinEditors.UltraNumericEditor
    Me.uneTotalExpenses_Com = New Infragistics.Win.UltraWinEditors.UltraNumericEditor
    Me.Label3 = New System.Windows.Forms.Label
    Me.Label14 = New System.Windows.Forms.Label
    Me.Label25 = New System.Windows.Forms.Label
    Me.Label11 = New System.Windows.Forms.Label
    Me.Label19 = New System.Windows.Forms.Label
    Me.Label18 = New System.Windows.Forms.Label
    Me.Label13 = New System.Windows.Forms.Label
    Me.Label16 = New System.Windows.Forms.Label
    Me.Panel20 = New System.Windows.Forms.Panel
    Me.PictureBox2 = New System.Windows.Forms.PictureBox
    Me.btnChildCareExpAdj1 = New System.Windows.Forms.Button
    Me.Label58 = New System.Windows.Forms.Label
    Me.Label33 = New System.Windows.Forms.Label
    Me.Label34 = New System.Windows.Forms.Label
    Me.Label35 = New System.Windows.Forms.Label
    Me.Label22 = New System.Windows.Forms.Label
    Me.Label26 = New System.Windows.Forms.Label
    Me.Label41 = New System.Windows.Forms.Label
    Me.uneExtradChildExp_F = New Infragistics.Win.UltraWinEditors.UltraNumericEditor
    Me.uneNetChildCareCost_F = New Infragistics.Win.UltraWinEditors.UltraNumericEditor
    Me.uneExtradChildExp_M = New Infragistics.Win.UltraWinEditors.UltraNumericEditor
    Me.uneNetChildCareCost_M = New Infragistics.Win.UltraWinEditors.UltraNumericEditor
    Me.uneEduExpenses_F = New Infragistics.Win.UltraWinEditors.UltraNumericEditor
    Me.uneEduExpenses_M = New Infragistics.Win.UltraWinEditors.UltraNumericEditor
    Me.uneMed_De_Ve_F = New Infragistics.Win.UltraWinEditors.UltraNumericEditor
    Me.uneMed_De_Ve_M = New Infragistics.Win.UltraWinEditors.UltraNumericEditor
    Me.Panel22 = New System.Windows.Forms.Panel
    Me.uccCOArrearsPaid = New ElbeZa.SupportAZ.CalcAmountCtl.ucCalcAmount
    Me.uneObligorTestInc = New Infragistics.Win.UltraWinEditors.UltraNumericEditor
    Me.uneSelfSupportReserveAmt = New Infragistics.Win.UltraWinEditors.UltraNumericEditor
    Me.Label44 = New System.Windows.Forms.Label
    Me.Label42 = New System.Windows.Forms.Label
    Me.Label46 = New System.Windows.Forms.Label
    Me.Label43 = New System.Windows.Forms.Label
    Me.Label45 = New System.Windows.Forms.Label
    Me.Panel23 = New System.Windows.Forms.Panel
    Me.chkManualSupportOrder = New System.Windows.Forms.CheckBox
    Me.Label47 = New System.Windows.Forms.Label
    Me.lblLine13 = New System.Windows.Forms.Label
    Me.Label48 = New System.Windows.Forms.Label
    Me.uneSupportOrdered_F = New Infragistics.Win.UltraWinEditors.UltraNumericEditor
    Me.uneSupportOrdered_M = New Infragistics.Win.UltraWinEditors.UltraNumericEditor
    Me.lblNotes = New System.Windows.Forms.Label
    Me.txtNotes = New System.Windows.Forms.TextBox
    Me.txtComments = New System.Windows.Forms.TextBox
    Me.Label50 = New System.Windows.Forms.Label
    Me.Panel1 = New System.Windows.Forms.Panel
    Me.Label55 = New System.Windows.Forms.Label
    Me.uneBasicSupportAmt_Com = New Infragistics.Win.UltraWinEditors.UltraNumericEditor
    Me.Panel2 = New System.Windows.Forms.Panel
    Me.uneTotalSupportShare_M = New Infragistics.Win.UltraWinEditors.UltraCurrencyEditor
    Me.Label21 = New System.Windows.Forms.Label
    Me.uneTotalSupportShare_F = New Infragistics.Win.UltraWinEditors.UltraCurrencyEditor
    Me.Label30 = New System.Windows.Forms.Label
    Me.Label31 = New System.Windows.Forms.Label
    Me.uneTotalChildSupportOblig_Com = New Infragistics.Win.UltraWinEditors.UltraNumericEditor
    Me.Panel3 = New System.Windows.Forms.Panel
    Me.Label27 = New System.Windows.Forms.Label
    Me.Label28 = New System.Windows.Forms.Label
    Me.uneAdjustSubTotal_F = New Infragistics.Win.UltraWinEditors.UltraNumericEditor
    Me.uneAdjustSubTotal_M = New Infragistics.Win.UltraWinEditors.UltraNumericEditor
    Me.Panel4 = New System.Windows.Forms.Panel
    Me.Label37 = New System.Windows.Forms.Label
    Me.Label49 = New System.Windows.Forms.Label
    Me.Label40 = New System.Windows.Forms.Label
    Me.lblLine11 = New System.Windows.Forms.Label
    Me.Label32 = New System.Windows.Forms.Label
    Me.lblLine10 = New System.Windows.Forms.Label
    Me.uneGuidLIneSupportAmt_F = New Infragistics.Win.UltraWinEditors.UltraNumericEditor
    Me.Label39 = New System.Windows.Forms.Label
    Me.uneEqlShareSupAMt_F = New Infragistics.Win.UltraWinEditors.UltraNumericEditor
    Me.uneGuidLIneSupportAmt_M = New Infragistics.Win.UltraWinEditors.UltraNumericEditor
    Me.Label38 = New System.Windows.Forms.Label
    Me.uneEqlShareSupAMt_M = New Infragistics.Win.UltraWinEditors.UltraNumericEditor
    Me.unePreliminarySupAmt_F = New Infragistics.Win.UltraWinEditors.UltraNumericEditor
    Me.unePreliminarySupAmt_M = New Infragistics.Win.UltraWinEditors.UltraNumericEditor
    Me.Label54 = New System.Windows.Forms.Label
    Me.dtPreparedDt = New System.Windows.Forms.DateTimePicker
    CType(Me.uneGrossInc_M, System.ComponentModel.ISupportInitialize).BeginInit()
    CType(Me.uneNumOfChildOtherCourtOrder_F, System.ComponentModel.ISupportInitialize).BeginInit()
    Me.Panel14.SuspendLayout()
    CType(Me.uneNumOfChildOtherHasLegalDuty_M, System.ComponentModel.ISupportInitialize).BeginInit()
    CType(Me.uneNumOfChildOtherCourtOrder_M, System.ComponentModel.ISupportInitialize).BeginInit()
    CType(Me.uneNumOfChildOtherHasLegalDuty_F, System.ComponentModel.ISupportInitialize).BeginInit()
    CType(Me.uneOtherChildSupport_M, System.ComponentModel.ISupportInitialize).BeginInit()
    CType(Me.uneOtherChildSupport_F, System.ComponentModel.ISupportInitialize).BeginInit()
    Me.Panel11.SuspendLayout()
    CType(Me.uneNumOfChildInOver12, System.ComponentModel.ISupportInitialize).BeginInit()
    CType(Me.uneNumOfChildInThisGuidlines, System.ComponentModel.ISupportInitialize).BeginInit()
    Me.Panel13.SuspendLayout()
    CType(Me.uneGrossInc_F, System.ComponentModel.ISupportInitialize).BeginInit()
    Me.Panel12.SuspendLayout()
    Me.Panel15.SuspendLayout()
    CType(Me.uneShareOfIncome_M, System.ComponentModel.ISupportInitialize).BeginInit()
    CType(Me.uneShareOfIncome_F, System.ComponentModel.ISupportInitialize).BeginInit()
    CType(Me.unePerShareOfIncome_C, System.ComponentModel.ISupportInitialize).BeginInit()
    CType(Me.uneAdjGrossInc_Com, System.ComponentModel.ISupportInitialize).BeginInit()
    CType(Me.uneAdjGrossInc_M, System.ComponentModel.ISupportInitialize).BeginInit()
    CType(Me.uneAdjGrossInc_F, System.ComponentModel.ISupportInitialize).BeginInit()
    Me.Panel17.SuspendLayout()
    Me.pnlNCP.SuspendLayout()
    CType(Me.unePTCAPercent, System.ComponentModel.ISupportInitialize).BeginInit()
    CType(Me.uneParentingTimeCostAdj_F, System.ComponentModel.ISupportInitialize).BeginInit()
    CType(Me.uneParentingTimeCostAdj_M, System.ComponentModel.ISupportInitialize).BeginInit()
    Me.Panel19.SuspendLayout()
    CType(Me.uneNumOfChildrenOver12, System.ComponentModel.ISupportInitialize).BeginInit()
    CType(Me.PictureBox1, System.ComponentModel.ISupportInitialize).BeginInit()
    CType(Me.uneTeenChildExpAdj_Com, System.ComponentModel.ISupportInitialize).BeginInit()
    CType(Me.uneExtraordinaryChildExp_Com, System.ComponentModel.ISupportInitialize).BeginInit()
    CType(Me.uneEdu_Exp_Com, System.ComponentModel.ISupportInitialize).BeginInit()
    CType(Me.uneNetChildCareCost_Com, System.ComponentModel.ISupportInitialize).BeginInit()
    CType(Me.uneMedicalSupport_Com, System.ComponentModel.ISupportInitialize).BeginInit()
    CType(Me.uneTotalExpenses_Com, System.ComponentModel.ISupportInitialize).BeginInit()
    Me.Panel20.SuspendLayout()
    CType(Me.PictureBox2, System.ComponentModel.ISupportInitialize).BeginInit()
    CType(Me.uneExtradChildExp_F, System.ComponentModel.ISupportInitialize).BeginInit()
    CType(Me.uneNetChildCareCost_F, System.ComponentModel.ISupportInitialize).BeginInit()
    CType(Me.uneExtradChildExp_M, System.ComponentModel.ISupportInitialize).BeginInit()
    CType(Me.uneNetChildCareCost_M, System.ComponentModel.ISupportInitialize).BeginInit()
    CType(Me.uneEduExpenses_F, System.ComponentModel.ISupportInitialize).BeginInit()
    CType(Me.uneEduExpenses_M, System.ComponentModel.ISupportInitialize).BeginInit()
    CType(Me.uneMed_De_Ve_F, System.ComponentModel.ISupportInitialize).BeginInit()
    CType(Me.uneMed_De_Ve_M, System.ComponentModel.ISupportInitialize).BeginInit()
    Me.Panel22.SuspendLayout()
    CType(Me.uneObligorTestInc, System.ComponentModel.ISupportInitialize).BeginInit()
    CType(Me.uneSelfSupportReserveAmt, System.ComponentModel.ISupportInitialize).BeginInit()
    Me.Panel23.SuspendLayout()
    CType(Me.uneSupportOrdered_F, System.ComponentModel.ISupportInitialize).BeginInit()
    CType(Me.uneSupportOrdered_M, System.ComponentModel.ISupportInitialize).BeginInit()
    Me.Panel1.SuspendLayout()
    CType(Me.uneBasicSupportAmt_Com, System.ComponentModel.ISupportInitialize).BeginInit()
    Me.Panel2.SuspendLayout()
    CType(Me.uneTotalSupportShare_M, System.ComponentModel.ISupportInitialize).BeginInit()
    CType(Me.uneTotalSupportShare_F, System.ComponentModel.ISupportInitialize).BeginInit()
    CType(Me.uneTotalChildSupportOblig_Com, System.ComponentModel.ISupportInitialize).BeginInit()
    Me.Panel3.SuspendLayout()
    CType(Me.uneAdjustSubTotal_F, System.ComponentModel.ISupportInitialize).BeginInit()
    CType(Me.uneAdjustSubTotal_M, System.ComponentModel.ISupportInitialize).BeginInit()
    Me.Panel4.SuspendLayout()
    CType(Me.uneGuidLIneSupportAmt_F, System.ComponentModel.ISupportInitialize).BeginInit()
    CType(Me.uneEqlShareSupAMt_F, System.ComponentModel.ISupportInitialize).BeginInit()
    CType(Me.uneGuidLIneSupportAmt_M, System.ComponentModel.ISupportInitialize).BeginInit()
    CType(Me.uneEqlShareSupAMt_M, System.ComponentModel.ISupportInitialize).BeginInit()
    CType(Me.unePreliminarySupAmt_F, System.ComponentModel.ISupportInitialize).BeginInit()
    CType(Me.unePreliminarySupAmt_M, System.ComponentModel.ISupportInitialize).BeginInit()
    Me.SuspendLayout()
    '
    'lblCombinedHeading
    '
    Me.lblCombinedHeading.AutoSize = True
    Me.lblCombinedHeading.Location = New System.Drawing.Point(663, 6)
    Me.lblCombinedHeading.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
    Me.lblCombinedHeading.Name = "lblCombinedHeading"
    Me.lblCombinedHeading.Size = New System.Drawing.Size(68, 15)
    Me.lblCombinedHeading.TabIndex = 7
    Me.lblCombinedHeading.Text = "COMBINED"
    '
    'lblMother
    '
    Me.lblMother.AutoSize = True
    Me.lblMother.Location = New System.Drawing.Point(544, 6)
    Me.lblMother.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
    Me.lblMother.Name = "lblMother"
    Me.lblMother.Size = New System.Drawing.Size(56, 15)
    Me.lblMother.TabIndex = 5
    Me.lblMother.Text = "MOTHER"
    '
    'lblFather
    '
    Me.lblFather.AutoSize = True
    Me.lblFather.Location = New System.Drawing.Point(392, 6)
    Me.lblFather.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
    Me.lblFather.Name = "lblFather"
    Me.lblFather.Size = New System.Drawing.Size(51, 15)
    Me.lblFather.TabIndex = 3
    Me.lblFather.Text = "FATHER"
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
    'lblCombinedSep
    '
    Me.lblCombinedSep.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
    Me.lblCombinedSep.Location = New System.Drawing.Point(635, 0)
    Me.lblCombinedSep.Name = "lblCombinedSep"
    Me.lblCombinedSep.Size = New System.Drawing.Size(1, 47)
    Me.lblCombinedSep.TabIndex = 6
    Me.lblCombinedSep.Text = "Label6"
    '
    'lblNonCustodialSep
    '
    Me.lblNonCustodialSep.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
    Me.lblNonCustodialSep.Location = New System.Drawing.Point(498, 0)
    Me.lblNonCustodialSep.Name = "lblNonCustodialSep"
    Me.lblNonCustodialSep.Size = New System.Drawing.Size(1, 47)
    Me.lblNonCustodialSep.TabIndex = 4
    Me.lblNonCustodialSep.Text = "Label7"
    '
    'txtCaseNo
    '
    Me.txtCaseNo.Font = New System.Drawing.Font("Courier New", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
    Me.txtCaseNo.Location = New System.Drawing.Point(579, 8)
    Me.txtCaseNo.Margin = New System.Windows.Forms.Padding(4)
    Me.txtCaseNo.MaxLength = 10
    Me.txtCaseNo.Name = "txtCaseNo"
    Me.txtCaseNo.ReadOnly = True
    Me.txtCaseNo.Size = New System.Drawing.Size(156, 21)
    Me.txtCaseNo.TabIndex = 16
    Me.txtCaseNo.TabStop = False
    '
    'Label1
    '
    Me.Label1.AutoSize = True
    Me.Label1.ForeColor = System.Drawing.Color.Red
    Me.Label1.Location = New System.Drawing.Point(3, 20)
    Me.Label1.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
    Me.Label1.Name = "Label1"
    Me.Label1.Size = New System.Drawing.Size(331, 15)
    Me.Label1.TabIndex = 1
    Me.Label1.Text = "(Use ""Calc"" button to convert values to monthly amounts)"
    '
    'lblAllAmountsMustbeWeekly
    '
    Me.lblAllAmountsMustbeWeekly.AutoSize = True
    Me.lblAllAmountsMustbeWeekly.ForeColor = System.Drawing.Color.Red
    Me.lblAllAmountsMustbeWeekly.Location = New System.Drawing.Point(52, 4)
    Me.lblAllAmountsMustbeWeekly.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
    Me.lblAllAmountsMustbeWeekly.Name = "lblAllAmountsMustbeWeekly"
    Me.lblAllAmountsMustbeWeekly.Size = New System.Drawing.Size(203, 15)
    Me.lblAllAmountsMustbeWeekly.TabIndex = 0
    Me.lblAllAmountsMustbeWeekly.Text = "ALL AMOUNTS MUST BE MONTHLY"
    '
    'lblDocketNo
    '
    Me.lblDocketNo.AutoSize = True
    Me.lblDocketNo.Location = New System.Drawing.Point(506, 11)
    Me.lblDocketNo.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
    Me.lblDocketNo.Name = "lblDocketNo"
    Me.lblDocketNo.Size = New System.Drawing.Size(57, 15)
    Me.lblDocketNo.TabIndex = 15
    Me.lblDocketNo.Text = "Case No:"
    '
    'lbl4
    '
    Me.lbl4.Location = New System.Drawing.Point(5, 39)
    Me.lbl4.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
    Me.lbl4.Name = "lbl4"
    Me.lbl4.Size = New System.Drawing.Size(341, 30)
    Me.lbl4.TabIndex = 4
    Me.lbl4.Text = "1b. Court-Ordered Alimony Received (Current and/or Past           Relationships)"
    '
    'lblFirst
    '
    Me.lblFirst.AutoSize = True
    Me.lblFirst.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
    Me.lblFirst.Location = New System.Drawing.Point(183, 4)
    Me.lblFirst.Name = "lblFirst"
    Me.lblFirst.Size = New System.Drawing.Size(32, 15)
    Me.lblFirst.TabIndex = 0
    Me.lblFirst.Text = "First"
    '
    'txtRespondent_FirstName
    '
    Me.txtRespondent_FirstName.Font = New System.Drawing.Font("Courier New", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
    Me.txtRespondent_FirstName.Location = New System.Drawing.Point(123, 61)
    Me.txtRespondent_FirstName.Margin = New System.Windows.Forms.Padding(4)
    Me.txtRespondent_FirstName.MaxLength = 33
    Me.txtRespondent_FirstName.Name = "txtRespondent_FirstName"
    Me.txtRespondent_FirstName.ReadOnly = True
    Me.txtRespondent_FirstName.Size = New System.Drawing.Size(140, 21)
    Me.txtRespondent_FirstName.TabIndex = 9
    Me.txtRespondent_FirstName.TabStop = False
    '
    'lblDef
    '
    Me.lblDef.AutoSize = True
    Me.lblDef.Location = New System.Drawing.Point(44, 64)
    Me.lblDef.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
    Me.lblDef.Name = "lblDef"
    Me.lblDef.Size = New System.Drawing.Size(75, 15)
    Me.lblDef.TabIndex = 8
    Me.lblDef.Text = "Respondent"
    '
    'txtRespondent_LastName
    '
    Me.txtRespondent_LastName.Font = New System.Drawing.Font("Courier New", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
    Me.txtRespondent_LastName.Location = New System.Drawing.Point(349, 61)
    Me.txtRespondent_LastName.Margin = New System.Windows.Forms.Padding(4)
    Me.txtRespondent_LastName.MaxLength = 33
    Me.txtRespondent_LastName.Name = "txtRespondent_LastName"
    Me.txtRespondent_LastName.ReadOnly = True
    Me.txtRespondent_LastName.Size = New System.Drawing.Size(140, 21)
    Me.txtRespondent_LastName.TabIndex = 11
    Me.txtRespondent_LastName.TabStop = False
    '
    'txtPetitioner_LastName
    '
    Me.txtPetitioner_LastName.Font = New System.Drawing.Font("Courier New", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
    Me.txtPetitioner_LastName.Location = New System.Drawing.Point(349, 22)
    Me.txtPetitioner_LastName.Margin = New System.Windows.Forms.Padding(4)
    Me.txtPetitioner_LastName.MaxLength = 33
    Me.txtPetitioner_LastName.Name = "txtPetitioner_LastName"
    Me.txtPetitioner_LastName.ReadOnly = True
    Me.txtPetitioner_LastName.Size = New System.Drawing.Size(140, 21)
    Me.txtPetitioner_LastName.TabIndex = 6
    Me.txtPetitioner_LastName.TabStop = False
    '
    'txtRespondent_MiddleName
    '
    Me.txtRespondent_MiddleName.Font = New System.Drawing.Font("Courier New", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
    Me.txtRespondent_MiddleName.Location = New System.Drawing.Point(268, 61)
    Me.txtRespondent_MiddleName.Margin = New System.Windows.Forms.Padding(4)
    Me.txtRespondent_MiddleName.MaxLength = 33
    Me.txtRespondent_MiddleName.Name = "txtRespondent_MiddleName"
    Me.txtRespondent_MiddleName.ReadOnly = True
    Me.txtRespondent_MiddleName.Size = New System.Drawing.Size(76, 21)
    Me.txtRespondent_MiddleName.TabIndex = 10
    Me.txtRespondent_MiddleName.TabStop = False
    '
    'lblDocketNoSeparator
    '
    Me.lblDocketNoSeparator.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
    Me.lblDocketNoSeparator.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
    Me.lblDocketNoSeparator.Location = New System.Drawing.Point(499, 39)
    Me.lblDocketNoSeparator.Name = "lblDocketNoSeparator"
    Me.lblDocketNoSeparator.Size = New System.Drawing.Size(277, 1)
    Me.lblDocketNoSeparator.TabIndex = 17
    Me.lblDocketNoSeparator.Text = "Label5"
    '
    'lblNameSeparator
    '
    Me.lblNameSeparator.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
    Me.lblNameSeparator.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
    Me.lblNameSeparator.Location = New System.Drawing.Point(498, 0)
    Me.lblNameSeparator.Name = "lblNameSeparator"
    Me.lblNameSeparator.Size = New System.Drawing.Size(1, 165)
    Me.lblNameSeparator.TabIndex = 14
    Me.lblNameSeparator.Text = "Label3"
    '
    'lblLast
    '
    Me.lblLast.AutoSize = True
    Me.lblLast.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
    Me.lblLast.Location = New System.Drawing.Point(409, 4)
    Me.lblLast.Name = "lblLast"
    Me.lblLast.Size = New System.Drawing.Size(32, 15)
    Me.lblLast.TabIndex = 2
    Me.lblLast.Text = "Last"
    '
    'lblMiddle
    '
    Me.lblMiddle.AutoSize = True
    Me.lblMiddle.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
    Me.lblMiddle.Location = New System.Drawing.Point(288, 4)
    Me.lblMiddle.Name = "lblMiddle"
    Me.lblMiddle.Size = New System.Drawing.Size(44, 15)
    Me.lblMiddle.TabIndex = 1
    Me.lblMiddle.Text = "Middle"
    '
    'lbl5
    '
    Me.lbl5.Location = New System.Drawing.Point(5, 72)
    Me.lbl5.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
    Me.lbl5.Name = "lbl5"
    Me.lbl5.Size = New System.Drawing.Size(341, 14)
    Me.lbl5.TabIndex = 8
    Me.lbl5.Text = "1c. Court-Ordered Support Being Paid for Other Children Father   "
    '
    'uneGrossInc_M
    '
    Appearance1.BackColor = System.Drawing.Color.Red
    Appearance1.BackColorDisabled = System.Drawing.Color.Red
    Appearance1.FontData.BoldAsString = "False"
    Appearance1.FontData.Name = "Courier New"
    Appearance1.ForeColorDisabled = System.Drawing.Color.White
    Me.uneGrossInc_M.Appearance = Appearance1
    Me.uneGrossInc_M.BackColor = System.Drawing.Color.Red
    Me.uneGrossInc_M.Enabled = False
    Me.uneGrossInc_M.Font = New System.Drawing.Font("Courier New", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
    Me.uneGrossInc_M.FormatString = "#,##0;-#,##0"
    Me.uneGrossInc_M.Location = New System.Drawing.Point(539, 6)
    Me.uneGrossInc_M.MaskInput = "-nnn,nnn,nnn"
    Me.uneGrossInc_M.Name = "uneGrossInc_M"
    Me.uneGrossInc_M.Nullable = True
    Me.uneGrossInc_M.PromptChar = Global.Microsoft.VisualBasic.ChrW(32)
    Me.uneGrossInc_M.Size = New System.Drawing.Size(80, 23)
    Me.uneGrossInc_M.SpinButtonAlignment = Infragistics.Win.ButtonAlignment.Left
    Me.uneGrossInc_M.TabIndex = 2
    Me.uneGrossInc_M.TabNavigation = Infragistics.Win.UltraWinMaskedEdit.MaskedEditTabNavigation.NextControl
    Me.uneGrossInc_M.Value = Nothing
    '
    'uneNumOfChildOtherCourtOrder_F
    '
    Appearance3.BackColor = System.Drawing.Color.Red
    Appearance3.BackColorDisabled = System.Drawing.Color.Red
    Appearance3.FontData.BoldAsString = "False"
    Appearance3.FontData.Name = "Courier New"
    Appearance3.ForeColorDisabled = System.Drawing.Color.White
    Me.uneNumOfChildOtherCourtOrder_F.Appearance = Appearance3
    Me.uneNumOfChildOtherCourtOrder_F.AutoSize = False
    Me.uneNumOfChildOtherCourtOrder_F.BackColor = System.Drawing.Color.Red
    Me.uneNumOfChildOtherCourtOrder_F.Enabled = False
    Me.uneNumOfChildOtherCourtOrder_F.Font = New System.Drawing.Font("Courier New", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
    Me.uneNumOfChildOtherCourtOrder_F.FormatString = "#,##0;-#,##0"
    Me.uneNumOfChildOtherCourtOrder_F.Location = New System.Drawing.Point(74, 87)
    Me.uneNumOfChildOtherCourtOrder_F.MaskInput = "-nnn,nnn,nnn"
    Me.uneNumOfChildOtherCourtOrder_F.Name = "uneNumOfChildOtherCourtOrder_F"
    Me.uneNumOfChildOtherCourtOrder_F.Nullable = True
    Me.uneNumOfChildOtherCourtOrder_F.PromptChar = Global.Microsoft.VisualBasic.ChrW(32)
    Me.uneNumOfChildOtherCourtOrder_F.Size = New System.Drawing.Size(32, 20)
    Me.uneNumOfChildOtherCourtOrder_F.SpinButtonAlignment = Infragistics.Win.ButtonAlignment.Left
    Me.uneNumOfChildOtherCourtOrder_F.TabIndex = 1
    Me.uneNumOfChildOtherCourtOrder_F.TabNavigation = Infragistics.Win.UltraWinMaskedEdit.MaskedEditTabNavigation.NextControl
    Me.uneNumOfChildOtherCourtOrder_F.Value = Nothing
    '
    'txtPetitioner_MiddleName
    '
    Me.txtPetitioner_MiddleName.Font = New System.Drawing.Font("Courier New", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
    Me.txtPetitioner_MiddleName.Location = New System.Drawing.Point(268, 22)
    Me.txtPetitioner_MiddleName.Margin = New System.Windows.Forms.Padding(4)
    Me.txtPetitioner_MiddleName.MaxLength = 33
    Me.txtPetitioner_MiddleName.Name = "txtPetitioner_MiddleName"
    Me.txtPetitioner_MiddleName.ReadOnly = True
    Me.txtPetitioner_MiddleName.Size = New System.Drawing.Size(76, 21)
    Me.txtPetitioner_MiddleName.TabIndex = 5
    Me.txtPetitioner_MiddleName.TabStop = False
    '
    'txtPetitioner_FirstName
    '
    Me.txtPetitioner_FirstName.Font = New System.Drawing.Font("Courier New", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
    Me.txtPetitioner_FirstName.Location = New System.Drawing.Point(123, 22)
    Me.txtPetitioner_FirstName.Margin = New System.Windows.Forms.Padding(4)
    Me.txtPetitioner_FirstName.MaxLength = 33
    Me.txtPetitioner_FirstName.Name = "txtPetitioner_FirstName"
    Me.txtPetitioner_FirstName.ReadOnly = True
    Me.txtPetitioner_FirstName.Size = New System.Drawing.Size(140, 21)
    Me.txtPetitioner_FirstName.TabIndex = 1
    Me.txtPetitioner_FirstName.TabStop = False
    '
    'lbl2
    '
    Me.lbl2.AutoSize = True
    Me.lbl2.Location = New System.Drawing.Point(5, 9)
    Me.lbl2.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
    Me.lbl2.Name = "lbl2"
    Me.lbl2.Size = New System.Drawing.Size(149, 15)
    Me.lbl2.TabIndex = 0
    Me.lbl2.Text = "1.  Gross Monthly Income"
    '
    'lblPlaintiff
    '
    Me.lblPlaintiff.AutoSize = True
    Me.lblPlaintiff.Location = New System.Drawing.Point(57, 25)
    Me.lblPlaintiff.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
    Me.lblPlaintiff.Name = "lblPlaintiff"
    Me.lblPlaintiff.Size = New System.Drawing.Size(62, 15)
    Me.lblPlaintiff.TabIndex = 3
    Me.lblPlaintiff.Text = "Petitioner"
    '
    'lbl3
    '
    Me.lbl3.Location = New System.Drawing.Point(5, 5)
    Me.lbl3.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
    Me.lbl3.Name = "lbl3"
    Me.lbl3.Size = New System.Drawing.Size(341, 31)
    Me.lbl3.TabIndex = 0
    Me.lbl3.Text = "1a. Court-Ordered Alimony Paid (Current and/or Past                    Relationsh" & _
        "ips)"
    '
    'lblVs
    '
    Me.lblVs.AutoSize = True
    Me.lblVs.Location = New System.Drawing.Point(274, 44)
    Me.lblVs.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
    Me.lblVs.Name = "lblVs"
    Me.lblVs.Size = New System.Drawing.Size(20, 15)
    Me.lblVs.TabIndex = 7
    Me.lblVs.Text = "vs"
    '
    'Panel14
    '
    Me.Panel14.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
    Me.Panel14.Controls.Add(Me.uneNumOfChildOtherHasLegalDuty_M)
    Me.Panel14.Controls.Add(Me.uneNumOfChildOtherCourtOrder_M)
    Me.Panel14.Controls.Add(Me.uneNumOfChildOtherHasLegalDuty_F)
    Me.Panel14.Controls.Add(Me.uneNumOfChildOtherCourtOrder_F)
    Me.Panel14.Controls.Add(Me.uneOtherChildSupport_M)
    Me.Panel14.Controls.Add(Me.uneOtherChildSupport_F)
    Me.Panel14.Controls.Add(Me.uccSupportPaid_Other_M)
    Me.Panel14.Controls.Add(Me.uccAlimonyPaid_M)
    Me.Panel14.Controls.Add(Me.uccAlimonyReceived_M)
    Me.Panel14.Controls.Add(Me.uccAlimonyPaid_F)
    Me.Panel14.Controls.Add(Me.uccAlimonyReceived_F)
    Me.Panel14.Controls.Add(Me.uccSupportPaid_Other_F)
    Me.Panel14.Controls.Add(Me.Label12)
    Me.Panel14.Controls.Add(Me.Label5)
    Me.Panel14.Controls.Add(Me.Label9)
    Me.Panel14.Controls.Add(Me.Label7)
    Me.Panel14.Controls.Add(Me.Label6)
    Me.Panel14.Controls.Add(Me.lbl5)
    Me.Panel14.Controls.Add(Me.lbl3)
    Me.Panel14.Controls.Add(Me.lbl4)
    Me.Panel14.Location = New System.Drawing.Point(3, 263)
    Me.Panel14.Name = "Panel14"
    Me.Panel14.Size = New System.Drawing.Size(777, 154)
    Me.Panel14.TabIndex = 3
    '
    'uneNumOfChildOtherHasLegalDuty_M
    '
    Appearance4.BackColor = System.Drawing.Color.Red
    Appearance4.BackColorDisabled = System.Drawing.Color.Red
    Appearance4.FontData.BoldAsString = "False"
    Appearance4.FontData.Name = "Courier New"
    Appearance4.ForeColorDisabled = System.Drawing.Color.White
    Me.uneNumOfChildOtherHasLegalDuty_M.Appearance = Appearance4
    Me.uneNumOfChildOtherHasLegalDuty_M.AutoSize = False
    Me.uneNumOfChildOtherHasLegalDuty_M.BackColor = System.Drawing.Color.Red
    Me.uneNumOfChildOtherHasLegalDuty_M.Enabled = False
    Me.uneNumOfChildOtherHasLegalDuty_M.Font = New System.Drawing.Font("Courier New", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
    Me.uneNumOfChildOtherHasLegalDuty_M.FormatString = "#,##0;-#,##0"
    Me.uneNumOfChildOtherHasLegalDuty_M.Location = New System.Drawing.Point(168, 127)
    Me.uneNumOfChildOtherHasLegalDuty_M.MaskInput = "-nnn,nnn,nnn"
    Me.uneNumOfChildOtherHasLegalDuty_M.Name = "uneNumOfChildOtherHasLegalDuty_M"
    Me.uneNumOfChildOtherHasLegalDuty_M.Nullable = True
    Me.uneNumOfChildOtherHasLegalDuty_M.PromptChar = Global.Microsoft.VisualBasic.ChrW(32)
    Me.uneNumOfChildOtherHasLegalDuty_M.Size = New System.Drawing.Size(33, 20)
    Me.uneNumOfChildOtherHasLegalDuty_M.SpinButtonAlignment = Infragistics.Win.ButtonAlignment.Left
    Me.uneNumOfChildOtherHasLegalDuty_M.TabIndex = 1
    Me.uneNumOfChildOtherHasLegalDuty_M.TabNavigation = Infragistics.Win.UltraWinMaskedEdit.MaskedEditTabNavigation.NextControl
    Me.uneNumOfChildOtherHasLegalDuty_M.Value = Nothing
    '
    'uneNumOfChildOtherCourtOrder_M
    '
    Appearance5.BackColor = System.Drawing.Color.Red
    Appearance5.BackColorDisabled = System.Drawing.Color.Red
    Appearance5.FontData.BoldAsString = "False"
    Appearance5.FontData.Name = "Courier New"
    Appearance5.ForeColorDisabled = System.Drawing.Color.White
    Me.uneNumOfChildOtherCourtOrder_M.Appearance = Appearance5
    Me.uneNumOfChildOtherCourtOrder_M.AutoSize = False
    Me.uneNumOfChildOtherCourtOrder_M.BackColor = System.Drawing.Color.Red
    Me.uneNumOfChildOtherCourtOrder_M.Enabled = False
    Me.uneNumOfChildOtherCourtOrder_M.Font = New System.Drawing.Font("Courier New", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
    Me.uneNumOfChildOtherCourtOrder_M.FormatString = "#,##0;-#,##0"
    Me.uneNumOfChildOtherCourtOrder_M.Location = New System.Drawing.Point(169, 87)
    Me.uneNumOfChildOtherCourtOrder_M.MaskInput = "-nnn,nnn,nnn"
    Me.uneNumOfChildOtherCourtOrder_M.Name = "uneNumOfChildOtherCourtOrder_M"
    Me.uneNumOfChildOtherCourtOrder_M.Nullable = True
    Me.uneNumOfChildOtherCourtOrder_M.PromptChar = Global.Microsoft.VisualBasic.ChrW(32)
    Me.uneNumOfChildOtherCourtOrder_M.Size = New System.Drawing.Size(33, 20)
    Me.uneNumOfChildOtherCourtOrder_M.SpinButtonAlignment = Infragistics.Win.ButtonAlignment.Left
    Me.uneNumOfChildOtherCourtOrder_M.TabIndex = 1
    Me.uneNumOfChildOtherCourtOrder_M.TabNavigation = Infragistics.Win.UltraWinMaskedEdit.MaskedEditTabNavigation.NextControl
    Me.uneNumOfChildOtherCourtOrder_M.Value = Nothing
    '
    'uneNumOfChildOtherHasLegalDuty_F
    '
    Appearance6.BackColor = System.Drawing.Color.Red
    Appearance6.BackColorDisabled = System.Drawing.Color.Red
    Appearance6.FontData.BoldAsString = "False"
    Appearance6.FontData.Name = "Courier New"
    Appearance6.ForeColorDisabled = System.Drawing.Color.White
    Me.uneNumOfChildOtherHasLegalDuty_F.Appearance = Appearance6
    Me.uneNumOfChildOtherHasLegalDuty_F.AutoSize = False
    Me.uneNumOfChildOtherHasLegalDuty_F.BackColor = System.Drawing.Color.Red
    Me.uneNumOfChildOtherHasLegalDuty_F.Enabled = False
    Me.uneNumOfChildOtherHasLegalDuty_F.Font = New System.Drawing.Font("Courier New", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
    Me.uneNumOfChildOtherHasLegalDuty_F.FormatString = "#,##0;-#,##0"
    Me.uneNumOfChildOtherHasLegalDuty_F.Location = New System.Drawing.Point(72, 125)
    Me.uneNumOfChildOtherHasLegalDuty_F.MaskInput = "-nnn,nnn,nnn"
    Me.uneNumOfChildOtherHasLegalDuty_F.Name = "uneNumOfChildOtherHasLegalDuty_F"
    Me.uneNumOfChildOtherHasLegalDuty_F.Nullable = True
    Me.uneNumOfChildOtherHasLegalDuty_F.PromptChar = Global.Microsoft.VisualBasic.ChrW(32)
    Me.uneNumOfChildOtherHasLegalDuty_F.Size = New System.Drawing.Size(32, 20)
    Me.uneNumOfChildOtherHasLegalDuty_F.SpinButtonAlignment = Infragistics.Win.ButtonAlignment.Left
    Me.uneNumOfChildOtherHasLegalDuty_F.TabIndex = 1
    Me.uneNumOfChildOtherHasLegalDuty_F.TabNavigation = Infragistics.Win.UltraWinMaskedEdit.MaskedEditTabNavigation.NextControl
    Me.uneNumOfChildOtherHasLegalDuty_F.Value = Nothing
    '
    'uneOtherChildSupport_M
    '
    Appearance2.BackColor = System.Drawing.Color.Red
    Appearance2.BackColorDisabled = System.Drawing.Color.Red
    Appearance2.FontData.BoldAsString = "False"
    Appearance2.FontData.Name = "Courier New"
    Appearance2.ForeColorDisabled = System.Drawing.Color.White
    Me.uneOtherChildSupport_M.Appearance = Appearance2
    Me.uneOtherChildSupport_M.BackColor = System.Drawing.Color.Red
    Me.uneOtherChildSupport_M.Enabled = False
    Me.uneOtherChildSupport_M.Font = New System.Drawing.Font("Courier New", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
    Me.uneOtherChildSupport_M.FormatString = "#,##0;-#,##0"
    Me.uneOtherChildSupport_M.Location = New System.Drawing.Point(539, 117)
    Me.uneOtherChildSupport_M.MaskInput = "-nnn,nnn,nnn"
    Me.uneOtherChildSupport_M.Name = "uneOtherChildSupport_M"
    Me.uneOtherChildSupport_M.Nullable = True
    Me.uneOtherChildSupport_M.PromptChar = Global.Microsoft.VisualBasic.ChrW(32)
    Me.uneOtherChildSupport_M.Size = New System.Drawing.Size(80, 23)
    Me.uneOtherChildSupport_M.SpinButtonAlignment = Infragistics.Win.ButtonAlignment.Left
    Me.uneOtherChildSupport_M.TabIndex = 18
    Me.uneOtherChildSupport_M.TabNavigation = Infragistics.Win.UltraWinMaskedEdit.MaskedEditTabNavigation.NextControl
    Me.uneOtherChildSupport_M.Value = Nothing
    '
    'uneOtherChildSupport_F
    '
    Appearance7.BackColor = System.Drawing.Color.Red
    Appearance7.BackColorDisabled = System.Drawing.Color.Red
    Appearance7.FontData.BoldAsString = "False"
    Appearance7.FontData.Name = "Courier New"
    Appearance7.ForeColorDisabled = System.Drawing.Color.White
    Me.uneOtherChildSupport_F.Appearance = Appearance7
    Me.uneOtherChildSupport_F.BackColor = System.Drawing.Color.Red
    Me.uneOtherChildSupport_F.Enabled = False
    Me.uneOtherChildSupport_F.Font = New System.Drawing.Font("Courier New", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
    Me.uneOtherChildSupport_F.FormatString = "#,##0;-#,##0"
    Me.uneOtherChildSupport_F.Location = New System.Drawing.Point(389, 117)
    Me.uneOtherChildSupport_F.MaskInput = "-nnn,nnn,nnn"
    Me.uneOtherChildSupport_F.Name = "uneOtherChildSupport_F"
    Me.uneOtherChildSupport_F.Nullable = True
    Me.uneOtherChildSupport_F.PromptChar = Global.Microsoft.VisualBasic.ChrW(32)
    Me.uneOtherChildSupport_F.Size = New System.Drawing.Size(80, 23)
    Me.uneOtherChildSupport_F.SpinButtonAlignment = Infragistics.Win.ButtonAlignment.Left
    Me.uneOtherChildSupport_F.TabIndex = 17
    Me.uneOtherChildSupport_F.TabNavigation = Infragistics.Win.UltraWinMaskedEdit.MaskedEditTabNavigation.NextControl
    Me.uneOtherChildSupport_F.Value = Nothing
    '
    'uccSupportPaid_Other_M
    '
    Me.uccSupportPaid_Other_M.BackColor = System.Drawing.Color.Transparent
    Me.uccSupportPaid_Other_M.Location = New System.Drawing.Point(517, 71)
    Me.uccSupportPaid_Other_M.Margin = New System.Windows.Forms.Padding(4)
    Me.uccSupportPaid_Other_M.Name = "uccSupportPaid_Other_M"
    Me.uccSupportPaid_Other_M.ShowCalc = True
    Me.uccSupportPaid_Other_M.ShowHelp = True
    Me.uccSupportPaid_Other_M.Size = New System.Drawing.Size(128, 27)
    Me.uccSupportPaid_Other_M.TabIndex = 5
    '
    'uccAlimonyPaid_M
    '
    Me.uccAlimonyPaid_M.BackColor = System.Drawing.Color.Transparent
    Me.uccAlimonyPaid_M.Location = New System.Drawing.Point(517, 4)
    Me.uccAlimonyPaid_M.Margin = New System.Windows.Forms.Padding(4)
    Me.uccAlimonyPaid_M.Name = "uccAlimonyPaid_M"
    Me.uccAlimonyPaid_M.ShowCalc = True
    Me.uccAlimonyPaid_M.ShowHelp = True
    Me.uccAlimonyPaid_M.Size = New System.Drawing.Size(128, 27)
    Me.uccAlimonyPaid_M.TabIndex = 3
    '
    'uccAlimonyReceived_M
    '
    Me.uccAlimonyReceived_M.BackColor = System.Drawing.Color.Transparent
    Me.uccAlimonyReceived_M.Location = New System.Drawing.Point(517, 38)
    Me.uccAlimonyReceived_M.Margin = New System.Windows.Forms.Padding(4)
    Me.uccAlimonyReceived_M.Name = "uccAlimonyReceived_M"
    Me.uccAlimonyReceived_M.ShowCalc = True
    Me.uccAlimonyReceived_M.ShowHelp = True
    Me.uccAlimonyReceived_M.Size = New System.Drawing.Size(128, 27)
    Me.uccAlimonyReceived_M.TabIndex = 4
    '
    'uccAlimonyPaid_F
    '
    Me.uccAlimonyPaid_F.BackColor = System.Drawing.Color.Transparent
    Me.uccAlimonyPaid_F.Location = New System.Drawing.Point(364, 5)
    Me.uccAlimonyPaid_F.Margin = New System.Windows.Forms.Padding(4)
    Me.uccAlimonyPaid_F.Name = "uccAlimonyPaid_F"
    Me.uccAlimonyPaid_F.ShowCalc = True
    Me.uccAlimonyPaid_F.ShowHelp = True
    Me.uccAlimonyPaid_F.Size = New System.Drawing.Size(128, 27)
    Me.uccAlimonyPaid_F.TabIndex = 0
    '
    'uccAlimonyReceived_F
    '
    Me.uccAlimonyReceived_F.BackColor = System.Drawing.Color.Transparent
    Me.uccAlimonyReceived_F.Location = New System.Drawing.Point(363, 39)
    Me.uccAlimonyReceived_F.Margin = New System.Windows.Forms.Padding(4)
    Me.uccAlimonyReceived_F.Name = "uccAlimonyReceived_F"
    Me.uccAlimonyReceived_F.ShowCalc = True
    Me.uccAlimonyReceived_F.ShowHelp = True
    Me.uccAlimonyReceived_F.Size = New System.Drawing.Size(128, 27)
    Me.uccAlimonyReceived_F.TabIndex = 1
    '
    'uccSupportPaid_Other_F
    '
    Me.uccSupportPaid_Other_F.BackColor = System.Drawing.Color.Transparent
    Me.uccSupportPaid_Other_F.Location = New System.Drawing.Point(363, 73)
    Me.uccSupportPaid_Other_F.Margin = New System.Windows.Forms.Padding(4)
    Me.uccSupportPaid_Other_F.Name = "uccSupportPaid_Other_F"
    Me.uccSupportPaid_Other_F.ShowCalc = True
    Me.uccSupportPaid_Other_F.ShowHelp = True
    Me.uccSupportPaid_Other_F.Size = New System.Drawing.Size(128, 27)
    Me.uccSupportPaid_Other_F.TabIndex = 2
    '
    'Label12
    '
    Me.Label12.Location = New System.Drawing.Point(112, 129)
    InitializeComponentPart2()
    InitializeComponentPart3()
    InitializeComponentPart4()
  End Sub

End Class
