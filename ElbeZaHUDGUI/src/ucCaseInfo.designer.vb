Partial Class ucCaseInfo
    Inherits System.Windows.Forms.UserControl

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.tbMainCI_ = New System.Windows.Forms.TabControl
        Me.tbInfo_ = New System.Windows.Forms.TabPage
        Me.uceL1MortAmount = New Infragistics.Win.UltraWinEditors.UltraCurrencyEditor
        Me.txtInfoNotes = New System.Windows.Forms.TextBox
        Me.lblNotes = New System.Windows.Forms.Label
        Me.cboRepresenting = New System.Windows.Forms.ComboBox
        Me.Label180 = New System.Windows.Forms.Label
        Me.Label176 = New System.Windows.Forms.Label
        Me.dtpContCloseDate = New System.Windows.Forms.DateTimePicker
        Me.chkSellerConcessionPct = New System.Windows.Forms.CheckBox
        Me.Label296 = New System.Windows.Forms.Label
        Me.txtFileTitle = New System.Windows.Forms.TextBox
        Me.txtNotaryTitle = New System.Windows.Forms.TextBox
        Me.Label13 = New System.Windows.Forms.Label
        Me.txtNotaryName = New System.Windows.Forms.TextBox
        Me.Label14 = New System.Windows.Forms.Label
        Me.txtPrepairerInitials = New System.Windows.Forms.TextBox
        Me.Label12 = New System.Windows.Forms.Label
        Me.txtPrepairerTitle = New System.Windows.Forms.TextBox
        Me.Label11 = New System.Windows.Forms.Label
        Me.txtEscrowAgent = New System.Windows.Forms.TextBox
        Me.Label322 = New System.Windows.Forms.Label
        Me.txtPreparedBy = New System.Windows.Forms.TextBox
        Me.Label10 = New System.Windows.Forms.Label
        Me.txtDesc = New System.Windows.Forms.TextBox
        Me.Label216 = New System.Windows.Forms.Label
        Me.Label9 = New System.Windows.Forms.Label
        Me.dtpPropInspDate = New System.Windows.Forms.DateTimePicker
        Me.uceSellerConcession = New Infragistics.Win.UltraWinEditors.UltraCurrencyEditor
        Me.Label8 = New System.Windows.Forms.Label
        Me.cboTransType = New System.Windows.Forms.ComboBox
        Me.Label223 = New System.Windows.Forms.Label
        Me.Label6 = New System.Windows.Forms.Label
        Me.dtpMortContDt = New System.Windows.Forms.DateTimePicker
        Me.uceTotalDeposit = New Infragistics.Win.UltraWinEditors.UltraCurrencyEditor
        Me.Label7 = New System.Windows.Forms.Label
        Me.Label4 = New System.Windows.Forms.Label
        Me.dtpSecDepositDate = New System.Windows.Forms.DateTimePicker
        Me.uceSecDeposit = New Infragistics.Win.UltraWinEditors.UltraCurrencyEditor
        Me.Label5 = New System.Windows.Forms.Label
        Me.Label3 = New System.Windows.Forms.Label
        Me.dtpInitialDepositDate = New System.Windows.Forms.DateTimePicker
        Me.uceBalDueAtClosing = New Infragistics.Win.UltraWinEditors.UltraCurrencyEditor
        Me.Label321 = New System.Windows.Forms.Label
        Me.Label320 = New System.Windows.Forms.Label
        Me.uceInitialDeposit = New Infragistics.Win.UltraWinEditors.UltraCurrencyEditor
        Me.Label2 = New System.Windows.Forms.Label
        Me.uceTransAmt = New Infragistics.Win.UltraWinEditors.UltraCurrencyEditor
        Me.Label27 = New System.Windows.Forms.Label
        Me.Label1 = New System.Windows.Forms.Label
        Me.dtpClosingDate = New System.Windows.Forms.DateTimePicker
        Me.Label25 = New System.Windows.Forms.Label
        Me.dtpContractDate = New System.Windows.Forms.DateTimePicker
        Me.Label100 = New System.Windows.Forms.Label
        Me.Label18 = New System.Windows.Forms.Label
        Me.txtMortInsNum = New System.Windows.Forms.TextBox
        Me.txtFileNum = New System.Windows.Forms.TextBox
        Me.tbBuyer_ = New System.Windows.Forms.TabPage
        Me.txtBuyerNotes = New System.Windows.Forms.TextBox
        Me.Label181 = New System.Windows.Forms.Label
        Me.GroupBox3 = New System.Windows.Forms.GroupBox
        Me.cboBuyer2WitTitle = New System.Windows.Forms.ComboBox
        Me.Label70 = New System.Windows.Forms.Label
        Me.dtpBMarriageDate = New System.Windows.Forms.DateTimePicker
        Me.txtBName2MaidenName = New System.Windows.Forms.TextBox
        Me.Label68 = New System.Windows.Forms.Label
        Me.Label48 = New System.Windows.Forms.Label
        Me.txtBuyer2WitName = New System.Windows.Forms.TextBox
        Me.Label69 = New System.Windows.Forms.Label
        Me.Label52 = New System.Windows.Forms.Label
        Me.cboB1MaritalStatus = New System.Windows.Forms.ComboBox
        Me.btnBuyer1List = New System.Windows.Forms.Button
        Me.GroupBox4 = New System.Windows.Forms.GroupBox
        Me.Label178 = New System.Windows.Forms.Label
        Me.cboB1EntitySignTitle = New System.Windows.Forms.ComboBox
        Me.Label49 = New System.Windows.Forms.Label
        Me.txtB1EntitySignName = New System.Windows.Forms.TextBox
        Me.Label50 = New System.Windows.Forms.Label
        Me.Label51 = New System.Windows.Forms.Label
        Me.cboB1EntityType = New System.Windows.Forms.ComboBox
        Me.optB1EntityNo = New System.Windows.Forms.RadioButton
        Me.optB1EntityYes = New System.Windows.Forms.RadioButton
        Me.Label53 = New System.Windows.Forms.Label
        Me.Label54 = New System.Windows.Forms.Label
        Me.cboB1N2TaxIDType = New System.Windows.Forms.ComboBox
        Me.txtB1N2TaxID = New System.Windows.Forms.TextBox
        Me.Label55 = New System.Windows.Forms.Label
        Me.Label56 = New System.Windows.Forms.Label
        Me.cboBuyer1TaxIDType = New System.Windows.Forms.ComboBox
        Me.Label57 = New System.Windows.Forms.Label
        Me.Label58 = New System.Windows.Forms.Label
        Me.txtBuyer1Email = New System.Windows.Forms.TextBox
        Me.Label59 = New System.Windows.Forms.Label
        Me.Label319 = New System.Windows.Forms.Label
        Me.Label60 = New System.Windows.Forms.Label
        Me.Label61 = New System.Windows.Forms.Label
        Me.txtBuyer1TaxID = New System.Windows.Forms.TextBox
        Me.Label62 = New System.Windows.Forms.Label
        Me.txtBuyer1Cell = New System.Windows.Forms.TextBox
        Me.txtBuyer1Fax = New System.Windows.Forms.TextBox
        Me.txtBuyer1Phone = New System.Windows.Forms.TextBox
        Me.txtBuyer1Zip = New System.Windows.Forms.TextBox
        Me.Label63 = New System.Windows.Forms.Label
        Me.txtBuyer1State = New System.Windows.Forms.TextBox
        Me.Label64 = New System.Windows.Forms.Label
        Me.txtBuyer1City = New System.Windows.Forms.TextBox
        Me.Label65 = New System.Windows.Forms.Label
        Me.txtBuyer1Add2 = New System.Windows.Forms.TextBox
        Me.txtBuyer1Add1 = New System.Windows.Forms.TextBox
        Me.Label66 = New System.Windows.Forms.Label
        Me.txtBuyer1Name2 = New System.Windows.Forms.TextBox
        Me.txtBuyer1Name1 = New System.Windows.Forms.TextBox
        Me.Label67 = New System.Windows.Forms.Label
        Me.tbSeller_ = New System.Windows.Forms.TabPage
        Me.txtSellerNotes = New System.Windows.Forms.TextBox
        Me.Label182 = New System.Windows.Forms.Label
        Me.GroupBox5 = New System.Windows.Forms.GroupBox
        Me.Label21 = New System.Windows.Forms.Label
        Me.GroupBox16 = New System.Windows.Forms.GroupBox
        Me.txtSellerForwardAdd2 = New System.Windows.Forms.TextBox
        Me.Label164 = New System.Windows.Forms.Label
        Me.txtSellerForwardZip = New System.Windows.Forms.TextBox
        Me.Label76 = New System.Windows.Forms.Label
        Me.txtSellerForwardState = New System.Windows.Forms.TextBox
        Me.Label77 = New System.Windows.Forms.Label
        Me.txtSellerForwardCity = New System.Windows.Forms.TextBox
        Me.Label78 = New System.Windows.Forms.Label
        Me.txtSellerForwardAdd1 = New System.Windows.Forms.TextBox
        Me.Label79 = New System.Windows.Forms.Label
        Me.Label194 = New System.Windows.Forms.Label
        Me.cboSeller2WitTitle = New System.Windows.Forms.ComboBox
        Me.Label335 = New System.Windows.Forms.Label
        Me.Label33 = New System.Windows.Forms.Label
        Me.txtSeller1Cell = New System.Windows.Forms.TextBox
        Me.txtSeller1Fax = New System.Windows.Forms.TextBox
        Me.dtpSMarriageDate = New System.Windows.Forms.DateTimePicker
        Me.txtSeller1Phone = New System.Windows.Forms.TextBox
        Me.txtSName2MaidenName = New System.Windows.Forms.TextBox
        Me.Label31 = New System.Windows.Forms.Label
        Me.Label47 = New System.Windows.Forms.Label
        Me.txtSeller2WitName = New System.Windows.Forms.TextBox
        Me.Label30 = New System.Windows.Forms.Label
        Me.Label38 = New System.Windows.Forms.Label
        Me.cboS1MaritalStatus = New System.Windows.Forms.ComboBox
        Me.GroupBox2 = New System.Windows.Forms.GroupBox
        Me.Label179 = New System.Windows.Forms.Label
        Me.cboS1EntitySignTitle = New System.Windows.Forms.ComboBox
        Me.Label46 = New System.Windows.Forms.Label
        Me.txtS1EntitySignName = New System.Windows.Forms.TextBox
        Me.Label45 = New System.Windows.Forms.Label
        Me.Label44 = New System.Windows.Forms.Label
        Me.cboS1EntityType = New System.Windows.Forms.ComboBox
        Me.optS1EntityNo = New System.Windows.Forms.RadioButton
        Me.optS1EntityYes = New System.Windows.Forms.RadioButton
        Me.Label32 = New System.Windows.Forms.Label
        Me.Label28 = New System.Windows.Forms.Label
        Me.cboS1N2TaxIDType = New System.Windows.Forms.ComboBox
        Me.txtS1N2TaxID = New System.Windows.Forms.TextBox
        Me.Label29 = New System.Windows.Forms.Label
        Me.Label26 = New System.Windows.Forms.Label
        Me.cboSeller1TaxIDType = New System.Windows.Forms.ComboBox
        Me.Label24 = New System.Windows.Forms.Label
        Me.Label23 = New System.Windows.Forms.Label
        Me.txtSeller1Email = New System.Windows.Forms.TextBox
        Me.Label22 = New System.Windows.Forms.Label
        Me.btnSeller1List = New System.Windows.Forms.Button
        Me.txtSeller1TaxID = New System.Windows.Forms.TextBox
        Me.Label193 = New System.Windows.Forms.Label
        Me.txtSeller1Zip = New System.Windows.Forms.TextBox
        Me.Label15 = New System.Windows.Forms.Label
        Me.txtSeller1State = New System.Windows.Forms.TextBox
        Me.Label16 = New System.Windows.Forms.Label
        Me.txtSeller1City = New System.Windows.Forms.TextBox
        Me.Label17 = New System.Windows.Forms.Label
        Me.txtSeller1Add2 = New System.Windows.Forms.TextBox
        Me.txtSeller1Add1 = New System.Windows.Forms.TextBox
        Me.Label19 = New System.Windows.Forms.Label
        Me.txtSeller1Name2 = New System.Windows.Forms.TextBox
        Me.txtSeller1Name1 = New System.Windows.Forms.TextBox
        Me.Label20 = New System.Windows.Forms.Label
        Me.tbProperty_ = New System.Windows.Forms.TabPage
        Me.txtPropertyNotes = New System.Windows.Forms.TextBox
        Me.Label183 = New System.Windows.Forms.Label
        Me.GroupBox6 = New System.Windows.Forms.GroupBox
        Me.Label74 = New System.Windows.Forms.Label
        Me.dtpRecordingDate = New System.Windows.Forms.DateTimePicker
        Me.Label73 = New System.Windows.Forms.Label
        Me.dtpDeedDate = New System.Windows.Forms.DateTimePicker
        Me.Label72 = New System.Windows.Forms.Label
        Me.txtDeedPageNum = New System.Windows.Forms.TextBox
        Me.Label71 = New System.Windows.Forms.Label
        Me.txtBookNum = New System.Windows.Forms.TextBox
        Me.txtGrantor = New System.Windows.Forms.TextBox
        Me.Label43 = New System.Windows.Forms.Label
        Me.grpSurvey = New System.Windows.Forms.GroupBox
        Me.Label310 = New System.Windows.Forms.Label
        Me.Label311 = New System.Windows.Forms.Label
        Me.Label336 = New System.Windows.Forms.Label
        Me.txtSurveyCell = New System.Windows.Forms.TextBox
        Me.txtSurveyFax = New System.Windows.Forms.TextBox
        Me.txtSurveyPhone = New System.Windows.Forms.TextBox
        Me.btnSurveyContactList = New System.Windows.Forms.Button
        Me.Label317 = New System.Windows.Forms.Label
        Me.uceSurveyInvAmt = New Infragistics.Win.UltraWinEditors.UltraCurrencyEditor
        Me.Label318 = New System.Windows.Forms.Label
        Me.txtSurveyFileNum = New System.Windows.Forms.TextBox
        Me.Label307 = New System.Windows.Forms.Label
        Me.Label308 = New System.Windows.Forms.Label
        Me.txtSurveyEmail = New System.Windows.Forms.TextBox
        Me.Label309 = New System.Windows.Forms.Label
        Me.txtSurveyZip = New System.Windows.Forms.TextBox
        Me.Label312 = New System.Windows.Forms.Label
        Me.txtSurveyState = New System.Windows.Forms.TextBox
        Me.Label313 = New System.Windows.Forms.Label
        Me.txtSurveyCity = New System.Windows.Forms.TextBox
        Me.Label314 = New System.Windows.Forms.Label
        Me.txtSurveyAdd2 = New System.Windows.Forms.TextBox
        Me.txtSurveyAdd1 = New System.Windows.Forms.TextBox
        Me.Label315 = New System.Windows.Forms.Label
        Me.txtSurveyFirmName = New System.Windows.Forms.TextBox
        Me.txtSurveyName = New System.Windows.Forms.TextBox
        Me.Label316 = New System.Windows.Forms.Label
        Me.GroupBox11 = New System.Windows.Forms.GroupBox
        Me.chkNewConstruction = New System.Windows.Forms.CheckBox
        Me.Label75 = New System.Windows.Forms.Label
        Me.uceAssessedValue = New Infragistics.Win.UltraWinEditors.UltraCurrencyEditor
        Me.cboUseType = New System.Windows.Forms.ComboBox
        Me.Label34 = New System.Windows.Forms.Label
        Me.Label35 = New System.Windows.Forms.Label
        Me.txtCounty = New System.Windows.Forms.TextBox
        Me.txtIDNO = New System.Windows.Forms.TextBox
        Me.Label117 = New System.Windows.Forms.Label
        Me.Label116 = New System.Windows.Forms.Label
        Me.Label111 = New System.Windows.Forms.Label
        Me.txtPropZip = New System.Windows.Forms.TextBox
        Me.Label112 = New System.Windows.Forms.Label
        Me.txtPropState = New System.Windows.Forms.TextBox
        Me.Label113 = New System.Windows.Forms.Label
        Me.txtPropCity = New System.Windows.Forms.TextBox
        Me.Label114 = New System.Windows.Forms.Label
        Me.txtPropAdd2 = New System.Windows.Forms.TextBox
        Me.txtPropAdd1 = New System.Windows.Forms.TextBox
        Me.Label115 = New System.Windows.Forms.Label
        Me.txtPropBlockValue = New System.Windows.Forms.TextBox
        Me.txtPropLotValue = New System.Windows.Forms.TextBox
        Me.Label36 = New System.Windows.Forms.Label
        Me.tbPayment_ = New System.Windows.Forms.TabPage
        Me.txtMtgPayOffNotes = New System.Windows.Forms.TextBox
        Me.Label297 = New System.Windows.Forms.Label
        Me.GroupBox9 = New System.Windows.Forms.GroupBox
        Me.Label104 = New System.Windows.Forms.Label
        Me.Label105 = New System.Windows.Forms.Label
        Me.Label349 = New System.Windows.Forms.Label
        Me.txtMort2Cell = New System.Windows.Forms.TextBox
        Me.txtMort2Fax = New System.Windows.Forms.TextBox
        Me.txtMort2Phone = New System.Windows.Forms.TextBox
        Me.btnPay2List = New System.Windows.Forms.Button
        Me.grpMortPayoff2 = New System.Windows.Forms.GroupBox
        Me.Label98 = New System.Windows.Forms.Label
        Me.uceMort2Act1Amt = New Infragistics.Win.UltraWinEditors.UltraCurrencyEditor
        Me.txtMort2Act1Num = New System.Windows.Forms.TextBox
        Me.Label101 = New System.Windows.Forms.Label
        Me.Label102 = New System.Windows.Forms.Label
        Me.txtMort2Email = New System.Windows.Forms.TextBox
        Me.Label103 = New System.Windows.Forms.Label
        Me.txtMort2Zip = New System.Windows.Forms.TextBox
        Me.Label106 = New System.Windows.Forms.Label
        Me.txtMort2State = New System.Windows.Forms.TextBox
        Me.Label107 = New System.Windows.Forms.Label
        Me.txtMort2City = New System.Windows.Forms.TextBox
        Me.Label108 = New System.Windows.Forms.Label
        Me.txtMort2Add2 = New System.Windows.Forms.TextBox
        Me.txtMort2Add1 = New System.Windows.Forms.TextBox
        Me.Label109 = New System.Windows.Forms.Label
        Me.txtMort2ContactName = New System.Windows.Forms.TextBox
        Me.Label306 = New System.Windows.Forms.Label
        Me.txtMort2Name = New System.Windows.Forms.TextBox
        Me.Label110 = New System.Windows.Forms.Label
        Me.GroupBox7 = New System.Windows.Forms.GroupBox
        Me.Label85 = New System.Windows.Forms.Label
        Me.Label86 = New System.Windows.Forms.Label
        Me.Label337 = New System.Windows.Forms.Label
        Me.txtMort1Cell = New System.Windows.Forms.TextBox
        Me.txtMort1Fax = New System.Windows.Forms.TextBox
        Me.txtMort1Phone = New System.Windows.Forms.TextBox
        Me.btnPay1List = New System.Windows.Forms.Button
        Me.grpMortPayoff1 = New System.Windows.Forms.GroupBox
        Me.Label83 = New System.Windows.Forms.Label
        Me.uceMort1Act1Amt = New Infragistics.Win.UltraWinEditors.UltraCurrencyEditor
        Me.txtMort1Act1Num = New System.Windows.Forms.TextBox
        Me.Label81 = New System.Windows.Forms.Label
        Me.Label82 = New System.Windows.Forms.Label
        Me.txtMort1Email = New System.Windows.Forms.TextBox
        Me.Label84 = New System.Windows.Forms.Label
        Me.txtMort1Zip = New System.Windows.Forms.TextBox
        Me.Label87 = New System.Windows.Forms.Label
        Me.txtMort1State = New System.Windows.Forms.TextBox
        Me.Label88 = New System.Windows.Forms.Label
        Me.txtMort1City = New System.Windows.Forms.TextBox
        Me.Label89 = New System.Windows.Forms.Label
        Me.txtMort1Add2 = New System.Windows.Forms.TextBox
        Me.txtMort1Add1 = New System.Windows.Forms.TextBox
        Me.Label90 = New System.Windows.Forms.Label
        Me.txtMort1ContactName = New System.Windows.Forms.TextBox
        Me.Label305 = New System.Windows.Forms.Label
        Me.txtMort1Name = New System.Windows.Forms.TextBox
        Me.Label91 = New System.Windows.Forms.Label
        Me.tbLender_ = New System.Windows.Forms.TabPage
        Me.txtLenderNotes = New System.Windows.Forms.TextBox
        Me.Label298 = New System.Windows.Forms.Label
        Me.GroupBox13 = New System.Windows.Forms.GroupBox
        Me.Label145 = New System.Windows.Forms.Label
        Me.Label146 = New System.Windows.Forms.Label
        Me.Label340 = New System.Windows.Forms.Label
        Me.txtL2Cell = New System.Windows.Forms.TextBox
        Me.txtL2Fax = New System.Windows.Forms.TextBox
        Me.txtL2Phone = New System.Windows.Forms.TextBox
        Me.Label135 = New System.Windows.Forms.Label
        Me.uceL2MonthPayment = New Infragistics.Win.UltraWinEditors.UltraCurrencyEditor
        Me.Label136 = New System.Windows.Forms.Label
        Me.Label137 = New System.Windows.Forms.Label
        Me.uceL2MortAmt = New Infragistics.Win.UltraWinEditors.UltraCurrencyEditor
        Me.Label138 = New System.Windows.Forms.Label
        Me.numL2MortYears = New System.Windows.Forms.NumericUpDown
        Me.Label139 = New System.Windows.Forms.Label
        Me.numL2MortIntRate = New System.Windows.Forms.NumericUpDown
        Me.Label140 = New System.Windows.Forms.Label
        Me.txtL2LoanNum = New System.Windows.Forms.TextBox
        Me.txtL2Phrase = New System.Windows.Forms.TextBox
        Me.Label141 = New System.Windows.Forms.Label
        Me.Label142 = New System.Windows.Forms.Label
        Me.Label143 = New System.Windows.Forms.Label
        Me.txtL2Email = New System.Windows.Forms.TextBox
        Me.Label144 = New System.Windows.Forms.Label
        Me.btnLener2List = New System.Windows.Forms.Button
        Me.TxtL2Zip = New System.Windows.Forms.TextBox
        Me.Label147 = New System.Windows.Forms.Label
        Me.TxtL2State = New System.Windows.Forms.TextBox
        Me.Label148 = New System.Windows.Forms.Label
        Me.TxtL2City = New System.Windows.Forms.TextBox
        Me.Label149 = New System.Windows.Forms.Label
        Me.TxtL2Add2 = New System.Windows.Forms.TextBox
        Me.TxtL2Add1 = New System.Windows.Forms.TextBox
        Me.Label150 = New System.Windows.Forms.Label
        Me.TxtL2Firm = New System.Windows.Forms.TextBox
        Me.TxtL2Name = New System.Windows.Forms.TextBox
        Me.Label151 = New System.Windows.Forms.Label
        Me.GroupBox12 = New System.Windows.Forms.GroupBox
        Me.Label123 = New System.Windows.Forms.Label
        Me.grpMortgageBroker = New System.Windows.Forms.GroupBox
        Me.Label330 = New System.Windows.Forms.Label
        Me.Label331 = New System.Windows.Forms.Label
        Me.Label339 = New System.Windows.Forms.Label
        Me.txtMortBrokerCell = New System.Windows.Forms.TextBox
        Me.txtMortBrokerFax = New System.Windows.Forms.TextBox
        Me.txtMortBrokerPhone = New System.Windows.Forms.TextBox
        Me.btnMortBrokerList = New System.Windows.Forms.Button
        Me.txtMortBrokerEmail = New System.Windows.Forms.TextBox
        Me.Label325 = New System.Windows.Forms.Label
        Me.txtMortBrokerName = New System.Windows.Forms.TextBox
        Me.txtMortBrokerFirm = New System.Windows.Forms.TextBox
        Me.Label326 = New System.Windows.Forms.Label
        Me.txtMortBrokerAdd1 = New System.Windows.Forms.TextBox
        Me.txtMortBrokerAdd2 = New System.Windows.Forms.TextBox
        Me.Label327 = New System.Windows.Forms.Label
        Me.txtMortBrokerCity = New System.Windows.Forms.TextBox
        Me.Label328 = New System.Windows.Forms.Label
        Me.txtMortBrokerState = New System.Windows.Forms.TextBox
        Me.Label329 = New System.Windows.Forms.Label
        Me.txtMortBrokerZip = New System.Windows.Forms.TextBox
        Me.Label332 = New System.Windows.Forms.Label
        Me.Label334 = New System.Windows.Forms.Label
        Me.Label333 = New System.Windows.Forms.Label
        Me.Label124 = New System.Windows.Forms.Label
        Me.Label134 = New System.Windows.Forms.Label
        Me.Label338 = New System.Windows.Forms.Label
        Me.uceL1MonthPayment = New Infragistics.Win.UltraWinEditors.UltraCurrencyEditor
        Me.txtL1Cell = New System.Windows.Forms.TextBox
        Me.txtL1Fax = New System.Windows.Forms.TextBox
        Me.Label133 = New System.Windows.Forms.Label
        Me.txtL1Phone = New System.Windows.Forms.TextBox
        Me.Label132 = New System.Windows.Forms.Label
        Me.uceL1MortAmt = New Infragistics.Win.UltraWinEditors.UltraCurrencyEditor
        Me.Label131 = New System.Windows.Forms.Label
        Me.numL1MortYears = New System.Windows.Forms.NumericUpDown
        Me.Label130 = New System.Windows.Forms.Label
        Me.numL1MortIntRate = New System.Windows.Forms.NumericUpDown
        Me.Label118 = New System.Windows.Forms.Label
        Me.txtL1LoanNum = New System.Windows.Forms.TextBox
        Me.txtL1Phrase = New System.Windows.Forms.TextBox
        Me.Label119 = New System.Windows.Forms.Label
        Me.Label120 = New System.Windows.Forms.Label
        Me.Label121 = New System.Windows.Forms.Label
        Me.txtL1Email = New System.Windows.Forms.TextBox
        Me.Label122 = New System.Windows.Forms.Label
        Me.btnLener1List = New System.Windows.Forms.Button
        Me.TxtL1Zip = New System.Windows.Forms.TextBox
        Me.Label125 = New System.Windows.Forms.Label
        Me.TxtL1State = New System.Windows.Forms.TextBox
        Me.Label126 = New System.Windows.Forms.Label
        Me.TxtL1City = New System.Windows.Forms.TextBox
        Me.Label127 = New System.Windows.Forms.Label
        Me.TxtL1Add2 = New System.Windows.Forms.TextBox
        Me.TxtL1Add1 = New System.Windows.Forms.TextBox
        Me.Label128 = New System.Windows.Forms.Label
        Me.TxtL1Firm = New System.Windows.Forms.TextBox
        Me.TxtL1Name = New System.Windows.Forms.TextBox
        Me.Label129 = New System.Windows.Forms.Label
        Me.tbOtherAttorney_ = New System.Windows.Forms.TabPage
        Me.txtOANotes = New System.Windows.Forms.TextBox
        Me.Label299 = New System.Windows.Forms.Label
        Me.GroupBox14 = New System.Windows.Forms.GroupBox
        Me.Label156 = New System.Windows.Forms.Label
        Me.Label157 = New System.Windows.Forms.Label
        Me.Label341 = New System.Windows.Forms.Label
        Me.txtOACell = New System.Windows.Forms.TextBox
        Me.txtOAFax = New System.Windows.Forms.TextBox
        Me.txtOAPhone = New System.Windows.Forms.TextBox
        Me.btnAttorneyList = New System.Windows.Forms.Button
        Me.txtOAParaName = New System.Windows.Forms.TextBox
        Me.Label163 = New System.Windows.Forms.Label
        Me.Label152 = New System.Windows.Forms.Label
        Me.txtOAFileNum = New System.Windows.Forms.TextBox
        Me.Label153 = New System.Windows.Forms.Label
        Me.Label154 = New System.Windows.Forms.Label
        Me.txtOAEmail = New System.Windows.Forms.TextBox
        Me.Label155 = New System.Windows.Forms.Label
        Me.txtOAZip = New System.Windows.Forms.TextBox
        Me.Label158 = New System.Windows.Forms.Label
        Me.txtOAState = New System.Windows.Forms.TextBox
        Me.Label159 = New System.Windows.Forms.Label
        Me.txtOACity = New System.Windows.Forms.TextBox
        Me.Label160 = New System.Windows.Forms.Label
        Me.txtOAAdd2 = New System.Windows.Forms.TextBox
        Me.txtOAAdd1 = New System.Windows.Forms.TextBox
        Me.Label161 = New System.Windows.Forms.Label
        Me.txtOAFirm = New System.Windows.Forms.TextBox
        Me.txtOAName = New System.Windows.Forms.TextBox
        Me.Label162 = New System.Windows.Forms.Label
        Me.tbRealtor_ = New System.Windows.Forms.TabPage
        Me.txtRealtorNotes = New System.Windows.Forms.TextBox
        Me.Label300 = New System.Windows.Forms.Label
        Me.GroupBox1 = New System.Windows.Forms.GroupBox
        Me.chkRealtorConcessionPct = New System.Windows.Forms.CheckBox
        Me.Label42 = New System.Windows.Forms.Label
        Me.Label41 = New System.Windows.Forms.Label
        Me.uce701Pct = New Infragistics.Win.UltraWinEditors.UltraCurrencyEditor
        Me.uce702Amt = New Infragistics.Win.UltraWinEditors.UltraCurrencyEditor
        Me.uce701Amt = New Infragistics.Win.UltraWinEditors.UltraCurrencyEditor
        Me.uce700Price = New Infragistics.Win.UltraWinEditors.UltraCurrencyEditor
        Me.uce700TotalPrice = New Infragistics.Win.UltraWinEditors.UltraCurrencyEditor
        Me.chk700Calculate = New System.Windows.Forms.CheckBox
        Me.Label37 = New System.Windows.Forms.Label
        Me.Label39 = New System.Windows.Forms.Label
        Me.numBrokerageRate = New System.Windows.Forms.NumericUpDown
        Me.Label40 = New System.Windows.Forms.Label
        Me.GroupBox17 = New System.Windows.Forms.GroupBox
        Me.Label187 = New System.Windows.Forms.Label
        Me.Label188 = New System.Windows.Forms.Label
        Me.Label343 = New System.Windows.Forms.Label
        Me.txtR2Cell = New System.Windows.Forms.TextBox
        Me.txtR2Fax = New System.Windows.Forms.TextBox
        Me.txtR2Phone = New System.Windows.Forms.TextBox
        Me.btnRealtor2List = New System.Windows.Forms.Button
        Me.Label184 = New System.Windows.Forms.Label
        Me.Label185 = New System.Windows.Forms.Label
        Me.txtR2Email = New System.Windows.Forms.TextBox
        Me.Label186 = New System.Windows.Forms.Label
        Me.txtR2Zip = New System.Windows.Forms.TextBox
        Me.Label189 = New System.Windows.Forms.Label
        Me.txtR2State = New System.Windows.Forms.TextBox
        Me.Label190 = New System.Windows.Forms.Label
        Me.txtR2City = New System.Windows.Forms.TextBox
        Me.Label191 = New System.Windows.Forms.Label
        Me.txtR2Add2 = New System.Windows.Forms.TextBox
        Me.txtR2Add1 = New System.Windows.Forms.TextBox
        Me.Label192 = New System.Windows.Forms.Label
        Me.txtR2Firm = New System.Windows.Forms.TextBox
        Me.txtR2Name = New System.Windows.Forms.TextBox
        Me.Label195 = New System.Windows.Forms.Label
        Me.GroupBox15 = New System.Windows.Forms.GroupBox
        Me.Label169 = New System.Windows.Forms.Label
        Me.Label170 = New System.Windows.Forms.Label
        Me.Label342 = New System.Windows.Forms.Label
        Me.txtR1Cell = New System.Windows.Forms.TextBox
        Me.txtR1Fax = New System.Windows.Forms.TextBox
        Me.txtR1Phone = New System.Windows.Forms.TextBox
        Me.btnRealtor1List = New System.Windows.Forms.Button
        Me.Label166 = New System.Windows.Forms.Label
        Me.Label167 = New System.Windows.Forms.Label
        Me.txtR1Email = New System.Windows.Forms.TextBox
        Me.Label168 = New System.Windows.Forms.Label
        Me.txtR1Zip = New System.Windows.Forms.TextBox
        Me.Label171 = New System.Windows.Forms.Label
        Me.txtR1State = New System.Windows.Forms.TextBox
        Me.Label172 = New System.Windows.Forms.Label
        Me.txtR1City = New System.Windows.Forms.TextBox
        Me.Label173 = New System.Windows.Forms.Label
        Me.txtR1Add2 = New System.Windows.Forms.TextBox
        Me.txtR1Add1 = New System.Windows.Forms.TextBox
        Me.Label174 = New System.Windows.Forms.Label
        Me.txtR1Firm = New System.Windows.Forms.TextBox
        Me.txtR1Name = New System.Windows.Forms.TextBox
        Me.Label175 = New System.Windows.Forms.Label
        Me.tbTitle_ = New System.Windows.Forms.TabPage
        Me.txtTitleNotes = New System.Windows.Forms.TextBox
        Me.Label301 = New System.Windows.Forms.Label
        Me.GroupBox19 = New System.Windows.Forms.GroupBox
        Me.Label206 = New System.Windows.Forms.Label
        Me.Label207 = New System.Windows.Forms.Label
        Me.Label344 = New System.Windows.Forms.Label
        Me.txtTitleCell = New System.Windows.Forms.TextBox
        Me.txtTitleFax = New System.Windows.Forms.TextBox
        Me.txtTitlePhone = New System.Windows.Forms.TextBox
        Me.Label324 = New System.Windows.Forms.Label
        Me.Label323 = New System.Windows.Forms.Label
        Me.dtpPolicyDate = New System.Windows.Forms.DateTimePicker
        Me.dtpCommitmentDt = New System.Windows.Forms.DateTimePicker
        Me.btnTitleList = New System.Windows.Forms.Button
        Me.GroupBox28 = New System.Windows.Forms.GroupBox
        Me.uceTotalPrem = New Infragistics.Win.UltraWinEditors.UltraCurrencyEditor
        Me.Label217 = New System.Windows.Forms.Label
        Me.Label218 = New System.Windows.Forms.Label
        Me.uceBillGrandTotal = New Infragistics.Win.UltraWinEditors.UltraCurrencyEditor
        Me.Label219 = New System.Windows.Forms.Label
        Me.uceTotOtherCharges = New Infragistics.Win.UltraWinEditors.UltraCurrencyEditor
        Me.GroupBox27 = New System.Windows.Forms.GroupBox
        Me.uceSimuPolPrem = New Infragistics.Win.UltraWinEditors.UltraCurrencyEditor
        Me.Label215 = New System.Windows.Forms.Label
        Me.GroupBox21 = New System.Windows.Forms.GroupBox
        Me.Label200 = New System.Windows.Forms.Label
        Me.uceMortPPrem = New Infragistics.Win.UltraWinEditors.UltraCurrencyEditor
        Me.txtMortPNum = New System.Windows.Forms.TextBox
        Me.Label213 = New System.Windows.Forms.Label
        Me.Label214 = New System.Windows.Forms.Label
        Me.uceMortPAmt = New Infragistics.Win.UltraWinEditors.UltraCurrencyEditor
        Me.GroupBox20 = New System.Windows.Forms.GroupBox
        Me.Label199 = New System.Windows.Forms.Label
        Me.uceTitleOPPrem = New Infragistics.Win.UltraWinEditors.UltraCurrencyEditor
        Me.txtTitleOPNum = New System.Windows.Forms.TextBox
        Me.Label196 = New System.Windows.Forms.Label
        Me.Label197 = New System.Windows.Forms.Label
        Me.uceTitleOPAmt = New Infragistics.Win.UltraWinEditors.UltraCurrencyEditor
        Me.Label198 = New System.Windows.Forms.Label
        Me.uceTitleInvAmt = New Infragistics.Win.UltraWinEditors.UltraCurrencyEditor
        Me.Label201 = New System.Windows.Forms.Label
        Me.txtTitleFileNum = New System.Windows.Forms.TextBox
        Me.txtTitleTransType = New System.Windows.Forms.TextBox
        Me.Label202 = New System.Windows.Forms.Label
        Me.Label203 = New System.Windows.Forms.Label
        Me.Label204 = New System.Windows.Forms.Label
        Me.txtTitleEmail = New System.Windows.Forms.TextBox
        Me.Label205 = New System.Windows.Forms.Label
        Me.txtTitleZip = New System.Windows.Forms.TextBox
        Me.Label208 = New System.Windows.Forms.Label
        Me.txtTitleState = New System.Windows.Forms.TextBox
        Me.Label209 = New System.Windows.Forms.Label
        Me.txtTitleCity = New System.Windows.Forms.TextBox
        Me.Label210 = New System.Windows.Forms.Label
        Me.txtTitleAdd2 = New System.Windows.Forms.TextBox
        Me.txtTitleAdd1 = New System.Windows.Forms.TextBox
        Me.Label211 = New System.Windows.Forms.Label
        Me.txtTitleFirm = New System.Windows.Forms.TextBox
        Me.txtTitleContName = New System.Windows.Forms.TextBox
        Me.Label212 = New System.Windows.Forms.Label
        Me.tbGovtOffice_ = New System.Windows.Forms.TabPage
        Me.GroupBox29 = New System.Windows.Forms.GroupBox
        Me.btnTaxOffice = New System.Windows.Forms.Button
        Me.txtTaxOfficeInstructions = New System.Windows.Forms.TextBox
        Me.uceTotalTaxAmount = New Infragistics.Win.UltraWinEditors.UltraCurrencyEditor
        Me.Label356 = New System.Windows.Forms.Label
        Me.Label357 = New System.Windows.Forms.Label
        Me.Label358 = New System.Windows.Forms.Label
        Me.txtTaxOffice_Cell = New System.Windows.Forms.TextBox
        Me.txtTaxOffice_Fax = New System.Windows.Forms.TextBox
        Me.txtTaxOffice_Phone = New System.Windows.Forms.TextBox
        Me.Label359 = New System.Windows.Forms.Label
        Me.Label360 = New System.Windows.Forms.Label
        Me.Label361 = New System.Windows.Forms.Label
        Me.Label362 = New System.Windows.Forms.Label
        Me.Label363 = New System.Windows.Forms.Label
        Me.Label364 = New System.Windows.Forms.Label
        Me.uceTaxOffice_Amt4 = New Infragistics.Win.UltraWinEditors.UltraCurrencyEditor
        Me.uceTaxOffice_Amt3 = New Infragistics.Win.UltraWinEditors.UltraCurrencyEditor
        Me.uceTaxOffice_Amt2 = New Infragistics.Win.UltraWinEditors.UltraCurrencyEditor
        Me.uceTaxOffice_Amt1 = New Infragistics.Win.UltraWinEditors.UltraCurrencyEditor
        Me.Label379 = New System.Windows.Forms.Label
        Me.txtTaxOffice_Desc4 = New System.Windows.Forms.TextBox
        Me.Label380 = New System.Windows.Forms.Label
        Me.txtTaxOffice_Desc3 = New System.Windows.Forms.TextBox
        Me.Label381 = New System.Windows.Forms.Label
        Me.txtTaxOffice_Desc2 = New System.Windows.Forms.TextBox
        Me.Label382 = New System.Windows.Forms.Label
        Me.txtTaxOffice_Desc1 = New System.Windows.Forms.TextBox
        Me.Label383 = New System.Windows.Forms.Label
        Me.txtTaxOffice_Email = New System.Windows.Forms.TextBox
        Me.Label384 = New System.Windows.Forms.Label
        Me.txtTaxOffice_Zip = New System.Windows.Forms.TextBox
        Me.Label385 = New System.Windows.Forms.Label
        Me.txtTaxOffice_State = New System.Windows.Forms.TextBox
        Me.Label386 = New System.Windows.Forms.Label
        Me.txtTaxOffice_City = New System.Windows.Forms.TextBox
        Me.Label387 = New System.Windows.Forms.Label
        Me.txtTaxOffice_Add2 = New System.Windows.Forms.TextBox
        Me.txtTaxOffice_Add1 = New System.Windows.Forms.TextBox
        Me.Label388 = New System.Windows.Forms.Label
        Me.txtTaxOffice_Name = New System.Windows.Forms.TextBox
        Me.Label389 = New System.Windows.Forms.Label
        Me.GroupBox18 = New System.Windows.Forms.GroupBox
        Me.btnRecOffice = New System.Windows.Forms.Button
        Me.txtRecOfficeInstructions = New System.Windows.Forms.TextBox
        Me.uceTotalRecAmount = New Infragistics.Win.UltraWinEditors.UltraCurrencyEditor
        Me.Label350 = New System.Windows.Forms.Label
        Me.Label351 = New System.Windows.Forms.Label
        Me.Label352 = New System.Windows.Forms.Label
        Me.txtRecOffice_Cell = New System.Windows.Forms.TextBox
        Me.txtRecOffice_Fax = New System.Windows.Forms.TextBox
        Me.txtRecOffice_Phone = New System.Windows.Forms.TextBox
        Me.Label355 = New System.Windows.Forms.Label
        Me.Label378 = New System.Windows.Forms.Label
        Me.Label377 = New System.Windows.Forms.Label
        Me.Label369 = New System.Windows.Forms.Label
        Me.Label354 = New System.Windows.Forms.Label
        Me.Label365 = New System.Windows.Forms.Label
        Me.uceRecOffice_Amt4 = New Infragistics.Win.UltraWinEditors.UltraCurrencyEditor
        Me.uceRecOffice_Amt3 = New Infragistics.Win.UltraWinEditors.UltraCurrencyEditor
        Me.uceRecOffice_Amt2 = New Infragistics.Win.UltraWinEditors.UltraCurrencyEditor
        Me.uceRecOffice_Amt1 = New Infragistics.Win.UltraWinEditors.UltraCurrencyEditor
        Me.Label368 = New System.Windows.Forms.Label
        Me.txtRecOffice_Desc4 = New System.Windows.Forms.TextBox
        Me.Label376 = New System.Windows.Forms.Label
        Me.txtRecOffice_Desc3 = New System.Windows.Forms.TextBox
        Me.Label367 = New System.Windows.Forms.Label
        Me.txtRecOffice_Desc2 = New System.Windows.Forms.TextBox
        Me.Label353 = New System.Windows.Forms.Label
        Me.txtRecOffice_Desc1 = New System.Windows.Forms.TextBox
        Me.Label366 = New System.Windows.Forms.Label
        Me.txtRecOffice_Email = New System.Windows.Forms.TextBox
        Me.Label370 = New System.Windows.Forms.Label
        Me.txtRecOffice_Zip = New System.Windows.Forms.TextBox
        Me.Label371 = New System.Windows.Forms.Label
        Me.txtRecOffice_State = New System.Windows.Forms.TextBox
        Me.Label372 = New System.Windows.Forms.Label
        Me.txtRecOffice_City = New System.Windows.Forms.TextBox
        Me.Label373 = New System.Windows.Forms.Label
        Me.txtRecOffice_Add2 = New System.Windows.Forms.TextBox
        Me.txtRecOffice_Add1 = New System.Windows.Forms.TextBox
        Me.Label374 = New System.Windows.Forms.Label
        Me.txtRecOffice_Name = New System.Windows.Forms.TextBox
        Me.Label375 = New System.Windows.Forms.Label
        Me.tbFirm_ = New System.Windows.Forms.TabPage
        Me.txtYourFirmNotes = New System.Windows.Forms.TextBox
        Me.Label302 = New System.Windows.Forms.Label
        Me.GroupBox22 = New System.Windows.Forms.GroupBox
        Me.Label226 = New System.Windows.Forms.Label
        Me.Label227 = New System.Windows.Forms.Label
        Me.Label345 = New System.Windows.Forms.Label
        Me.txtFirmCell = New System.Windows.Forms.TextBox
        Me.txtFirmFax = New System.Windows.Forms.TextBox
        Me.txtFirmPhone = New System.Windows.Forms.TextBox
        Me.Label177 = New System.Windows.Forms.Label
        Me.txtFirmCounty = New System.Windows.Forms.TextBox
        Me.txtSettleAgentTin = New System.Windows.Forms.TextBox
        Me.Label165 = New System.Windows.Forms.Label
        Me.txtFirmParaName = New System.Windows.Forms.TextBox
        Me.Label220 = New System.Windows.Forms.Label
        Me.Label221 = New System.Windows.Forms.Label
        Me.txtFirmWebSite = New System.Windows.Forms.TextBox
        Me.Label222 = New System.Windows.Forms.Label
        Me.Label224 = New System.Windows.Forms.Label
        Me.txtFirmEmail = New System.Windows.Forms.TextBox
        Me.Label225 = New System.Windows.Forms.Label
        Me.txtFirmZip = New System.Windows.Forms.TextBox
        Me.Label228 = New System.Windows.Forms.Label
        Me.txtFirmState = New System.Windows.Forms.TextBox
        Me.Label229 = New System.Windows.Forms.Label
        Me.txtFirmCity = New System.Windows.Forms.TextBox
        Me.Label230 = New System.Windows.Forms.Label
        Me.txtFirmAdd2 = New System.Windows.Forms.TextBox
        Me.txtFirmAdd1 = New System.Windows.Forms.TextBox
        Me.Label231 = New System.Windows.Forms.Label
        Me.txtFirmName = New System.Windows.Forms.TextBox
        Me.txtFirmAttName = New System.Windows.Forms.TextBox
        Me.Label232 = New System.Windows.Forms.Label
        Me.tbMiscParties_ = New System.Windows.Forms.TabPage
        Me.txtMiscPartiesNotes = New System.Windows.Forms.TextBox
        Me.Label303 = New System.Windows.Forms.Label
        Me.GroupBox25 = New System.Windows.Forms.GroupBox
        Me.Label92 = New System.Windows.Forms.Label
        Me.Label259 = New System.Windows.Forms.Label
        Me.uceMisc3InvoiceAmt = New Infragistics.Win.UltraWinEditors.UltraCurrencyEditor
        Me.Label260 = New System.Windows.Forms.Label
        Me.Label348 = New System.Windows.Forms.Label
        Me.txtMisc3Cell = New System.Windows.Forms.TextBox
        Me.txtMisc3Fax = New System.Windows.Forms.TextBox
        Me.txtMisc3Phone = New System.Windows.Forms.TextBox
        Me.btnMisc3List = New System.Windows.Forms.Button
        Me.Label255 = New System.Windows.Forms.Label
        Me.txtMisc3FileNum = New System.Windows.Forms.TextBox
        Me.Label256 = New System.Windows.Forms.Label
        Me.Label257 = New System.Windows.Forms.Label
        Me.txtMisc3Email = New System.Windows.Forms.TextBox
        Me.Label258 = New System.Windows.Forms.Label
        Me.txtMisc3Zip = New System.Windows.Forms.TextBox
        Me.Label261 = New System.Windows.Forms.Label
        Me.txtMisc3State = New System.Windows.Forms.TextBox
        Me.Label262 = New System.Windows.Forms.Label
        Me.txtMisc3City = New System.Windows.Forms.TextBox
        Me.Label263 = New System.Windows.Forms.Label
        Me.txtMisc3Add2 = New System.Windows.Forms.TextBox
        Me.txtMisc3Add1 = New System.Windows.Forms.TextBox
        Me.Label264 = New System.Windows.Forms.Label
        Me.txtMisc3Firm = New System.Windows.Forms.TextBox
        Me.txtMisc3Name = New System.Windows.Forms.TextBox
        Me.Label265 = New System.Windows.Forms.Label
        Me.GroupBox24 = New System.Windows.Forms.GroupBox
        Me.Label80 = New System.Windows.Forms.Label
        Me.uceMisc2InvoiceAmt = New Infragistics.Win.UltraWinEditors.UltraCurrencyEditor
        Me.Label248 = New System.Windows.Forms.Label
        Me.Label249 = New System.Windows.Forms.Label
        Me.Label347 = New System.Windows.Forms.Label
        Me.txtMisc2Cell = New System.Windows.Forms.TextBox
        Me.txtMisc2Fax = New System.Windows.Forms.TextBox
        Me.txtMisc2Phone = New System.Windows.Forms.TextBox
        Me.btnMisc2List = New System.Windows.Forms.Button
        Me.Label233 = New System.Windows.Forms.Label
        Me.txtMisc2FileNum = New System.Windows.Forms.TextBox
        Me.Label245 = New System.Windows.Forms.Label
        Me.Label246 = New System.Windows.Forms.Label
        Me.txtMisc2Email = New System.Windows.Forms.TextBox
        Me.Label247 = New System.Windows.Forms.Label
        Me.txtMisc2Zip = New System.Windows.Forms.TextBox
        Me.Label250 = New System.Windows.Forms.Label
        Me.txtMisc2State = New System.Windows.Forms.TextBox
        Me.Label251 = New System.Windows.Forms.Label
        Me.txtMisc2City = New System.Windows.Forms.TextBox
        Me.Label252 = New System.Windows.Forms.Label
        Me.txtMisc2Add2 = New System.Windows.Forms.TextBox
        Me.txtMisc2Add1 = New System.Windows.Forms.TextBox
        Me.Label253 = New System.Windows.Forms.Label
        Me.txtMisc2Firm = New System.Windows.Forms.TextBox
        Me.txtMisc2Name = New System.Windows.Forms.TextBox
        Me.Label254 = New System.Windows.Forms.Label
        Me.GroupBox23 = New System.Windows.Forms.GroupBox
        Me.Label97 = New System.Windows.Forms.Label
        Me.Label238 = New System.Windows.Forms.Label
        Me.uceMisc1InvoiceAmt = New Infragistics.Win.UltraWinEditors.UltraCurrencyEditor
        Me.Label239 = New System.Windows.Forms.Label
        Me.Label346 = New System.Windows.Forms.Label
        Me.txtMisc1Cell = New System.Windows.Forms.TextBox
        Me.txtMisc1Fax = New System.Windows.Forms.TextBox
        Me.txtMisc1Phone = New System.Windows.Forms.TextBox
        Me.btnMisc1List = New System.Windows.Forms.Button
        Me.Label234 = New System.Windows.Forms.Label
        Me.txtMisc1FileNum = New System.Windows.Forms.TextBox
        Me.Label235 = New System.Windows.Forms.Label
        Me.Label236 = New System.Windows.Forms.Label
        Me.txtMisc1Email = New System.Windows.Forms.TextBox
        Me.Label237 = New System.Windows.Forms.Label
        Me.txtMisc1Zip = New System.Windows.Forms.TextBox
        Me.Label240 = New System.Windows.Forms.Label
        Me.txtMisc1State = New System.Windows.Forms.TextBox
        Me.Label241 = New System.Windows.Forms.Label
        Me.txtMisc1City = New System.Windows.Forms.TextBox
        Me.Label242 = New System.Windows.Forms.Label
        Me.txtMisc1Add2 = New System.Windows.Forms.TextBox
        Me.txtMisc1Add1 = New System.Windows.Forms.TextBox
        Me.Label243 = New System.Windows.Forms.Label
        Me.txtMisc1Firm = New System.Windows.Forms.TextBox
        Me.txtMisc1Name = New System.Windows.Forms.TextBox
        Me.Label244 = New System.Windows.Forms.Label
        Me.tbMiscValues_ = New System.Windows.Forms.TabPage
        Me.txtMiscValuesNotes = New System.Windows.Forms.TextBox
        Me.Label304 = New System.Windows.Forms.Label
        Me.GroupBox26 = New System.Windows.Forms.GroupBox
        Me.dtpMiscDate10 = New System.Windows.Forms.DateTimePicker
        Me.Label294 = New System.Windows.Forms.Label
        Me.dtpMiscDate9 = New System.Windows.Forms.DateTimePicker
        Me.Label295 = New System.Windows.Forms.Label
        Me.dtpMiscDate8 = New System.Windows.Forms.DateTimePicker
        Me.Label292 = New System.Windows.Forms.Label
        Me.dtpMiscDate7 = New System.Windows.Forms.DateTimePicker
        Me.Label293 = New System.Windows.Forms.Label
        Me.dtpMiscDate6 = New System.Windows.Forms.DateTimePicker
        Me.Label290 = New System.Windows.Forms.Label
        Me.dtpMiscDate5 = New System.Windows.Forms.DateTimePicker
        Me.Label291 = New System.Windows.Forms.Label
        Me.dtpMiscDate4 = New System.Windows.Forms.DateTimePicker
        Me.Label288 = New System.Windows.Forms.Label
        Me.dtpMiscDate3 = New System.Windows.Forms.DateTimePicker
        Me.Label289 = New System.Windows.Forms.Label
        Me.dtpMiscDate2 = New System.Windows.Forms.DateTimePicker
        Me.Label287 = New System.Windows.Forms.Label
        Me.dtpMiscDate1 = New System.Windows.Forms.DateTimePicker
        Me.Label286 = New System.Windows.Forms.Label
        Me.uceMiscNum10 = New Infragistics.Win.UltraWinEditors.UltraCurrencyEditor
        Me.Label284 = New System.Windows.Forms.Label
        Me.uceMiscNum9 = New Infragistics.Win.UltraWinEditors.UltraCurrencyEditor
        Me.Label285 = New System.Windows.Forms.Label
        Me.uceMiscNum8 = New Infragistics.Win.UltraWinEditors.UltraCurrencyEditor
        Me.Label282 = New System.Windows.Forms.Label
        Me.uceMiscNum7 = New Infragistics.Win.UltraWinEditors.UltraCurrencyEditor
        Me.Label283 = New System.Windows.Forms.Label
        Me.uceMiscNum6 = New Infragistics.Win.UltraWinEditors.UltraCurrencyEditor
        Me.Label280 = New System.Windows.Forms.Label
        Me.uceMiscNum5 = New Infragistics.Win.UltraWinEditors.UltraCurrencyEditor
        Me.Label281 = New System.Windows.Forms.Label
        Me.uceMiscNum4 = New Infragistics.Win.UltraWinEditors.UltraCurrencyEditor
        Me.Label278 = New System.Windows.Forms.Label
        Me.uceMiscNum3 = New Infragistics.Win.UltraWinEditors.UltraCurrencyEditor
        Me.Label279 = New System.Windows.Forms.Label
        Me.uceMiscNum2 = New Infragistics.Win.UltraWinEditors.UltraCurrencyEditor
        Me.Label277 = New System.Windows.Forms.Label
        Me.Label275 = New System.Windows.Forms.Label
        Me.txtMiscText10 = New System.Windows.Forms.TextBox
        Me.Label276 = New System.Windows.Forms.Label
        Me.txtMiscText9 = New System.Windows.Forms.TextBox
        Me.Label269 = New System.Windows.Forms.Label
        Me.txtMiscText8 = New System.Windows.Forms.TextBox
        Me.Label270 = New System.Windows.Forms.Label
        Me.txtMiscText7 = New System.Windows.Forms.TextBox
        Me.Label271 = New System.Windows.Forms.Label
        Me.txtMiscText6 = New System.Windows.Forms.TextBox
        Me.Label273 = New System.Windows.Forms.Label
        Me.txtMiscText5 = New System.Windows.Forms.TextBox
        Me.Label267 = New System.Windows.Forms.Label
        Me.txtMiscText4 = New System.Windows.Forms.TextBox
        Me.Label268 = New System.Windows.Forms.Label
        Me.txtMiscText3 = New System.Windows.Forms.TextBox
        Me.Label266 = New System.Windows.Forms.Label
        Me.txtMiscText2 = New System.Windows.Forms.TextBox
        Me.uceMiscNum1 = New Infragistics.Win.UltraWinEditors.UltraCurrencyEditor
        Me.Label272 = New System.Windows.Forms.Label
        Me.Label274 = New System.Windows.Forms.Label
        Me.txtMiscText1 = New System.Windows.Forms.TextBox
        Me.tbMainCI_.SuspendLayout()
        Me.tbInfo_.SuspendLayout()
        CType(Me.uceL1MortAmount, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.uceSellerConcession, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.uceTotalDeposit, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.uceSecDeposit, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.uceBalDueAtClosing, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.uceInitialDeposit, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.uceTransAmt, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.tbBuyer_.SuspendLayout()
        Me.GroupBox3.SuspendLayout()
        Me.GroupBox4.SuspendLayout()
        Me.tbSeller_.SuspendLayout()
        Me.GroupBox5.SuspendLayout()
        Me.GroupBox16.SuspendLayout()
        Me.GroupBox2.SuspendLayout()
        Me.tbProperty_.SuspendLayout()
        Me.GroupBox6.SuspendLayout()
        Me.grpSurvey.SuspendLayout()
        CType(Me.uceSurveyInvAmt, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.GroupBox11.SuspendLayout()
        CType(Me.uceAssessedValue, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.tbPayment_.SuspendLayout()
        Me.GroupBox9.SuspendLayout()
        CType(Me.uceMort2Act1Amt, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.GroupBox7.SuspendLayout()
        CType(Me.uceMort1Act1Amt, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.tbLender_.SuspendLayout()
        Me.GroupBox13.SuspendLayout()
        CType(Me.uceL2MonthPayment, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.uceL2MortAmt, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.numL2MortYears, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.numL2MortIntRate, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.GroupBox12.SuspendLayout()
        Me.grpMortgageBroker.SuspendLayout()
        CType(Me.uceL1MonthPayment, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.uceL1MortAmt, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.numL1MortYears, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.numL1MortIntRate, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.tbOtherAttorney_.SuspendLayout()
        Me.GroupBox14.SuspendLayout()
        Me.tbRealtor_.SuspendLayout()
        Me.GroupBox1.SuspendLayout()
        CType(Me.uce701Pct, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.uce702Amt, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.uce701Amt, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.uce700Price, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.uce700TotalPrice, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.numBrokerageRate, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.GroupBox17.SuspendLayout()
        Me.GroupBox15.SuspendLayout()
        Me.tbTitle_.SuspendLayout()
        Me.GroupBox19.SuspendLayout()
        Me.GroupBox28.SuspendLayout()
        CType(Me.uceTotalPrem, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.uceBillGrandTotal, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.uceTotOtherCharges, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.GroupBox27.SuspendLayout()
        CType(Me.uceSimuPolPrem, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.GroupBox21.SuspendLayout()
        CType(Me.uceMortPPrem, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.uceMortPAmt, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.GroupBox20.SuspendLayout()
        CType(Me.uceTitleOPPrem, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.uceTitleOPAmt, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.uceTitleInvAmt, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.tbGovtOffice_.SuspendLayout()
        Me.GroupBox29.SuspendLayout()
        CType(Me.uceTotalTaxAmount, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.uceTaxOffice_Amt4, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.uceTaxOffice_Amt3, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.uceTaxOffice_Amt2, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.uceTaxOffice_Amt1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.GroupBox18.SuspendLayout()
        CType(Me.uceTotalRecAmount, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.uceRecOffice_Amt4, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.uceRecOffice_Amt3, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.uceRecOffice_Amt2, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.uceRecOffice_Amt1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.tbFirm_.SuspendLayout()
        Me.GroupBox22.SuspendLayout()
        Me.tbMiscParties_.SuspendLayout()
        Me.GroupBox25.SuspendLayout()
        CType(Me.uceMisc3InvoiceAmt, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.GroupBox24.SuspendLayout()
        CType(Me.uceMisc2InvoiceAmt, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.GroupBox23.SuspendLayout()
        CType(Me.uceMisc1InvoiceAmt, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.tbMiscValues_.SuspendLayout()
        Me.GroupBox26.SuspendLayout()
        CType(Me.uceMiscNum10, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.uceMiscNum9, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.uceMiscNum8, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.uceMiscNum7, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.uceMiscNum6, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.uceMiscNum5, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.uceMiscNum4, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.uceMiscNum3, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.uceMiscNum2, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.uceMiscNum1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'tbMainCI_
        '
        Me.tbMainCI_.Controls.Add(Me.tbInfo_)
        Me.tbMainCI_.Controls.Add(Me.tbBuyer_)
        Me.tbMainCI_.Controls.Add(Me.tbSeller_)
        Me.tbMainCI_.Controls.Add(Me.tbProperty_)
        Me.tbMainCI_.Controls.Add(Me.tbPayment_)
        Me.tbMainCI_.Controls.Add(Me.tbLender_)
        Me.tbMainCI_.Controls.Add(Me.tbOtherAttorney_)
        Me.tbMainCI_.Controls.Add(Me.tbRealtor_)
        Me.tbMainCI_.Controls.Add(Me.tbTitle_)
        Me.tbMainCI_.Controls.Add(Me.tbGovtOffice_)
        Me.tbMainCI_.Controls.Add(Me.tbFirm_)
        Me.tbMainCI_.Controls.Add(Me.tbMiscParties_)
        Me.tbMainCI_.Controls.Add(Me.tbMiscValues_)
        Me.tbMainCI_.Dock = System.Windows.Forms.DockStyle.Fill
        Me.tbMainCI_.Location = New System.Drawing.Point(0, 0)
        Me.tbMainCI_.Multiline = True
        Me.tbMainCI_.Name = "tbMainCI_"
        Me.tbMainCI_.SelectedIndex = 0
        Me.tbMainCI_.Size = New System.Drawing.Size(700, 826)
        Me.tbMainCI_.TabIndex = 0
        '
        'tbInfo_
        '
        Me.tbInfo_.AutoScroll = True
        Me.tbInfo_.Controls.Add(Me.uceL1MortAmount)
        Me.tbInfo_.Controls.Add(Me.txtInfoNotes)
        Me.tbInfo_.Controls.Add(Me.lblNotes)
        Me.tbInfo_.Controls.Add(Me.cboRepresenting)
        Me.tbInfo_.Controls.Add(Me.Label180)
        Me.tbInfo_.Controls.Add(Me.Label176)
        Me.tbInfo_.Controls.Add(Me.dtpContCloseDate)
        Me.tbInfo_.Controls.Add(Me.chkSellerConcessionPct)
        Me.tbInfo_.Controls.Add(Me.Label296)
        Me.tbInfo_.Controls.Add(Me.txtFileTitle)
        Me.tbInfo_.Controls.Add(Me.txtNotaryTitle)
        Me.tbInfo_.Controls.Add(Me.Label13)
        Me.tbInfo_.Controls.Add(Me.txtNotaryName)
        Me.tbInfo_.Controls.Add(Me.Label14)
        Me.tbInfo_.Controls.Add(Me.txtPrepairerInitials)
        Me.tbInfo_.Controls.Add(Me.Label12)
        Me.tbInfo_.Controls.Add(Me.txtPrepairerTitle)
        Me.tbInfo_.Controls.Add(Me.Label11)
        Me.tbInfo_.Controls.Add(Me.txtEscrowAgent)
        Me.tbInfo_.Controls.Add(Me.Label322)
        Me.tbInfo_.Controls.Add(Me.txtPreparedBy)
        Me.tbInfo_.Controls.Add(Me.Label10)
        Me.tbInfo_.Controls.Add(Me.txtDesc)
        Me.tbInfo_.Controls.Add(Me.Label216)
        Me.tbInfo_.Controls.Add(Me.Label9)
        Me.tbInfo_.Controls.Add(Me.dtpPropInspDate)
        Me.tbInfo_.Controls.Add(Me.uceSellerConcession)
        Me.tbInfo_.Controls.Add(Me.Label8)
        Me.tbInfo_.Controls.Add(Me.cboTransType)
        Me.tbInfo_.Controls.Add(Me.Label223)
        Me.tbInfo_.Controls.Add(Me.Label6)
        Me.tbInfo_.Controls.Add(Me.dtpMortContDt)
        Me.tbInfo_.Controls.Add(Me.uceTotalDeposit)
        Me.tbInfo_.Controls.Add(Me.Label7)
        Me.tbInfo_.Controls.Add(Me.Label4)
        Me.tbInfo_.Controls.Add(Me.dtpSecDepositDate)
        Me.tbInfo_.Controls.Add(Me.uceSecDeposit)
        Me.tbInfo_.Controls.Add(Me.Label5)
        Me.tbInfo_.Controls.Add(Me.Label3)
        Me.tbInfo_.Controls.Add(Me.dtpInitialDepositDate)
        Me.tbInfo_.Controls.Add(Me.uceBalDueAtClosing)
        InitializeComponentPart2()
        InitializeComponentPart3()
        InitializeComponentPart4()
        InitializeComponentPart5()
        InitializeComponentPart6()
        InitializeComponentPart7()
        InitializeComponentPart8()
        InitializeComponentPart9()
        InitializeComponentPart10()
        InitializeComponentPart11()
        InitializeComponentPart12()
    End Sub

End Class
