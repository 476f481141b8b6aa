Namespace Controls
Partial Public Class ucChildSupport
    Inherits System.Windows.Forms.UserControl

    'NOTE: The following procedure is required by the Windows Form Designer
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Dim Appearance2 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim Appearance20 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim Appearance21 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim Appearance27 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim Appearance28 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim Appearance6 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim Appearance7 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim Appearance8 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim Appearance9 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim Appearance3 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim Appearance10 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim Appearance13 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim Appearance5 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim Appearance12 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim Appearance14 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim Appearance15 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim Appearance16 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim Appearance17 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim Appearance18 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim Appearance4 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim Appearance19 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim Appearance29 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim Appearance11 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim Appearance30 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim Appearance1 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Me.Label23 = New System.Windows.Forms.Label
        Me.pnlNames = New System.Windows.Forms.Panel
        Me.Panel1 = New System.Windows.Forms.Panel
        Me.optMother = New System.Windows.Forms.RadioButton
        Me.optFather = New System.Windows.Forms.RadioButton
        Me.Label4 = New System.Windows.Forms.Label
        Me.uneNumOfChildren = New Infragistics.Win.UltraWinEditors.UltraNumericEditor
        Me.txtDocketNo = New System.Windows.Forms.TextBox
        Me.Label2 = New System.Windows.Forms.Label
        Me.Label24 = New System.Windows.Forms.Label
        Me.txtIndexNo = New System.Windows.Forms.TextBox
        Me.lblIndexNo = New System.Windows.Forms.Label
        Me.lblPacsesNoSep = New System.Windows.Forms.Label
        Me.lblDocketNoSeparator = New System.Windows.Forms.Label
        Me.lblNameSeparator = New System.Windows.Forms.Label
        Me.lblLast = New System.Windows.Forms.Label
        Me.lblMiddle = New System.Windows.Forms.Label
        Me.lblFirst = New System.Windows.Forms.Label
        Me.txtFirstName_F = New System.Windows.Forms.TextBox
        Me.lblDef = New System.Windows.Forms.Label
        Me.txtLastName_F = New System.Windows.Forms.TextBox
        Me.txtLastName_M = New System.Windows.Forms.TextBox
        Me.txtMiddleName_F = New System.Windows.Forms.TextBox
        Me.txtMiddleName_M = New System.Windows.Forms.TextBox
        Me.txtFirstName_M = New System.Windows.Forms.TextBox
        Me.lblPlaintiff = New System.Windows.Forms.Label
        Me.lblVs = New System.Windows.Forms.Label
        Me.pnlHeading = New System.Windows.Forms.Panel
        Me.Label17 = New System.Windows.Forms.Label
        Me.Label15 = New System.Windows.Forms.Label
        Me.lblNonCustodialSep = New System.Windows.Forms.Label
        Me.lblCombinedSep = New System.Windows.Forms.Label
        Me.Label1 = New System.Windows.Forms.Label
        Me.lblAllAmountsMustbeWeekly = New System.Windows.Forms.Label
        Me.Panel2 = New System.Windows.Forms.Panel
        Me.uneTotMand_M = New Infragistics.Win.UltraWinEditors.UltraNumericEditor
        Me.uneTotMand_F = New Infragistics.Win.UltraWinEditors.UltraNumericEditor
        Me.Label9 = New System.Windows.Forms.Label
        Me.lbl2 = New System.Windows.Forms.Label
        Me.Label8 = New System.Windows.Forms.Label
        Me.Label6 = New System.Windows.Forms.Label
        Me.Label7 = New System.Windows.Forms.Label
        Me.Panel3 = New System.Windows.Forms.Panel
        Me.uneTotNonMand_M = New Infragistics.Win.UltraWinEditors.UltraNumericEditor
        Me.uneTotNonMand_F = New Infragistics.Win.UltraWinEditors.UltraNumericEditor
        Me.Label3 = New System.Windows.Forms.Label
        Me.Label5 = New System.Windows.Forms.Label
        Me.Label10 = New System.Windows.Forms.Label
        Me.Label11 = New System.Windows.Forms.Label
        Me.Label12 = New System.Windows.Forms.Label
        Me.Panel4 = New System.Windows.Forms.Panel
        Me.uneGrossIncome_M = New Infragistics.Win.UltraWinEditors.UltraNumericEditor
        Me.uneGrossIncome_F = New Infragistics.Win.UltraWinEditors.UltraNumericEditor
        Me.Label14 = New System.Windows.Forms.Label
        Me.Label16 = New System.Windows.Forms.Label
        Me.Label18 = New System.Windows.Forms.Label
        Me.Label19 = New System.Windows.Forms.Label
        Me.Panel5 = New System.Windows.Forms.Panel
        Me.uneTotDed_M = New Infragistics.Win.UltraWinEditors.UltraNumericEditor
        Me.uneTotDed_F = New Infragistics.Win.UltraWinEditors.UltraNumericEditor
        Me.Label20 = New System.Windows.Forms.Label
        Me.Label21 = New System.Windows.Forms.Label
        Me.Label22 = New System.Windows.Forms.Label
        Me.Label25 = New System.Windows.Forms.Label
        Me.Label26 = New System.Windows.Forms.Label
        Me.Panel6 = New System.Windows.Forms.Panel
        Me.lblFatherCNCStatus_ = New System.Windows.Forms.Label
        Me.uneIncome_Total_F = New Infragistics.Win.UltraWinEditors.UltraNumericEditor
        Me.Label27 = New System.Windows.Forms.Label
        Me.Label28 = New System.Windows.Forms.Label
        Me.Label29 = New System.Windows.Forms.Label
        Me.Panel7 = New System.Windows.Forms.Panel
        Me.lblMotherCNCStatus_ = New System.Windows.Forms.Label
        Me.uneIncome_Total_M = New Infragistics.Win.UltraWinEditors.UltraNumericEditor
        Me.Label13 = New System.Windows.Forms.Label
        Me.Label30 = New System.Windows.Forms.Label
        Me.Label31 = New System.Windows.Forms.Label
        Me.Panel8 = New System.Windows.Forms.Panel
        Me.uneIncome_Total_Comb = New Infragistics.Win.UltraWinEditors.UltraNumericEditor
        Me.Label32 = New System.Windows.Forms.Label
        Me.Label33 = New System.Windows.Forms.Label
        Me.Label34 = New System.Windows.Forms.Label
        Me.Label35 = New System.Windows.Forms.Label
        Me.Panel9 = New System.Windows.Forms.Panel
        Me.Label128 = New System.Windows.Forms.Label
        Me.lblNumOfChildren_ = New System.Windows.Forms.Label
        Me.lblCSPctUsed_ = New System.Windows.Forms.Label
        Me.Label50 = New System.Windows.Forms.Label
        Me.Label49 = New System.Windows.Forms.Label
        Me.Label48 = New System.Windows.Forms.Label
        Me.uneCombCSAmt = New Infragistics.Win.UltraWinEditors.UltraNumericEditor
        Me.Label36 = New System.Windows.Forms.Label
        Me.Label37 = New System.Windows.Forms.Label
        Me.Label38 = New System.Windows.Forms.Label
        Me.Label39 = New System.Windows.Forms.Label
        Me.Panel10 = New System.Windows.Forms.Panel
        Me.Label51 = New System.Windows.Forms.Label
        Me.lblNonCustodialLine_ = New System.Windows.Forms.Label
        Me.Label52 = New System.Windows.Forms.Label
        Me.ucePerShareOfIncome_NCP = New Infragistics.Win.UltraWinEditors.UltraCurrencyEditor
        Me.Label40 = New System.Windows.Forms.Label
        Me.Label41 = New System.Windows.Forms.Label
        Me.Label42 = New System.Windows.Forms.Label
        Me.Label43 = New System.Windows.Forms.Label
        Me.Panel11 = New System.Windows.Forms.Panel
        Me.uneNCP_CS_UptoCombIncomeLimit_ = New Infragistics.Win.UltraWinEditors.UltraNumericEditor
        Me.Label44 = New System.Windows.Forms.Label
        Me.Label45 = New System.Windows.Forms.Label
        Me.Label46 = New System.Windows.Forms.Label
        Me.Label47 = New System.Windows.Forms.Label
        Me.Panel12 = New System.Windows.Forms.Panel
        Me.lblExcessIncome_ = New System.Windows.Forms.Label
        Me.Label54 = New System.Windows.Forms.Label
        Me.uneNCP_CS_OverCombIncomeLimit_ = New Infragistics.Win.UltraWinEditors.UltraNumericEditor
        Me.chkCalcNCP_CS_OverCombIncomeLimitlag_ = New System.Windows.Forms.CheckBox
        Me.Label53 = New System.Windows.Forms.Label
        Me.Label56 = New System.Windows.Forms.Label
        Me.Label58 = New System.Windows.Forms.Label
        Me.Label59 = New System.Windows.Forms.Label
        Me.Label60 = New System.Windows.Forms.Label
        Me.Label61 = New System.Windows.Forms.Label
        Me.Panel13 = New System.Windows.Forms.Panel
        Me.uneNCP_CS_Share_ = New Infragistics.Win.UltraWinEditors.UltraNumericEditor
        Me.Label62 = New System.Windows.Forms.Label
        Me.Label63 = New System.Windows.Forms.Label
        Me.Label64 = New System.Windows.Forms.Label
        Me.Panel14 = New System.Windows.Forms.Panel
        Me.chkVocationalTraining = New System.Windows.Forms.CheckBox
        Me.chkHigherEdu = New System.Windows.Forms.CheckBox
        Me.chkSecondaryEdu = New System.Windows.Forms.CheckBox
        Me.chkElementaryEdu = New System.Windows.Forms.CheckBox
        Me.chkWorking = New System.Windows.Forms.CheckBox
        Me.Label65 = New System.Windows.Forms.Label
        Me.Label57 = New System.Windows.Forms.Label
        Me.uneChildCareExp_ = New Infragistics.Win.UltraWinEditors.UltraNumericEditor
        Me.chkSeekingWork = New System.Windows.Forms.CheckBox
        Me.Label69 = New System.Windows.Forms.Label
        Me.Label70 = New System.Windows.Forms.Label
        Me.Label71 = New System.Windows.Forms.Label
        Me.Label72 = New System.Windows.Forms.Label
        Me.Panel15 = New System.Windows.Forms.Panel
        Me.uneChildCareShare_ = New Infragistics.Win.UltraWinEditors.UltraNumericEditor
        Me.Label66 = New System.Windows.Forms.Label
        Me.Label67 = New System.Windows.Forms.Label
        Me.Label68 = New System.Windows.Forms.Label
        Me.Panel16 = New System.Windows.Forms.Panel
        Me.uneHealthCareShare_ = New Infragistics.Win.UltraWinEditors.UltraNumericEditor
        Me.Label73 = New System.Windows.Forms.Label
        Me.Label74 = New System.Windows.Forms.Label
        Me.Label75 = New System.Windows.Forms.Label
        Me.Panel17 = New System.Windows.Forms.Panel
        Me.Label77 = New System.Windows.Forms.Label
        Me.uneHealthCareExp_ = New Infragistics.Win.UltraWinEditors.UltraNumericEditor
        Me.Label79 = New System.Windows.Forms.Label
        Me.Label80 = New System.Windows.Forms.Label
        Me.Label81 = New System.Windows.Forms.Label
        Me.Panel18 = New System.Windows.Forms.Panel
        Me.uneEduExpNCP_ = New Infragistics.Win.UltraWinEditors.UltraNumericEditor
        Me.Label76 = New System.Windows.Forms.Label
        Me.Label78 = New System.Windows.Forms.Label
        Me.Label82 = New System.Windows.Forms.Label
        Me.Panel19 = New System.Windows.Forms.Panel
        Me.Label83 = New System.Windows.Forms.Label
        Me.Label84 = New System.Windows.Forms.Label
        Me.Label85 = New System.Windows.Forms.Label
        Me.Label86 = New System.Windows.Forms.Label
        Me.Panel20 = New System.Windows.Forms.Panel
        Me.uneIncome_Total_NCP = New Infragistics.Win.UltraWinEditors.UltraNumericEditor
        Me.Label88 = New System.Windows.Forms.Label
        Me.Label89 = New System.Windows.Forms.Label
        Me.Label90 = New System.Windows.Forms.Label
        Me.Panel21 = New System.Windows.Forms.Panel
        Me.uneCalcBCSAmt_ = New Infragistics.Win.UltraWinEditors.UltraNumericEditor
        Me.Label87 = New System.Windows.Forms.Label
        Me.Label91 = New System.Windows.Forms.Label
        Me.Label92 = New System.Windows.Forms.Label
        Me.Panel22 = New System.Windows.Forms.Panel
        Me.uneNCP_IncomeAfterCalcBCS_ = New Infragistics.Win.UltraWinEditors.UltraNumericEditor
        Me.Label93 = New System.Windows.Forms.Label
        Me.Label94 = New System.Windows.Forms.Label
        Me.Label95 = New System.Windows.Forms.Label
        Me.lblLowIncomeMsg = New System.Windows.Forms.Label
        Me.Panel23 = New System.Windows.Forms.Panel
        Me.Label98 = New System.Windows.Forms.Label
        Me.Label99 = New System.Windows.Forms.Label
        Me.Panel24 = New System.Windows.Forms.Panel
        Me.Label101 = New System.Windows.Forms.Label
        Me.lblBelowPowertLine_ = New System.Windows.Forms.Label
        Me.Label97 = New System.Windows.Forms.Label
        Me.Label100 = New System.Windows.Forms.Label
        Me.Panel25 = New System.Windows.Forms.Panel
        Me.Label102 = New System.Windows.Forms.Label
        Me.Label103 = New System.Windows.Forms.Label
        Me.Label104 = New System.Windows.Forms.Label
        Me.Panel26 = New System.Windows.Forms.Panel
        Me.Label105 = New System.Windows.Forms.Label
        Me.Label106 = New System.Windows.Forms.Label
        Me.Label107 = New System.Windows.Forms.Label
        Me.Panel27 = New System.Windows.Forms.Panel
        Me.lblISBCSBelow300_ = New System.Windows.Forms.Label
        Me.Label108 = New System.Windows.Forms.Label
        Me.Label109 = New System.Windows.Forms.Label
        Me.Label110 = New System.Windows.Forms.Label
        Me.Panel28 = New System.Windows.Forms.Panel
        Me.lblAbovePowertLine_ = New System.Windows.Forms.Label
        Me.Label114 = New System.Windows.Forms.Label
        Me.Label112 = New System.Windows.Forms.Label
        Me.Label113 = New System.Windows.Forms.Label
        Me.Panel29 = New System.Windows.Forms.Panel
        Me.Label118 = New System.Windows.Forms.Label
        Me.Label119 = New System.Windows.Forms.Label
        Me.Label120 = New System.Windows.Forms.Label
        Me.Panel30 = New System.Windows.Forms.Panel
        Me.Label121 = New System.Windows.Forms.Label
        Me.Label122 = New System.Windows.Forms.Label
        Me.Label123 = New System.Windows.Forms.Label
        Me.Panel31 = New System.Windows.Forms.Panel
        Me.lblISBCSBelow600_ = New System.Windows.Forms.Label
        Me.Label124 = New System.Windows.Forms.Label
        Me.Label125 = New System.Windows.Forms.Label
        Me.Label126 = New System.Windows.Forms.Label
        Me.lblNotes = New System.Windows.Forms.Label
        Me.txtNotes = New System.Windows.Forms.TextBox
        Me.Label127 = New System.Windows.Forms.Label
        Me.txtComments = New System.Windows.Forms.TextBox
        Me.uneBCSAbovePowertyAmt_ = New ElbeZa.SupportNY.NumericCtl.ucNumericAmtCtl
        Me.uneLZBCSAmt_ = New ElbeZa.SupportNY.NumericCtl.ucNumericAmtCtl
        Me.uneLYSSRAmt_ = New ElbeZa.SupportNY.NumericCtl.ucNumericAmtCtl
        Me.uneLXPayorIncome_ = New ElbeZa.SupportNY.NumericCtl.ucNumericAmtCtl
        Me.uneBCSBelowPowertyAmt_ = New ElbeZa.SupportNY.NumericCtl.ucNumericAmtCtl
        Me.uneLWBCSAmt_ = New ElbeZa.SupportNY.NumericCtl.ucNumericAmtCtl
        Me.uneLVSSRAmt_ = New ElbeZa.SupportNY.NumericCtl.ucNumericAmtCtl
        Me.uneLUPayorIncome_ = New ElbeZa.SupportNY.NumericCtl.ucNumericAmtCtl
        Me.pnlNames.SuspendLayout()
        Me.Panel1.SuspendLayout()
        CType(Me.uneNumOfChildren, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.pnlHeading.SuspendLayout()
        Me.Panel2.SuspendLayout()
        CType(Me.uneTotMand_M, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.uneTotMand_F, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.Panel3.SuspendLayout()
        CType(Me.uneTotNonMand_M, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.uneTotNonMand_F, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.Panel4.SuspendLayout()
        CType(Me.uneGrossIncome_M, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.uneGrossIncome_F, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.Panel5.SuspendLayout()
        CType(Me.uneTotDed_M, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.uneTotDed_F, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.Panel6.SuspendLayout()
        CType(Me.uneIncome_Total_F, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.Panel7.SuspendLayout()
        CType(Me.uneIncome_Total_M, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.Panel8.SuspendLayout()
        CType(Me.uneIncome_Total_Comb, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.Panel9.SuspendLayout()
        CType(Me.uneCombCSAmt, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.Panel10.SuspendLayout()
        CType(Me.ucePerShareOfIncome_NCP, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.Panel11.SuspendLayout()
        CType(Me.uneNCP_CS_UptoCombIncomeLimit_, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.Panel12.SuspendLayout()
        CType(Me.uneNCP_CS_OverCombIncomeLimit_, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.Panel13.SuspendLayout()
        CType(Me.uneNCP_CS_Share_, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.Panel14.SuspendLayout()
        CType(Me.uneChildCareExp_, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.Panel15.SuspendLayout()
        CType(Me.uneChildCareShare_, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.Panel16.SuspendLayout()
        CType(Me.uneHealthCareShare_, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.Panel17.SuspendLayout()
        CType(Me.uneHealthCareExp_, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.Panel18.SuspendLayout()
        CType(Me.uneEduExpNCP_, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.Panel19.SuspendLayout()
        Me.Panel20.SuspendLayout()
        CType(Me.uneIncome_Total_NCP, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.Panel21.SuspendLayout()
        CType(Me.uneCalcBCSAmt_, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.Panel22.SuspendLayout()
        CType(Me.uneNCP_IncomeAfterCalcBCS_, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.Panel23.SuspendLayout()
        Me.Panel24.SuspendLayout()
        Me.Panel25.SuspendLayout()
        Me.Panel26.SuspendLayout()
        Me.Panel27.SuspendLayout()
        Me.Panel28.SuspendLayout()
        Me.Panel29.SuspendLayout()
        Me.Panel30.SuspendLayout()
        Me.Panel31.SuspendLayout()
        Me.SuspendLayout()
        '
        'Label23
        '
        Me.Label23.AutoSize = True
        Me.Label23.ForeColor = System.Drawing.Color.Red
        Me.Label23.Location = New System.Drawing.Point(3, 4)
        Me.Label23.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label23.Name = "Label23"
        Me.Label23.Size = New System.Drawing.Size(338, 15)
        Me.Label23.TabIndex = 1
        Me.Label23.Text = "Please complete prior sections before starting worksheet."
        '
        'pnlNames
        '
        Me.pnlNames.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.pnlNames.Controls.Add(Me.Panel1)
        Me.pnlNames.Controls.Add(Me.Label4)
        Me.pnlNames.Controls.Add(Me.uneNumOfChildren)
        Me.pnlNames.Controls.Add(Me.txtDocketNo)
        Me.pnlNames.Controls.Add(Me.Label2)
        Me.pnlNames.Controls.Add(Me.Label24)
        Me.pnlNames.Controls.Add(Me.txtIndexNo)
        Me.pnlNames.Controls.Add(Me.lblIndexNo)
        Me.pnlNames.Controls.Add(Me.lblPacsesNoSep)
        Me.pnlNames.Controls.Add(Me.lblDocketNoSeparator)
        Me.pnlNames.Controls.Add(Me.lblNameSeparator)
        Me.pnlNames.Controls.Add(Me.lblLast)
        Me.pnlNames.Controls.Add(Me.lblMiddle)
        Me.pnlNames.Controls.Add(Me.lblFirst)
        Me.pnlNames.Controls.Add(Me.txtFirstName_F)
        Me.pnlNames.Controls.Add(Me.lblDef)
        Me.pnlNames.Controls.Add(Me.txtLastName_F)
        Me.pnlNames.Controls.Add(Me.txtLastName_M)
        Me.pnlNames.Controls.Add(Me.txtMiddleName_F)
        Me.pnlNames.Controls.Add(Me.txtMiddleName_M)
        Me.pnlNames.Controls.Add(Me.txtFirstName_M)
        Me.pnlNames.Controls.Add(Me.lblPlaintiff)
        Me.pnlNames.Controls.Add(Me.lblVs)
        Me.pnlNames.Location = New System.Drawing.Point(3, 28)
        Me.pnlNames.Name = "pnlNames"
        Me.pnlNames.Size = New System.Drawing.Size(777, 135)
        Me.pnlNames.TabIndex = 2
        '
        'Panel1
        '
        Me.Panel1.Controls.Add(Me.optMother)
        Me.Panel1.Controls.Add(Me.optFather)
        Me.Panel1.Location = New System.Drawing.Point(181, 93)
        Me.Panel1.Name = "Panel1"
        Me.Panel1.Size = New System.Drawing.Size(157, 26)
        Me.Panel1.TabIndex = 13
        '
        'optMother
        '
        Me.optMother.AutoSize = True
        Me.optMother.BackColor = System.Drawing.SystemColors.Control
        Me.optMother.Enabled = False
        Me.optMother.Location = New System.Drawing.Point(2, 3)
        Me.optMother.Margin = New System.Windows.Forms.Padding(4)
        Me.optMother.Name = "optMother"
        Me.optMother.Size = New System.Drawing.Size(68, 19)
        Me.optMother.TabIndex = 0
        Me.optMother.TabStop = True
        Me.optMother.Text = "Mother "
        Me.optMother.UseVisualStyleBackColor = False
        '
        'optFather
        '
        Me.optFather.AutoSize = True
        Me.optFather.BackColor = System.Drawing.SystemColors.Control
        Me.optFather.Enabled = False
        Me.optFather.Location = New System.Drawing.Point(uneWidth, 3)
        Me.optFather.Margin = New System.Windows.Forms.Padding(4)
        Me.optFather.Name = "optFather"
        Me.optFather.Size = New System.Drawing.Size(61, 19)
        Me.optFather.TabIndex = 1
        Me.optFather.TabStop = True
        Me.optFather.Text = "Father"
        Me.optFather.UseVisualStyleBackColor = False
        '
        'Label4
        '
        Me.Label4.AutoSize = True
        Me.Label4.Location = New System.Drawing.Point(10, 99)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(171, 15)
        Me.Label4.TabIndex = 12
        Me.Label4.Text = "Custodial Parent (Obligee) is "
        '
        'uneNumOfChildren
        '
        Appearance2.BackColor = System.Drawing.Color.White
        Me.uneNumOfChildren.Appearance = Appearance2
        Me.uneNumOfChildren.BackColor = System.Drawing.Color.White
        Me.uneNumOfChildren.Font = New System.Drawing.Font("Courier New", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.uneNumOfChildren.FormatString = "#,##0;-#,##0"
        Me.uneNumOfChildren.Location = New System.Drawing.Point(646, 7)
        Me.uneNumOfChildren.MaskInput = "nn"
        Me.uneNumOfChildren.Name = "uneNumOfChildren"
        Me.uneNumOfChildren.Nullable = True
        Me.uneNumOfChildren.PromptChar = Global.Microsoft.VisualBasic.ChrW(32)
        Me.uneNumOfChildren.Size = New System.Drawing.Size(38, uneHeight)
        Me.uneNumOfChildren.SpinButtonAlignment = Infragistics.Win.ButtonAlignment.Right
        Me.uneNumOfChildren.TabIndex = 15
        Me.uneNumOfChildren.TabNavigation = Infragistics.Win.UltraWinMaskedEdit.MaskedEditTabNavigation.NextControl
        Me.uneNumOfChildren.Value = Nothing
        '
        'txtDocketNo
        '
        Me.txtDocketNo.Font = New System.Drawing.Font("Courier New", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtDocketNo.Location = New System.Drawing.Point(579, 100)
        Me.txtDocketNo.Margin = New System.Windows.Forms.Padding(4)
        Me.txtDocketNo.MaxLength = 10
        Me.txtDocketNo.Name = "txtDocketNo"
        Me.txtDocketNo.ReadOnly = True
        Me.txtDocketNo.Size = New System.Drawing.Size(156, 21)
        Me.txtDocketNo.TabIndex = 19
        '
        'Label2
        '
        Me.Label2.AutoSize = True
        Me.Label2.Location = New System.Drawing.Point(503, 11)
        Me.Label2.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(140, 15)
        Me.Label2.TabIndex = 14
        Me.Label2.Text = "No. of Children at Issue:"
        '
        'Label24
        '
        Me.Label24.AutoSize = True
        Me.Label24.Location = New System.Drawing.Point(503, 103)
        Me.Label24.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label24.Name = "Label24"
        Me.Label24.Size = New System.Drawing.Size(68, 15)
        Me.Label24.TabIndex = 18
        Me.Label24.Text = "Docket No:"
        '
        'txtIndexNo
        '
        Me.txtIndexNo.Font = New System.Drawing.Font("Courier New", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtIndexNo.Location = New System.Drawing.Point(579, 52)
        Me.txtIndexNo.Margin = New System.Windows.Forms.Padding(4)
        Me.txtIndexNo.MaxLength = 10
        Me.txtIndexNo.Name = "txtIndexNo"
        Me.txtIndexNo.ReadOnly = True
        Me.txtIndexNo.Size = New System.Drawing.Size(156, 21)
        Me.txtIndexNo.TabIndex = 17
        '
        'lblIndexNo
        '
        Me.lblIndexNo.AutoSize = True
        Me.lblIndexNo.Location = New System.Drawing.Point(512, 55)
        Me.lblIndexNo.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.lblIndexNo.Name = "lblIndexNo"
        Me.lblIndexNo.Size = New System.Drawing.Size(59, 15)
        Me.lblIndexNo.TabIndex = 16
        Me.lblIndexNo.Text = "Index No:"
        '
        'lblPacsesNoSep
        '
        Me.lblPacsesNoSep.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.lblPacsesNoSep.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblPacsesNoSep.Location = New System.Drawing.Point(498, 87)
        Me.lblPacsesNoSep.Name = "lblPacsesNoSep"
        Me.lblPacsesNoSep.Size = New System.Drawing.Size(279, 1)
        Me.lblPacsesNoSep.TabIndex = 17
        Me.lblPacsesNoSep.Text = "Label5"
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
        Me.lblLast.Location = New System.Drawing.Point(388, 4)
        Me.lblLast.Name = "lblLast"
        Me.lblLast.Size = New System.Drawing.Size(32, 15)
        Me.lblLast.TabIndex = 2
        Me.lblLast.Text = "Last"
        '
        'lblMiddle
        '
        Me.lblMiddle.AutoSize = True
        Me.lblMiddle.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblMiddle.Location = New System.Drawing.Point(270, 4)
        Me.lblMiddle.Name = "lblMiddle"
        Me.lblMiddle.Size = New System.Drawing.Size(44, 15)
        Me.lblMiddle.TabIndex = 1
        Me.lblMiddle.Text = "Middle"
        '
        'lblFirst
        '
        Me.lblFirst.AutoSize = True
        Me.lblFirst.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblFirst.Location = New System.Drawing.Point(165, 4)
        Me.lblFirst.Name = "lblFirst"
        Me.lblFirst.Size = New System.Drawing.Size(32, 15)
        Me.lblFirst.TabIndex = 0
        Me.lblFirst.Text = "First"
        '
        'txtFirstName_F
        '
        Me.txtFirstName_F.Font = New System.Drawing.Font("Courier New", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtFirstName_F.Location = New System.Drawing.Point(107, 61)
        Me.txtFirstName_F.Margin = New System.Windows.Forms.Padding(4)
        Me.txtFirstName_F.MaxLength = 33
        Me.txtFirstName_F.Name = "txtFirstName_F"
        Me.txtFirstName_F.ReadOnly = True
        Me.txtFirstName_F.Size = New System.Drawing.Size(140, 21)
        Me.txtFirstName_F.TabIndex = 9
        '
        'lblDef
        '
        Me.lblDef.AutoSize = True
        Me.lblDef.Location = New System.Drawing.Point(9, 64)
        Me.lblDef.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.lblDef.Name = "lblDef"
        Me.lblDef.Size = New System.Drawing.Size(96, 15)
        Me.lblDef.TabIndex = 8
        Me.lblDef.Text = "Husband/Father"
        '
        'txtLastName_F
        '
        Me.txtLastName_F.Font = New System.Drawing.Font("Courier New", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtLastName_F.Location = New System.Drawing.Point(333, 61)
        Me.txtLastName_F.Margin = New System.Windows.Forms.Padding(4)
        Me.txtLastName_F.MaxLength = 33
        Me.txtLastName_F.Name = "txtLastName_F"
        Me.txtLastName_F.ReadOnly = True
        Me.txtLastName_F.Size = New System.Drawing.Size(140, 21)
        Me.txtLastName_F.TabIndex = 11
        '
        'txtLastName_M
        '
        Me.txtLastName_M.Font = New System.Drawing.Font("Courier New", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtLastName_M.Location = New System.Drawing.Point(333, 22)
        Me.txtLastName_M.Margin = New System.Windows.Forms.Padding(4)
        Me.txtLastName_M.MaxLength = 33
        Me.txtLastName_M.Name = "txtLastName_M"
        Me.txtLastName_M.ReadOnly = True
        Me.txtLastName_M.Size = New System.Drawing.Size(140, 21)
        Me.txtLastName_M.TabIndex = 6
        '
        'txtMiddleName_F
        '
        Me.txtMiddleName_F.Font = New System.Drawing.Font("Courier New", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtMiddleName_F.Location = New System.Drawing.Point(252, 61)
        Me.txtMiddleName_F.Margin = New System.Windows.Forms.Padding(4)
        Me.txtMiddleName_F.MaxLength = 33
        Me.txtMiddleName_F.Name = "txtMiddleName_F"
        Me.txtMiddleName_F.ReadOnly = True
        Me.txtMiddleName_F.Size = New System.Drawing.Size(76, 21)
        Me.txtMiddleName_F.TabIndex = 10
        '
        'txtMiddleName_M
        '
        Me.txtMiddleName_M.Font = New System.Drawing.Font("Courier New", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtMiddleName_M.Location = New System.Drawing.Point(252, 22)
        Me.txtMiddleName_M.Margin = New System.Windows.Forms.Padding(4)
        Me.txtMiddleName_M.MaxLength = 33
        Me.txtMiddleName_M.Name = "txtMiddleName_M"
        Me.txtMiddleName_M.ReadOnly = True
        Me.txtMiddleName_M.Size = New System.Drawing.Size(76, 21)
        Me.txtMiddleName_M.TabIndex = 5
        '
        'txtFirstName_M
        '
        Me.txtFirstName_M.Font = New System.Drawing.Font("Courier New", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtFirstName_M.Location = New System.Drawing.Point(107, 22)
        Me.txtFirstName_M.Margin = New System.Windows.Forms.Padding(4)
        Me.txtFirstName_M.MaxLength = 33
        Me.txtFirstName_M.Name = "txtFirstName_M"
        Me.txtFirstName_M.ReadOnly = True
        Me.txtFirstName_M.Size = New System.Drawing.Size(140, 21)
        Me.txtFirstName_M.TabIndex = 4
        '
        'lblPlaintiff
        '
        Me.lblPlaintiff.AutoSize = True
        Me.lblPlaintiff.Location = New System.Drawing.Point(24, 25)
        Me.lblPlaintiff.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.lblPlaintiff.Name = "lblPlaintiff"
        Me.lblPlaintiff.Size = New System.Drawing.Size(76, 15)
        Me.lblPlaintiff.TabIndex = 3
        Me.lblPlaintiff.Text = "Wife/Mother"
        '
        'lblVs
        '
        Me.lblVs.AutoSize = True
        Me.lblVs.Location = New System.Drawing.Point(258, 44)
        Me.lblVs.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.lblVs.Name = "lblVs"
        Me.lblVs.Size = New System.Drawing.Size(20, 15)
        Me.lblVs.TabIndex = 7
        Me.lblVs.Text = "vs"
        '
        'pnlHeading
        '
        Me.pnlHeading.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.pnlHeading.Controls.Add(Me.Label17)
        Me.pnlHeading.Controls.Add(Me.Label15)
        Me.pnlHeading.Controls.Add(Me.lblNonCustodialSep)
        Me.pnlHeading.Controls.Add(Me.lblCombinedSep)
        Me.pnlHeading.Controls.Add(Me.Label1)
        Me.pnlHeading.Controls.Add(Me.lblAllAmountsMustbeWeekly)
        Me.pnlHeading.Location = New System.Drawing.Point(3, 162)
        Me.pnlHeading.Name = "pnlHeading"
        Me.pnlHeading.Size = New System.Drawing.Size(777, 40)
        Me.pnlHeading.TabIndex = 3
        '
        'Label17
        '
        Me.Label17.AutoSize = True
        Me.Label17.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label17.Location = New System.Drawing.Point(688, 2)
        Me.Label17.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label17.Name = "Label17"
        Me.Label17.Size = New System.Drawing.Size(47, 15)
        Me.Label17.TabIndex = 29
        Me.Label17.Text = "Mother"
        '
        'Label15
        '
        Me.Label15.AutoSize = True
        Me.Label15.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label15.Location = New System.Drawing.Point(541, 3)
        Me.Label15.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label15.Name = "Label15"
        Me.Label15.Size = New System.Drawing.Size(43, 15)
        Me.Label15.TabIndex = 28
        Me.Label15.Text = "Father"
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
        'lblCombinedSep
        '
        Me.lblCombinedSep.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.lblCombinedSep.Location = New System.Drawing.Point(635, 0)
        Me.lblCombinedSep.Name = "lblCombinedSep"
        Me.lblCombinedSep.Size = New System.Drawing.Size(1, 47)
        Me.lblCombinedSep.TabIndex = 6
        Me.lblCombinedSep.Text = "Label6"
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.ForeColor = System.Drawing.Color.Red
        Me.Label1.Location = New System.Drawing.Point(3, 20)
        Me.Label1.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(324, 15)
        Me.Label1.TabIndex = 1
        Me.Label1.Text = "(Use ""Calc"" button to convert values to annual amounts)"
        '
        'lblAllAmountsMustbeWeekly
        '
        Me.lblAllAmountsMustbeWeekly.AutoSize = True
        Me.lblAllAmountsMustbeWeekly.ForeColor = System.Drawing.Color.Red
        Me.lblAllAmountsMustbeWeekly.Location = New System.Drawing.Point(52, 4)
        Me.lblAllAmountsMustbeWeekly.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.lblAllAmountsMustbeWeekly.Name = "lblAllAmountsMustbeWeekly"
        Me.lblAllAmountsMustbeWeekly.Size = New System.Drawing.Size(194, 15)
        Me.lblAllAmountsMustbeWeekly.TabIndex = 0
        Me.lblAllAmountsMustbeWeekly.Text = "ALL AMOUNTS MUST BE ANNUAL"
        '
        'Panel2
        '
        Me.Panel2.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Panel2.Controls.Add(Me.uneTotMand_M)
        Me.Panel2.Controls.Add(Me.uneTotMand_F)
        Me.Panel2.Controls.Add(Me.Label9)
        Me.Panel2.Controls.Add(Me.lbl2)
        Me.Panel2.Controls.Add(Me.Label8)
        Me.Panel2.Controls.Add(Me.Label6)
        Me.Panel2.Controls.Add(Me.Label7)
        Me.Panel2.Location = New System.Drawing.Point(3, 201)
        Me.Panel2.Name = "Panel2"
        Me.Panel2.Size = New System.Drawing.Size(777, 31)
        Me.Panel2.TabIndex = 4
        '
        'uneTotMand_M
        '
        Appearance20.BackColor = System.Drawing.Color.Red
        Appearance20.BackColorDisabled = System.Drawing.Color.Red
        Appearance20.FontData.BoldAsString = "False"
        Appearance20.FontData.Name = "Courier New"
        Appearance20.ForeColorDisabled = System.Drawing.Color.White
        Me.uneTotMand_M.Appearance = Appearance20
        Me.uneTotMand_M.BackColor = System.Drawing.Color.Red
        Me.uneTotMand_M.Enabled = False
        Me.uneTotMand_M.Font = New System.Drawing.Font("Courier New", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.uneTotMand_M.FormatString = "#,##0;-#,##0"
        Me.uneTotMand_M.Location = New System.Drawing.Point(673, 3)
        Me.uneTotMand_M.MaskInput = "-nnn,nnn,nnn"
        Me.uneTotMand_M.Name = "uneTotMand_M"
        Me.uneTotMand_M.Nullable = True
        Me.uneTotMand_M.PromptChar = Global.Microsoft.VisualBasic.ChrW(32)
        Me.uneTotMand_M.Size = New System.Drawing.Size(uneWidth, uneHeight)
        Me.uneTotMand_M.SpinButtonAlignment = Infragistics.Win.ButtonAlignment.Right
        Me.uneTotMand_M.TabIndex = 34
        Me.uneTotMand_M.TabNavigation = Infragistics.Win.UltraWinMaskedEdit.MaskedEditTabNavigation.NextControl
        Me.uneTotMand_M.Value = Nothing
        '
        'uneTotMand_F
        '
        Appearance9.BackColor = System.Drawing.Color.Red
        Appearance9.BackColorDisabled = System.Drawing.Color.Red
        Appearance9.FontData.BoldAsString = "False"
        Appearance9.FontData.Name = "Courier New"
        Appearance9.ForeColorDisabled = System.Drawing.Color.White
        Me.uneTotMand_F.Appearance = Appearance9
        Me.uneTotMand_F.BackColor = System.Drawing.Color.Red
        Me.uneTotMand_F.Enabled = False
        Me.uneTotMand_F.Font = New System.Drawing.Font("Courier New", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.uneTotMand_F.FormatString = "#,##0;-#,##0"
        Me.uneTotMand_F.Location = New System.Drawing.Point(524, 3)
        Me.uneTotMand_F.MaskInput = "-nnn,nnn,nnn"
        Me.uneTotMand_F.Name = "uneTotMand_F"
        Me.uneTotMand_F.Nullable = True
        Me.uneTotMand_F.PromptChar = Global.Microsoft.VisualBasic.ChrW(32)
        Me.uneTotMand_F.Size = New System.Drawing.Size(uneWidth, uneHeight)
        Me.uneTotMand_F.SpinButtonAlignment = Infragistics.Win.ButtonAlignment.Right
        Me.uneTotMand_F.TabIndex = 33
        Me.uneTotMand_F.TabNavigation = Infragistics.Win.UltraWinMaskedEdit.MaskedEditTabNavigation.NextControl
        Me.uneTotMand_F.Value = Nothing
        '
        'Label9
        '
        Me.Label9.AutoSize = True
        Me.Label9.Location = New System.Drawing.Point(10, 8)
        Me.Label9.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label9.Name = "Label9"
        Me.Label9.Size = New System.Drawing.Size(43, 15)
        Me.Label9.TabIndex = 32
        Me.Label9.Text = "Step 1"
        '
        'lbl2
        '
        Me.lbl2.AutoSize = True
        Me.lbl2.Location = New System.Drawing.Point(74, 8)
        Me.lbl2.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.lbl2.Name = "lbl2"
        Me.lbl2.Size = New System.Drawing.Size(157, 15)
        Me.lbl2.TabIndex = 31
        Me.lbl2.Text = "A. Total Mandatory Income"
        '
        'Label8
        '
        Me.Label8.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Label8.Location = New System.Drawing.Point(66, 0)
        Me.Label8.Name = "Label8"
        Me.Label8.Size = New System.Drawing.Size(1, 36)
        Me.Label8.TabIndex = 30
        Me.Label8.Text = "Label7"
        '
        'Label6
        '
        Me.Label6.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Label6.Location = New System.Drawing.Point(498, 0)
        Me.Label6.Name = "Label6"
        Me.Label6.Size = New System.Drawing.Size(1, 47)
        Me.Label6.TabIndex = 4
        Me.Label6.Text = "Label7"
        '
        'Label7
        '
        Me.Label7.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Label7.Location = New System.Drawing.Point(635, 0)
        Me.Label7.Name = "Label7"
        Me.Label7.Size = New System.Drawing.Size(1, 47)
        Me.Label7.TabIndex = 6
        Me.Label7.Text = "Label6"
        '
        'Panel3
        '
        Me.Panel3.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Panel3.Controls.Add(Me.uneTotNonMand_M)
        Me.Panel3.Controls.Add(Me.uneTotNonMand_F)
        Me.Panel3.Controls.Add(Me.Label3)
        Me.Panel3.Controls.Add(Me.Label5)
        Me.Panel3.Controls.Add(Me.Label10)
        Me.Panel3.Controls.Add(Me.Label11)
        Me.Panel3.Controls.Add(Me.Label12)
        Me.Panel3.Location = New System.Drawing.Point(3, 231)
        Me.Panel3.Name = "Panel3"
        Me.Panel3.Size = New System.Drawing.Size(777, 31)
        Me.Panel3.TabIndex = 5
        '
        'uneTotNonMand_M
        '
        Appearance18.BackColor = System.Drawing.Color.Red
        Appearance18.BackColorDisabled = System.Drawing.Color.Red
        Appearance18.FontData.BoldAsString = "False"
        Appearance18.FontData.Name = "Courier New"
        Appearance18.ForeColorDisabled = System.Drawing.Color.White
        Me.uneTotNonMand_M.Appearance = Appearance18
        Me.uneTotNonMand_M.BackColor = System.Drawing.Color.Red
        Me.uneTotNonMand_M.Enabled = False
        Me.uneTotNonMand_M.Font = New System.Drawing.Font("Courier New", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.uneTotNonMand_M.FormatString = "#,##0;-#,##0"
        Me.uneTotNonMand_M.Location = New System.Drawing.Point(673, 3)
        Me.uneTotNonMand_M.MaskInput = "-nnn,nnn,nnn"
        Me.uneTotNonMand_M.Name = "uneTotNonMand_M"
        Me.uneTotNonMand_M.Nullable = True
        Me.uneTotNonMand_M.PromptChar = Global.Microsoft.VisualBasic.ChrW(32)
        Me.uneTotNonMand_M.Size = New System.Drawing.Size(uneWidth, uneHeight)
        Me.uneTotNonMand_M.SpinButtonAlignment = Infragistics.Win.ButtonAlignment.Right
        Me.uneTotNonMand_M.TabIndex = 34
        Me.uneTotNonMand_M.TabNavigation = Infragistics.Win.UltraWinMaskedEdit.MaskedEditTabNavigation.NextControl
        Me.uneTotNonMand_M.Value = Nothing
        '
        'uneTotNonMand_F
        '
        Appearance11.BackColor = System.Drawing.Color.Red
        Appearance11.BackColorDisabled = System.Drawing.Color.Red
        Appearance11.FontData.BoldAsString = "False"
        Appearance11.FontData.Name = "Courier New"
        Appearance11.ForeColorDisabled = System.Drawing.Color.White
        Me.uneTotNonMand_F.Appearance = Appearance11
        Me.uneTotNonMand_F.BackColor = System.Drawing.Color.Red
        Me.uneTotNonMand_F.Enabled = False
        Me.uneTotNonMand_F.Font = New System.Drawing.Font("Courier New", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.uneTotNonMand_F.FormatString = "#,##0;-#,##0"
        Me.uneTotNonMand_F.Location = New System.Drawing.Point(524, 3)
        Me.uneTotNonMand_F.MaskInput = "-nnn,nnn,nnn"
        Me.uneTotNonMand_F.Name = "uneTotNonMand_F"
        Me.uneTotNonMand_F.Nullable = True
        Me.uneTotNonMand_F.PromptChar = Global.Microsoft.VisualBasic.ChrW(32)
        Me.uneTotNonMand_F.Size = New System.Drawing.Size(uneWidth, uneHeight)
        Me.uneTotNonMand_F.SpinButtonAlignment = Infragistics.Win.ButtonAlignment.Right
        Me.uneTotNonMand_F.TabIndex = 33
        Me.uneTotNonMand_F.TabNavigation = Infragistics.Win.UltraWinMaskedEdit.MaskedEditTabNavigation.NextControl
        Me.uneTotNonMand_F.Value = Nothing
        '
        'Label3
        '
        Me.Label3.AutoSize = True
        Me.Label3.Location = New System.Drawing.Point(10, 8)
        Me.Label3.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(43, 15)
        Me.Label3.TabIndex = 32
        Me.Label3.Text = "Step 2"
        '
        'Label5
        '
        Me.Label5.AutoSize = True
        Me.Label5.Location = New System.Drawing.Point(74, 8)
        Me.Label5.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label5.Name = "Label5"
        Me.Label5.Size = New System.Drawing.Size(183, 15)
        Me.Label5.TabIndex = 31
        Me.Label5.Text = "B. Total Non-Mandatory Income"
        '
        'Label10
        '
        Me.Label10.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Label10.Location = New System.Drawing.Point(66, 0)
        Me.Label10.Name = "Label10"
        Me.Label10.Size = New System.Drawing.Size(1, 36)
        Me.Label10.TabIndex = 30
        Me.Label10.Text = "Label7"
        '
        'Label11
        '
        Me.Label11.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Label11.Location = New System.Drawing.Point(498, 0)
        Me.Label11.Name = "Label11"
        Me.Label11.Size = New System.Drawing.Size(1, 47)
        Me.Label11.TabIndex = 4
        Me.Label11.Text = "Label7"
        '
        'Label12
        '
        Me.Label12.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Label12.Location = New System.Drawing.Point(635, 0)
        Me.Label12.Name = "Label12"
        Me.Label12.Size = New System.Drawing.Size(1, 47)
        Me.Label12.TabIndex = 6
        Me.Label12.Text = "Label6"
        '
        'Panel4
        '
        Me.Panel4.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Panel4.Controls.Add(Me.uneGrossIncome_M)
        Me.Panel4.Controls.Add(Me.uneGrossIncome_F)
        Me.Panel4.Controls.Add(Me.Label14)
        Me.Panel4.Controls.Add(Me.Label16)
        Me.Panel4.Controls.Add(Me.Label18)
        Me.Panel4.Controls.Add(Me.Label19)
        Me.Panel4.Location = New System.Drawing.Point(3, 261)
        Me.Panel4.Name = "Panel4"
        Me.Panel4.Size = New System.Drawing.Size(777, 31)
        Me.Panel4.TabIndex = 6
        '
        'uneGrossIncome_M
        '
        Appearance5.BackColor = System.Drawing.Color.Red
        Appearance5.BackColorDisabled = System.Drawing.Color.Red
        Appearance5.FontData.BoldAsString = "False"
        Appearance5.FontData.Name = "Courier New"
        Appearance5.ForeColorDisabled = System.Drawing.Color.White
        Me.uneGrossIncome_M.Appearance = Appearance5
        Me.uneGrossIncome_M.BackColor = System.Drawing.Color.Red
        Me.uneGrossIncome_M.Enabled = False
        Me.uneGrossIncome_M.Font = New System.Drawing.Font("Courier New", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.uneGrossIncome_M.FormatString = "#,##0;-#,##0"
        Me.uneGrossIncome_M.Location = New System.Drawing.Point(673, 3)
        Me.uneGrossIncome_M.MaskInput = "-nnn,nnn,nnn"
        Me.uneGrossIncome_M.Name = "uneGrossIncome_M"
        Me.uneGrossIncome_M.Nullable = True
        Me.uneGrossIncome_M.PromptChar = Global.Microsoft.VisualBasic.ChrW(32)
        Me.uneGrossIncome_M.Size = New System.Drawing.Size(uneWidth, uneHeight)
        Me.uneGrossIncome_M.SpinButtonAlignment = Infragistics.Win.ButtonAlignment.Right
        Me.uneGrossIncome_M.TabIndex = 34
        Me.uneGrossIncome_M.TabNavigation = Infragistics.Win.UltraWinMaskedEdit.MaskedEditTabNavigation.NextControl
        Me.uneGrossIncome_M.Value = Nothing
        '
        'uneGrossIncome_F
        '
        Appearance12.BackColor = System.Drawing.Color.Red
        Appearance12.BackColorDisabled = System.Drawing.Color.Red
        Appearance12.FontData.BoldAsString = "False"
        Appearance12.FontData.Name = "Courier New"
        Appearance12.ForeColorDisabled = System.Drawing.Color.White
        Me.uneGrossIncome_F.Appearance = Appearance12
        Me.uneGrossIncome_F.BackColor = System.Drawing.Color.Red
        Me.uneGrossIncome_F.Enabled = False
        Me.uneGrossIncome_F.Font = New System.Drawing.Font("Courier New", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.uneGrossIncome_F.FormatString = "#,##0;-#,##0"
        Me.uneGrossIncome_F.Location = New System.Drawing.Point(524, 3)
        Me.uneGrossIncome_F.MaskInput = "-nnn,nnn,nnn"
        Me.uneGrossIncome_F.Name = "uneGrossIncome_F"
        Me.uneGrossIncome_F.Nullable = True
        Me.uneGrossIncome_F.PromptChar = Global.Microsoft.VisualBasic.ChrW(32)
        Me.uneGrossIncome_F.Size = New System.Drawing.Size(uneWidth, uneHeight)
        Me.uneGrossIncome_F.SpinButtonAlignment = Infragistics.Win.ButtonAlignment.Right
        Me.uneGrossIncome_F.TabIndex = 33
        Me.uneGrossIncome_F.TabNavigation = Infragistics.Win.UltraWinMaskedEdit.MaskedEditTabNavigation.NextControl
        Me.uneGrossIncome_F.Value = Nothing
        '
        'Label14
        '
        Me.Label14.AutoSize = True
        Me.Label14.Location = New System.Drawing.Point(74, 8)
        Me.Label14.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label14.Name = "Label14"
        Me.Label14.Size = New System.Drawing.Size(155, 15)
        Me.Label14.TabIndex = 31
        Me.Label14.Text = "C. Total Income (Line A+B)"
        '
        'Label16
        '
        Me.Label16.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Label16.Location = New System.Drawing.Point(66, 0)
        Me.Label16.Name = "Label16"
        Me.Label16.Size = New System.Drawing.Size(1, 36)
        Me.Label16.TabIndex = 30
        Me.Label16.Text = "Label7"
        '
        'Label18
        '
        Me.Label18.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Label18.Location = New System.Drawing.Point(498, 0)
        Me.Label18.Name = "Label18"
        Me.Label18.Size = New System.Drawing.Size(1, 47)
        Me.Label18.TabIndex = 4
        Me.Label18.Text = "Label7"
        '
        'Label19
        '
        Me.Label19.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Label19.Location = New System.Drawing.Point(635, 0)
        Me.Label19.Name = "Label19"
        Me.Label19.Size = New System.Drawing.Size(1, 47)
        Me.Label19.TabIndex = 6
        Me.Label19.Text = "Label6"
        '
        'Panel5
        '
        Me.Panel5.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Panel5.Controls.Add(Me.uneTotDed_M)
        Me.Panel5.Controls.Add(Me.uneTotDed_F)
        Me.Panel5.Controls.Add(Me.Label20)
        Me.Panel5.Controls.Add(Me.Label21)
        Me.Panel5.Controls.Add(Me.Label22)
        Me.Panel5.Controls.Add(Me.Label25)
        Me.Panel5.Controls.Add(Me.Label26)
        Me.Panel5.Location = New System.Drawing.Point(3, 291)
        Me.Panel5.Name = "Panel5"
        Me.Panel5.Size = New System.Drawing.Size(777, 31)
        Me.Panel5.TabIndex = 7
        '
        'uneTotDed_M
        '
        Appearance6.BackColor = System.Drawing.Color.Red
        Appearance6.BackColorDisabled = System.Drawing.Color.Red
        Appearance6.FontData.BoldAsString = "False"
        Appearance6.FontData.Name = "Courier New"
        Appearance6.ForeColorDisabled = System.Drawing.Color.White
        Me.uneTotDed_M.Appearance = Appearance6
        Me.uneTotDed_M.BackColor = System.Drawing.Color.Red
        Me.uneTotDed_M.Enabled = False
        Me.uneTotDed_M.Font = New System.Drawing.Font("Courier New", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.uneTotDed_M.FormatString = "#,##0;-#,##0"
        Me.uneTotDed_M.Location = New System.Drawing.Point(673, 3)
        Me.uneTotDed_M.MaskInput = "-nnn,nnn,nnn"
        Me.uneTotDed_M.Name = "uneTotDed_M"
        Me.uneTotDed_M.Nullable = True
        Me.uneTotDed_M.PromptChar = Global.Microsoft.VisualBasic.ChrW(32)
        Me.uneTotDed_M.Size = New System.Drawing.Size(uneWidth, uneHeight)
        Me.uneTotDed_M.SpinButtonAlignment = Infragistics.Win.ButtonAlignment.Right
        Me.uneTotDed_M.TabIndex = 34
        Me.uneTotDed_M.TabNavigation = Infragistics.Win.UltraWinMaskedEdit.MaskedEditTabNavigation.NextControl
        Me.uneTotDed_M.Value = Nothing
        '
        'uneTotDed_F
        '
        Appearance7.BackColor = System.Drawing.Color.Red
        Appearance7.BackColorDisabled = System.Drawing.Color.Red
        Appearance7.FontData.BoldAsString = "False"
        Appearance7.FontData.Name = "Courier New"
        Appearance7.ForeColorDisabled = System.Drawing.Color.White
        Me.uneTotDed_F.Appearance = Appearance7
        Me.uneTotDed_F.BackColor = System.Drawing.Color.Red
        Me.uneTotDed_F.Enabled = False
        Me.uneTotDed_F.Font = New System.Drawing.Font("Courier New", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.uneTotDed_F.FormatString = "#,##0;-#,##0"
        Me.uneTotDed_F.Location = New System.Drawing.Point(524, 3)
        Me.uneTotDed_F.MaskInput = "-nnn,nnn,nnn"
        Me.uneTotDed_F.Name = "uneTotDed_F"
        Me.uneTotDed_F.Nullable = True
        Me.uneTotDed_F.PromptChar = Global.Microsoft.VisualBasic.ChrW(32)
        Me.uneTotDed_F.Size = New System.Drawing.Size(uneWidth, uneHeight)
        Me.uneTotDed_F.SpinButtonAlignment = Infragistics.Win.ButtonAlignment.Right
        Me.uneTotDed_F.TabIndex = 33
        Me.uneTotDed_F.TabNavigation = Infragistics.Win.UltraWinMaskedEdit.MaskedEditTabNavigation.NextControl
        Me.uneTotDed_F.Value = Nothing
        '
        'Label20
        '
        Me.Label20.AutoSize = True
        Me.Label20.Location = New System.Drawing.Point(10, 8)
        Me.Label20.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label20.Name = "Label20"
        Me.Label20.Size = New System.Drawing.Size(43, 15)
        Me.Label20.TabIndex = 32
        Me.Label20.Text = "Step 3"
        '
        'Label21
        '
        Me.Label21.AutoSize = True
        Me.Label21.Location = New System.Drawing.Point(74, 8)
        Me.Label21.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label21.Name = "Label21"
        Me.Label21.Size = New System.Drawing.Size(116, 15)
        Me.Label21.TabIndex = 31
        Me.Label21.Text = "D. Total Deductions"
        '
        'Label22
        '
        Me.Label22.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Label22.Location = New System.Drawing.Point(66, 0)
        Me.Label22.Name = "Label22"
        Me.Label22.Size = New System.Drawing.Size(1, 36)
        Me.Label22.TabIndex = 30
        Me.Label22.Text = "Label7"
        '
        'Label25
        '
        Me.Label25.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Label25.Location = New System.Drawing.Point(498, 0)
        Me.Label25.Name = "Label25"
        Me.Label25.Size = New System.Drawing.Size(1, 47)
        Me.Label25.TabIndex = 4
        Me.Label25.Text = "Label7"
        '
        'Label26
        '
        Me.Label26.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Label26.Location = New System.Drawing.Point(635, 0)
        Me.Label26.Name = "Label26"
        Me.Label26.Size = New System.Drawing.Size(1, 47)
        Me.Label26.TabIndex = 6
        Me.Label26.Text = "Label6"
        '
        'Panel6
        '
        Me.Panel6.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Panel6.Controls.Add(Me.lblFatherCNCStatus_)
        Me.Panel6.Controls.Add(Me.uneIncome_Total_F)
        Me.Panel6.Controls.Add(Me.Label27)
        Me.Panel6.Controls.Add(Me.Label28)
        Me.Panel6.Controls.Add(Me.Label29)
        Me.Panel6.Location = New System.Drawing.Point(3, 321)
        Me.Panel6.Name = "Panel6"
        Me.Panel6.Size = New System.Drawing.Size(777, 31)
        Me.Panel6.TabIndex = 8
        '
        'lblFatherCNCStatus_
        '
        Me.lblFatherCNCStatus_.AutoSize = True
        Me.lblFatherCNCStatus_.ForeColor = System.Drawing.Color.Red
        Me.lblFatherCNCStatus_.Location = New System.Drawing.Point(257, 8)
        Me.lblFatherCNCStatus_.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.lblFatherCNCStatus_.Name = "lblFatherCNCStatus_"
        Me.lblFatherCNCStatus_.Size = New System.Drawing.Size(145, 15)
        Me.lblFatherCNCStatus_.TabIndex = 34
        Me.lblFatherCNCStatus_.Text = "(Custodial/Noncustodial)"
        '
        'uneIncome_Total_F
        '
        Appearance3.BackColor = System.Drawing.Color.Red
        Appearance3.BackColorDisabled = System.Drawing.Color.Red
        Appearance3.FontData.BoldAsString = "False"
        Appearance3.FontData.Name = "Courier New"
        Appearance3.ForeColorDisabled = System.Drawing.Color.White
        Me.uneIncome_Total_F.Appearance = Appearance3
        Me.uneIncome_Total_F.BackColor = System.Drawing.Color.Red
        Me.uneIncome_Total_F.Enabled = False
        Me.uneIncome_Total_F.Font = New System.Drawing.Font("Courier New", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.uneIncome_Total_F.FormatString = "#,##0;-#,##0"
        Me.uneIncome_Total_F.Location = New System.Drawing.Point(595, 3)
        Me.uneIncome_Total_F.MaskInput = "-nnn,nnn,nnn"
        Me.uneIncome_Total_F.Name = "uneIncome_Total_F"
        Me.uneIncome_Total_F.Nullable = True
        Me.uneIncome_Total_F.PromptChar = Global.Microsoft.VisualBasic.ChrW(32)
        Me.uneIncome_Total_F.Size = New System.Drawing.Size(uneWidth, uneHeight)
        Me.uneIncome_Total_F.SpinButtonAlignment = Infragistics.Win.ButtonAlignment.Right
        Me.uneIncome_Total_F.TabIndex = 33
        Me.uneIncome_Total_F.TabNavigation = Infragistics.Win.UltraWinMaskedEdit.MaskedEditTabNavigation.NextControl
        Me.uneIncome_Total_F.Value = Nothing
        '
        'Label27
        '
        Me.Label27.AutoSize = True
        Me.Label27.Location = New System.Drawing.Point(74, 8)
        Me.Label27.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label27.Name = "Label27"
        Me.Label27.Size = New System.Drawing.Size(175, 15)
        Me.Label27.TabIndex = 31
        Me.Label27.Text = "E. Father’s Income (Line C –D)"
        '
        'Label28
        '
        Me.Label28.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Label28.Location = New System.Drawing.Point(66, 0)
        Me.Label28.Name = "Label28"
        Me.Label28.Size = New System.Drawing.Size(1, 36)
        Me.Label28.TabIndex = 30
        Me.Label28.Text = "Label7"
        '
        'Label29
        '
        Me.Label29.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Label29.Location = New System.Drawing.Point(498, 0)
        Me.Label29.Name = "Label29"
        Me.Label29.Size = New System.Drawing.Size(1, 47)
        Me.Label29.TabIndex = 4
        Me.Label29.Text = "Label7"
        '
        'Panel7
        '
        Me.Panel7.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Panel7.Controls.Add(Me.lblMotherCNCStatus_)
        Me.Panel7.Controls.Add(Me.uneIncome_Total_M)
        Me.Panel7.Controls.Add(Me.Label13)
        Me.Panel7.Controls.Add(Me.Label30)
        Me.Panel7.Controls.Add(Me.Label31)
        Me.Panel7.Location = New System.Drawing.Point(3, 351)
        Me.Panel7.Name = "Panel7"
        Me.Panel7.Size = New System.Drawing.Size(777, 31)
        Me.Panel7.TabIndex = 9
        '
        'lblMotherCNCStatus_
        '
        Me.lblMotherCNCStatus_.AutoSize = True
        Me.lblMotherCNCStatus_.ForeColor = System.Drawing.Color.Red
        Me.lblMotherCNCStatus_.Location = New System.Drawing.Point(257, 8)
        Me.lblMotherCNCStatus_.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.lblMotherCNCStatus_.Name = "lblMotherCNCStatus_"
        Me.lblMotherCNCStatus_.Size = New System.Drawing.Size(145, 15)
        Me.lblMotherCNCStatus_.TabIndex = 35
        Me.lblMotherCNCStatus_.Text = "(Custodial/Noncustodial)"
        '
        'uneIncome_Total_M
        '
        Appearance29.BackColor = System.Drawing.Color.Red
        Appearance29.BackColorDisabled = System.Drawing.Color.Red
        Appearance29.FontData.BoldAsString = "False"
        Appearance29.FontData.Name = "Courier New"
        Appearance29.ForeColorDisabled = System.Drawing.Color.White
        Me.uneIncome_Total_M.Appearance = Appearance29
        Me.uneIncome_Total_M.BackColor = System.Drawing.Color.Red
        Me.uneIncome_Total_M.Enabled = False
        Me.uneIncome_Total_M.Font = New System.Drawing.Font("Courier New", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.uneIncome_Total_M.FormatString = "#,##0;-#,##0"
        Me.uneIncome_Total_M.Location = New System.Drawing.Point(595, 3)
        Me.uneIncome_Total_M.MaskInput = "-nnn,nnn,nnn"
        Me.uneIncome_Total_M.Name = "uneIncome_Total_M"
        Me.uneIncome_Total_M.Nullable = True
        Me.uneIncome_Total_M.PromptChar = Global.Microsoft.VisualBasic.ChrW(32)
        Me.uneIncome_Total_M.Size = New System.Drawing.Size(uneWidth, uneHeight)
        Me.uneIncome_Total_M.SpinButtonAlignment = Infragistics.Win.ButtonAlignment.Right
        Me.uneIncome_Total_M.TabIndex = 33
        Me.uneIncome_Total_M.TabNavigation = Infragistics.Win.UltraWinMaskedEdit.MaskedEditTabNavigation.NextControl
        Me.uneIncome_Total_M.Value = Nothing
        '
        'Label13
        '
        Me.Label13.AutoSize = True
        Me.Label13.Location = New System.Drawing.Point(74, 8)
        Me.Label13.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label13.Name = "Label13"
        Me.Label13.Size = New System.Drawing.Size(178, 15)
        Me.Label13.TabIndex = 31
        Me.Label13.Text = "F. Mother’s Income (Line C –D)"
        '
        'Label30
        '
        Me.Label30.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Label30.Location = New System.Drawing.Point(66, 0)
        Me.Label30.Name = "Label30"
        Me.Label30.Size = New System.Drawing.Size(1, 36)
        Me.Label30.TabIndex = 30
        Me.Label30.Text = "Label7"
        '
        'Label31
        '
        Me.Label31.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Label31.Location = New System.Drawing.Point(498, 0)
        Me.Label31.Name = "Label31"
        Me.Label31.Size = New System.Drawing.Size(1, 47)
        Me.Label31.TabIndex = 4
        Me.Label31.Text = "Label7"
        '
        'Panel8
        '
        Me.Panel8.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Panel8.Controls.Add(Me.uneIncome_Total_Comb)
        Me.Panel8.Controls.Add(Me.Label32)
        Me.Panel8.Controls.Add(Me.Label33)
        Me.Panel8.Controls.Add(Me.Label34)
        Me.Panel8.Controls.Add(Me.Label35)
        Me.Panel8.Location = New System.Drawing.Point(3, 381)
        Me.Panel8.Name = "Panel8"
        Me.Panel8.Size = New System.Drawing.Size(777, 31)
        Me.Panel8.TabIndex = 10
        '
        'uneIncome_Total_Comb
        '
        Appearance10.BackColor = System.Drawing.Color.Red
        Appearance10.BackColorDisabled = System.Drawing.Color.Red
        Appearance10.FontData.BoldAsString = "False"
        Appearance10.FontData.Name = "Courier New"
        Appearance10.ForeColorDisabled = System.Drawing.Color.White
        Me.uneIncome_Total_Comb.Appearance = Appearance10
        Me.uneIncome_Total_Comb.BackColor = System.Drawing.Color.Red
        Me.uneIncome_Total_Comb.Enabled = False
        Me.uneIncome_Total_Comb.Font = New System.Drawing.Font("Courier New", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.uneIncome_Total_Comb.FormatString = "#,##0;-#,##0"
        Me.uneIncome_Total_Comb.Location = New System.Drawing.Point(595, 3)
        Me.uneIncome_Total_Comb.MaskInput = "-nnn,nnn,nnn"
        Me.uneIncome_Total_Comb.Name = "uneIncome_Total_Comb"
        Me.uneIncome_Total_Comb.Nullable = True
        Me.uneIncome_Total_Comb.PromptChar = Global.Microsoft.VisualBasic.ChrW(32)
        Me.uneIncome_Total_Comb.Size = New System.Drawing.Size(uneWidth, uneHeight)
        Me.uneIncome_Total_Comb.SpinButtonAlignment = Infragistics.Win.ButtonAlignment.Right
        Me.uneIncome_Total_Comb.TabIndex = 33
        Me.uneIncome_Total_Comb.TabNavigation = Infragistics.Win.UltraWinMaskedEdit.MaskedEditTabNavigation.NextControl
        Me.uneIncome_Total_Comb.Value = Nothing
        '
        'Label32
        '
        Me.Label32.AutoSize = True
        Me.Label32.Location = New System.Drawing.Point(10, 8)
        Me.Label32.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label32.Name = "Label32"
        Me.Label32.Size = New System.Drawing.Size(43, 15)
        Me.Label32.TabIndex = 32
        Me.Label32.Text = "Step 4"
        '
        'Label33
        '
        Me.Label33.AutoSize = True
        Me.Label33.Location = New System.Drawing.Point(74, 8)
        Me.Label33.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label33.Name = "Label33"
        Me.Label33.Size = New System.Drawing.Size(238, 15)
        Me.Label33.TabIndex = 31
        Me.Label33.Text = "G. Combined Parental Income (Line E + F)"
        '
        'Label34
        '
        Me.Label34.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Label34.Location = New System.Drawing.Point(66, 0)
        Me.Label34.Name = "Label34"
        Me.Label34.Size = New System.Drawing.Size(1, 36)
        Me.Label34.TabIndex = 30
        Me.Label34.Text = "Label7"
        '
        'Label35
        '
        Me.Label35.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Label35.Location = New System.Drawing.Point(498, 0)
        Me.Label35.Name = "Label35"
        Me.Label35.Size = New System.Drawing.Size(1, 47)
        Me.Label35.TabIndex = 4
        Me.Label35.Text = "Label7"
        '
        'Panel9
        '
        Me.Panel9.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Panel9.Controls.Add(Me.Label128)
        Me.Panel9.Controls.Add(Me.lblNumOfChildren_)
        Me.Panel9.Controls.Add(Me.lblCSPctUsed_)
        Me.Panel9.Controls.Add(Me.Label50)
        Me.Panel9.Controls.Add(Me.Label49)
        Me.Panel9.Controls.Add(Me.Label48)
        Me.Panel9.Controls.Add(Me.uneCombCSAmt)
        Me.Panel9.Controls.Add(Me.Label36)
        Me.Panel9.Controls.Add(Me.Label37)
        Me.Panel9.Controls.Add(Me.Label38)
        Me.Panel9.Controls.Add(Me.Label39)
        Me.Panel9.Location = New System.Drawing.Point(3, 411)
        Me.Panel9.Name = "Panel9"
        Me.Panel9.Size = New System.Drawing.Size(777, 68)
        Me.Panel9.TabIndex = 11
        '
        'Label128
        '
        Me.Label128.AutoSize = True
        Me.Label128.Location = New System.Drawing.Point(435, 8)
        Me.Label128.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label128.Name = "Label128"
        Me.Label128.Size = New System.Drawing.Size(33, 15)
        Me.Label128.TabIndex = 41
        Me.Label128.Text = "% on"
        '
        'lblNumOfChildren_
        '
        Me.lblNumOfChildren_.ForeColor = System.Drawing.Color.Red
        Me.lblNumOfChildren_.Location = New System.Drawing.Point(247, 27)
        Me.lblNumOfChildren_.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.lblNumOfChildren_.Name = "lblNumOfChildren_"
        Me.lblNumOfChildren_.Size = New System.Drawing.Size(22, 15)
        Me.lblNumOfChildren_.TabIndex = 38
        Me.lblNumOfChildren_.Text = "0"
        '
        'lblCSPctUsed_
        '
        Me.lblCSPctUsed_.ForeColor = System.Drawing.Color.Red
        Me.lblCSPctUsed_.Location = New System.Drawing.Point(413, 8)
        Me.lblCSPctUsed_.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.lblCSPctUsed_.Name = "lblCSPctUsed_"
        Me.lblCSPctUsed_.Size = New System.Drawing.Size(22, 15)
        Me.lblCSPctUsed_.TabIndex = 36
        Me.lblCSPctUsed_.Text = "0"
        '
        'Label50
        '
        Me.Label50.AutoSize = True
        Me.Label50.Location = New System.Drawing.Point(74, 46)
        Me.Label50.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label50.Name = "Label50"
        Me.Label50.Size = New System.Drawing.Size(110, 15)
        Me.Label50.TabIndex = 40
        Me.Label50.Text = "being determined)"
        '
        'Label49
        '
        Me.Label49.AutoSize = True
        Me.Label49.Location = New System.Drawing.Point(270, 27)
        Me.Label49.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label49.Name = "Label49"
        Me.Label49.Size = New System.Drawing.Size(178, 15)
        Me.Label49.TabIndex = 39
        Me.Label49.Text = "child(ren) for whom support is"
        '
        'Label48
        '
        Me.Label48.AutoSize = True
        Me.Label48.Location = New System.Drawing.Point(74, 27)
        Me.Label48.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label48.Name = "Label48"
        Me.Label48.Size = New System.Drawing.Size(171, 15)
        Me.Label48.TabIndex = 37
        Me.Label48.Text = "income upto $130K based on"
        '
        'uneCombCSAmt
        '
        Appearance4.BackColor = System.Drawing.Color.Red
        Appearance4.BackColorDisabled = System.Drawing.Color.Red
        Appearance4.FontData.BoldAsString = "False"
        Appearance4.FontData.Name = "Courier New"
        Appearance4.ForeColorDisabled = System.Drawing.Color.White
        Me.uneCombCSAmt.Appearance = Appearance4
        Me.uneCombCSAmt.BackColor = System.Drawing.Color.Red
        Me.uneCombCSAmt.Enabled = False
        Me.uneCombCSAmt.Font = New System.Drawing.Font("Courier New", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.uneCombCSAmt.FormatString = "#,##0;-#,##0"
        Me.uneCombCSAmt.Location = New System.Drawing.Point(595, 3)
        Me.uneCombCSAmt.MaskInput = "-nnn,nnn,nnn"
        Me.uneCombCSAmt.Name = "uneCombCSAmt"
        Me.uneCombCSAmt.Nullable = True
        Me.uneCombCSAmt.PromptChar = Global.Microsoft.VisualBasic.ChrW(32)
        Me.uneCombCSAmt.Size = New System.Drawing.Size(uneWidth, uneHeight)
        Me.uneCombCSAmt.SpinButtonAlignment = Infragistics.Win.ButtonAlignment.Right
        Me.uneCombCSAmt.TabIndex = 33
        Me.uneCombCSAmt.TabNavigation = Infragistics.Win.UltraWinMaskedEdit.MaskedEditTabNavigation.NextControl
        Me.uneCombCSAmt.Value = Nothing
        '
        'Label36
        '
        Me.Label36.AutoSize = True
        Me.Label36.Location = New System.Drawing.Point(10, 8)
        Me.Label36.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label36.Name = "Label36"
        Me.Label36.Size = New System.Drawing.Size(43, 15)
        Me.Label36.TabIndex = 32
        Me.Label36.Text = "Step 5"
        '
        'Label37
        '
        Me.Label37.AutoSize = True
        Me.Label37.Location = New System.Drawing.Point(74, 8)
        Me.Label37.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label37.Name = "Label37"
        Me.Label37.Size = New System.Drawing.Size(339, 15)
        Me.Label37.TabIndex = 31
        Me.Label37.Text = "H. Combined Child Support (multiplication percentage used"
        '
        'Label38
        '
        Me.Label38.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Label38.Location = New System.Drawing.Point(66, 0)
        Me.Label38.Name = "Label38"
        Me.Label38.Size = New System.Drawing.Size(1, 68)
        Me.Label38.TabIndex = 30
        Me.Label38.Text = "Label7"
        '
        'Label39
        '
        Me.Label39.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Label39.Location = New System.Drawing.Point(498, 0)
        Me.Label39.Name = "Label39"
        Me.Label39.Size = New System.Drawing.Size(1, 68)
        Me.Label39.TabIndex = 4
        Me.Label39.Text = "Label7"
        '
        'Panel10
        '
        Me.Panel10.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Panel10.Controls.Add(Me.Label51)
        Me.Panel10.Controls.Add(Me.lblNonCustodialLine_)
        Me.Panel10.Controls.Add(Me.Label52)
        Me.Panel10.Controls.Add(Me.ucePerShareOfIncome_NCP)
        Me.Panel10.Controls.Add(Me.Label40)
        Me.Panel10.Controls.Add(Me.Label41)
        Me.Panel10.Controls.Add(Me.Label42)
        Me.Panel10.Controls.Add(Me.Label43)
        Me.Panel10.Location = New System.Drawing.Point(3, 478)
        Me.Panel10.Name = "Panel10"
        Me.Panel10.Size = New System.Drawing.Size(777, 48)
        Me.Panel10.TabIndex = 12
        '
        'Label51
        '
        Me.Label51.AutoSize = True
        Me.Label51.Location = New System.Drawing.Point(682, 8)
        Me.Label51.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label51.Name = "Label51"
        Me.Label51.Size = New System.Drawing.Size(16, 15)
        Me.Label51.TabIndex = 42
        Me.Label51.Text = "%"
        '
        'lblNonCustodialLine_
        '
        Me.lblNonCustodialLine_.AutoSize = True
        Me.lblNonCustodialLine_.ForeColor = System.Drawing.Color.Red
        Me.lblNonCustodialLine_.Location = New System.Drawing.Point(74, 27)
        Me.lblNonCustodialLine_.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.lblNonCustodialLine_.Name = "lblNonCustodialLine_"
        Me.lblNonCustodialLine_.Size = New System.Drawing.Size(41, 15)
        Me.lblNonCustodialLine_.TabIndex = 36
        Me.lblNonCustodialLine_.Text = "Line E"
        '
        'Label52
        '
        Me.Label52.AutoSize = True
        Me.Label52.Location = New System.Drawing.Point(112, 27)
        Me.Label52.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label52.Name = "Label52"
        Me.Label52.Size = New System.Drawing.Size(52, 15)
        Me.Label52.TabIndex = 37
        Me.Label52.Text = "/ Line G)"
        '
        'ucePerShareOfIncome_NCP
        '
        Appearance13.BackColor = System.Drawing.Color.Red
        Appearance13.BackColorDisabled = System.Drawing.Color.Red
        Appearance13.FontData.BoldAsString = "False"
        Appearance13.FontData.Name = "Courier New"
        Appearance13.ForeColorDisabled = System.Drawing.Color.White
        Me.ucePerShareOfIncome_NCP.Appearance = Appearance13
        Me.ucePerShareOfIncome_NCP.BackColor = System.Drawing.Color.Red
        Me.ucePerShareOfIncome_NCP.Enabled = False
        Me.ucePerShareOfIncome_NCP.Font = New System.Drawing.Font("Courier New", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ucePerShareOfIncome_NCP.FormatString = "#,##0.00;-#,##0.00"
        Me.ucePerShareOfIncome_NCP.Location = New System.Drawing.Point(595, 4)
        Me.ucePerShareOfIncome_NCP.MaskInput = "-nnn,nnn,nnn.nn"
        Me.ucePerShareOfIncome_NCP.Name = "ucePerShareOfIncome_NCP"
        Me.ucePerShareOfIncome_NCP.PromptChar = Global.Microsoft.VisualBasic.ChrW(32)
        Me.ucePerShareOfIncome_NCP.Size = New System.Drawing.Size(uneWidth, uneHeight)
        Me.ucePerShareOfIncome_NCP.TabIndex = 33
        Me.ucePerShareOfIncome_NCP.TabNavigation = Infragistics.Win.UltraWinMaskedEdit.MaskedEditTabNavigation.NextControl
        Me.ucePerShareOfIncome_NCP.TabStop = False
        '
        'Label40
        '
        Me.Label40.AutoSize = True
        Me.Label40.Location = New System.Drawing.Point(10, 8)
        Me.Label40.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label40.Name = "Label40"
        Me.Label40.Size = New System.Drawing.Size(43, 15)
        Me.Label40.TabIndex = 32
        Me.Label40.Text = "Step 6"
        '
        'Label41
        '
        Me.Label41.AutoSize = True
        Me.Label41.Location = New System.Drawing.Point(74, 8)
        Me.Label41.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label41.Name = "Label41"
        Me.Label41.Size = New System.Drawing.Size(383, 15)
        Me.Label41.TabIndex = 31
        Me.Label41.Text = "I. % Allocation to Noncustodial Parent (Noncustodial Parent Income"
        '
        'Label42
        '
        Me.Label42.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Label42.Location = New System.Drawing.Point(66, 0)
        Me.Label42.Name = "Label42"
        Me.Label42.Size = New System.Drawing.Size(1, 47)
        Me.Label42.TabIndex = 30
        Me.Label42.Text = "Label7"
        '
        'Label43
        '
        Me.Label43.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Label43.Location = New System.Drawing.Point(498, 0)
        Me.Label43.Name = "Label43"
        Me.Label43.Size = New System.Drawing.Size(1, 47)
        Me.Label43.TabIndex = 4
        Me.Label43.Text = "Label7"
        '
        'Panel11
        '
        Me.Panel11.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Panel11.Controls.Add(Me.uneNCP_CS_UptoCombIncomeLimit_)
        Me.Panel11.Controls.Add(Me.Label44)
        Me.Panel11.Controls.Add(Me.Label45)
        Me.Panel11.Controls.Add(Me.Label46)
        Me.Panel11.Controls.Add(Me.Label47)
        Me.Panel11.Location = New System.Drawing.Point(3, 525)
        Me.Panel11.Name = "Panel11"
        Me.Panel11.Size = New System.Drawing.Size(777, 31)
        Me.Panel11.TabIndex = 13
        '
        'uneNCP_CS_UptoCombIncomeLimit_
        '
        Appearance21.BackColor = System.Drawing.Color.Red
        Appearance21.BackColorDisabled = System.Drawing.Color.Red
        Appearance21.FontData.BoldAsString = "False"
        Appearance21.FontData.Name = "Courier New"
        Appearance21.ForeColorDisabled = System.Drawing.Color.White
        Me.uneNCP_CS_UptoCombIncomeLimit_.Appearance = Appearance21
        Me.uneNCP_CS_UptoCombIncomeLimit_.BackColor = System.Drawing.Color.Red
        Me.uneNCP_CS_UptoCombIncomeLimit_.Enabled = False
        Me.uneNCP_CS_UptoCombIncomeLimit_.Font = New System.Drawing.Font("Courier New", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.uneNCP_CS_UptoCombIncomeLimit_.FormatString = "#,##0;-#,##0"
        Me.uneNCP_CS_UptoCombIncomeLimit_.Location = New System.Drawing.Point(595, 3)
        Me.uneNCP_CS_UptoCombIncomeLimit_.MaskInput = "-nnn,nnn,nnn"
        Me.uneNCP_CS_UptoCombIncomeLimit_.Name = "uneNCP_CS_UptoCombIncomeLimit_"
        Me.uneNCP_CS_UptoCombIncomeLimit_.Nullable = True
        Me.uneNCP_CS_UptoCombIncomeLimit_.PromptChar = Global.Microsoft.VisualBasic.ChrW(32)
        Me.uneNCP_CS_UptoCombIncomeLimit_.Size = New System.Drawing.Size(uneWidth, uneHeight)
        Me.uneNCP_CS_UptoCombIncomeLimit_.SpinButtonAlignment = Infragistics.Win.ButtonAlignment.Right
        Me.uneNCP_CS_UptoCombIncomeLimit_.TabIndex = 33
        Me.uneNCP_CS_UptoCombIncomeLimit_.TabNavigation = Infragistics.Win.UltraWinMaskedEdit.MaskedEditTabNavigation.NextControl
        Me.uneNCP_CS_UptoCombIncomeLimit_.Value = Nothing
        '
        'Label44
        '
        Me.Label44.AutoSize = True
        Me.Label44.Location = New System.Drawing.Point(10, 8)
        Me.Label44.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label44.Name = "Label44"
        Me.Label44.Size = New System.Drawing.Size(43, 15)
        Me.Label44.TabIndex = 32
        Me.Label44.Text = "Step 7"
        '
        'Label45
        '
        Me.Label45.AutoSize = True
        Me.Label45.Location = New System.Drawing.Point(74, 8)
        Me.Label45.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label45.Name = "Label45"
        Me.Label45.Size = New System.Drawing.Size(160, 15)
        Me.Label45.TabIndex = 31
        Me.Label45.Text = "J. MULTIPLY line H by Line I"
        '
        'Label46
        '
        Me.Label46.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Label46.Location = New System.Drawing.Point(66, 0)
        Me.Label46.Name = "Label46"
        Me.Label46.Size = New System.Drawing.Size(1, 36)
        Me.Label46.TabIndex = 30
        Me.Label46.Text = "Label7"
        '
        'Label47
        '
        Me.Label47.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Label47.Location = New System.Drawing.Point(498, 0)
        Me.Label47.Name = "Label47"
        Me.Label47.Size = New System.Drawing.Size(1, 47)
        Me.Label47.TabIndex = 4
        Me.Label47.Text = "Label7"
        '
        'Panel12
        '
        Me.Panel12.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Panel12.Controls.Add(Me.lblExcessIncome_)
        Me.Panel12.Controls.Add(Me.Label54)
        Me.Panel12.Controls.Add(Me.uneNCP_CS_OverCombIncomeLimit_)
        Me.Panel12.Controls.Add(Me.chkCalcNCP_CS_OverCombIncomeLimitlag_)
        Me.Panel12.Controls.Add(Me.Label53)
        Me.Panel12.Controls.Add(Me.Label56)
        Me.Panel12.Controls.Add(Me.Label58)
        Me.Panel12.Controls.Add(Me.Label59)
        Me.Panel12.Controls.Add(Me.Label60)
        Me.Panel12.Controls.Add(Me.Label61)
        Me.Panel12.Location = New System.Drawing.Point(3, 555)
        Me.Panel12.Name = "Panel12"
        Me.Panel12.Size = New System.Drawing.Size(777, 99)
        Me.Panel12.TabIndex = 14
        '
        'lblExcessIncome_
        '
        Me.lblExcessIncome_.ForeColor = System.Drawing.Color.Red
        Me.lblExcessIncome_.Location = New System.Drawing.Point(411, uneHeight)
        Me.lblExcessIncome_.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.lblExcessIncome_.Name = "lblExcessIncome_"
        Me.lblExcessIncome_.Size = New System.Drawing.Size(76, 15)
        Me.lblExcessIncome_.TabIndex = 36
        Me.lblExcessIncome_.Text = "0"
        '
        'Label54
        '
        Me.Label54.Location = New System.Drawing.Point(74, 62)
        Me.Label54.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label54.Name = "Label54"
        Me.Label54.Size = New System.Drawing.Size(417, 30)
        Me.Label54.TabIndex = 103
        Me.Label54.Text = "(Calculated as Excess Income x Multiplication % x Line I. You can overwrite the v" & _
            "alue)"
        '
        'uneNCP_CS_OverCombIncomeLimit_
        '
        Appearance28.BackColor = System.Drawing.Color.White
        Appearance28.BackColorDisabled = System.Drawing.Color.Red
        Appearance28.ForeColorDisabled = System.Drawing.Color.White
        Me.uneNCP_CS_OverCombIncomeLimit_.Appearance = Appearance28
        Me.uneNCP_CS_OverCombIncomeLimit_.BackColor = System.Drawing.Color.White
        Me.uneNCP_CS_OverCombIncomeLimit_.Font = New System.Drawing.Font("Courier New", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.uneNCP_CS_OverCombIncomeLimit_.FormatString = "#,##0;-#,##0"
        Me.uneNCP_CS_OverCombIncomeLimit_.Location = New System.Drawing.Point(595, 3)
        Me.uneNCP_CS_OverCombIncomeLimit_.MaskInput = "-nnn,nnn,nnn"
        Me.uneNCP_CS_OverCombIncomeLimit_.Name = "uneNCP_CS_OverCombIncomeLimit_"
        Me.uneNCP_CS_OverCombIncomeLimit_.Nullable = True
        Me.uneNCP_CS_OverCombIncomeLimit_.PromptChar = Global.Microsoft.VisualBasic.ChrW(32)
        Me.uneNCP_CS_OverCombIncomeLimit_.Size = New System.Drawing.Size(uneWidth, uneHeight)
        Me.uneNCP_CS_OverCombIncomeLimit_.SpinButtonAlignment = Infragistics.Win.ButtonAlignment.Right
        Me.uneNCP_CS_OverCombIncomeLimit_.TabIndex = 102
        Me.uneNCP_CS_OverCombIncomeLimit_.TabNavigation = Infragistics.Win.UltraWinMaskedEdit.MaskedEditTabNavigation.NextControl
        Me.uneNCP_CS_OverCombIncomeLimit_.Value = Nothing
        '
        'chkCalcNCP_CS_OverCombIncomeLimitlag_
        '
        Me.chkCalcNCP_CS_OverCombIncomeLimitlag_.AutoSize = True
        Me.chkCalcNCP_CS_OverCombIncomeLimitlag_.Location = New System.Drawing.Point(524, 6)
        Me.chkCalcNCP_CS_OverCombIncomeLimitlag_.Name = "chkCalcNCP_CS_OverCombIncomeLimitlag_"
        Me.chkCalcNCP_CS_OverCombIncomeLimitlag_.Size = New System.Drawing.Size(51, 19)
        Me.chkCalcNCP_CS_OverCombIncomeLimitlag_.TabIndex = 101
        Me.chkCalcNCP_CS_OverCombIncomeLimitlag_.Text = "Calc"
        Me.chkCalcNCP_CS_OverCombIncomeLimitlag_.UseVisualStyleBackColor = True
        '
        'Label53
        '
        Me.Label53.AutoSize = True
        Me.Label53.Location = New System.Drawing.Point(486, uneHeight)
        Me.Label53.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label53.Name = "Label53"
        Me.Label53.Size = New System.Drawing.Size(11, 15)
        Me.Label53.TabIndex = 41
        Me.Label53.Text = ")"
        '
        'Label56
        '
        Me.Label56.AutoSize = True
        Me.Label56.Location = New System.Drawing.Point(74, 43)
        Me.Label56.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label56.Name = "Label56"
        Me.Label56.Size = New System.Drawing.Size(391, 15)
        Me.Label56.TabIndex = 39
        Me.Label56.Text = "using the percentages in STEP 5 or the factors in STEP 11-C or both:"
        '
        'Label58
        '
        Me.Label58.AutoSize = True
        Me.Label58.Location = New System.Drawing.Point(10, 8)
        Me.Label58.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label58.Name = "Label58"
        Me.Label58.Size = New System.Drawing.Size(43, 15)
        Me.Label58.TabIndex = 32
        Me.Label58.Text = "Step 8"
        '
        'Label59
        '
        Me.Label59.Location = New System.Drawing.Point(74, 8)
        Me.Label59.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label59.Name = "Label59"
        Me.Label59.Size = New System.Drawing.Size(399, 31)
        Me.Label59.TabIndex = 31
        Me.Label59.Text = "K. DECIDE the non-custodial’s share of child support to be paid on any combined p" & _
            "arental income exceeding $130,000 per year ($"
        '
        'Label60
        '
        Me.Label60.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Label60.Location = New System.Drawing.Point(66, 0)
        Me.Label60.Name = "Label60"
        Me.Label60.Size = New System.Drawing.Size(1, 117)
        Me.Label60.TabIndex = 30
        Me.Label60.Text = "Label7"
        '
        'Label61
        '
        Me.Label61.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Label61.Location = New System.Drawing.Point(498, 0)
        Me.Label61.Name = "Label61"
        Me.Label61.Size = New System.Drawing.Size(1, 117)
        Me.Label61.TabIndex = 4
        Me.Label61.Text = "Label7"
        '
        'Panel13
        '
        Me.Panel13.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Panel13.Controls.Add(Me.uneNCP_CS_Share_)
        Me.Panel13.Controls.Add(Me.Label62)
        Me.Panel13.Controls.Add(Me.Label63)
        Me.Panel13.Controls.Add(Me.Label64)
        Me.Panel13.Location = New System.Drawing.Point(3, 653)
        Me.Panel13.Name = "Panel13"
        Me.Panel13.Size = New System.Drawing.Size(777, 31)
        Me.Panel13.TabIndex = 15
        '
        'uneNCP_CS_Share_
        '
        Appearance14.BackColor = System.Drawing.Color.Red
        Appearance14.BackColorDisabled = System.Drawing.Color.Red
        Appearance14.FontData.BoldAsString = "False"
        Appearance14.FontData.Name = "Courier New"
        Appearance14.ForeColorDisabled = System.Drawing.Color.White
        Me.uneNCP_CS_Share_.Appearance = Appearance14
        Me.uneNCP_CS_Share_.BackColor = System.Drawing.Color.Red
        Me.uneNCP_CS_Share_.Enabled = False
        Me.uneNCP_CS_Share_.Font = New System.Drawing.Font("Courier New", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.uneNCP_CS_Share_.FormatString = "#,##0;-#,##0"
        Me.uneNCP_CS_Share_.Location = New System.Drawing.Point(595, 3)
        Me.uneNCP_CS_Share_.MaskInput = "-nnn,nnn,nnn"
        Me.uneNCP_CS_Share_.Name = "uneNCP_CS_Share_"
        Me.uneNCP_CS_Share_.Nullable = True
        Me.uneNCP_CS_Share_.PromptChar = Global.Microsoft.VisualBasic.ChrW(32)
        Me.uneNCP_CS_Share_.Size = New System.Drawing.Size(uneWidth, uneHeight)
        Me.uneNCP_CS_Share_.SpinButtonAlignment = Infragistics.Win.ButtonAlignment.Right
        Me.uneNCP_CS_Share_.TabIndex = 33
        Me.uneNCP_CS_Share_.TabNavigation = Infragistics.Win.UltraWinMaskedEdit.MaskedEditTabNavigation.NextControl
        Me.uneNCP_CS_Share_.Value = Nothing
        '
        'Label62
        '
        Me.Label62.AutoSize = True
        Me.Label62.Location = New System.Drawing.Point(74, 8)
        Me.Label62.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label62.Name = "Label62"
        Me.Label62.Size = New System.Drawing.Size(144, 15)
        Me.Label62.TabIndex = 31
        Me.Label62.Text = "L. Add Line J and Line K:"
        '
        'Label63
        '
        Me.Label63.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Label63.Location = New System.Drawing.Point(66, 0)
        Me.Label63.Name = "Label63"
        Me.Label63.Size = New System.Drawing.Size(1, 36)
        Me.Label63.TabIndex = 30
        Me.Label63.Text = "Label7"
        '
        'Label64
        '
        Me.Label64.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Label64.Location = New System.Drawing.Point(498, 0)
        Me.Label64.Name = "Label64"
        Me.Label64.Size = New System.Drawing.Size(1, 47)
        Me.Label64.TabIndex = 4
        Me.Label64.Text = "Label7"
        '
        'Panel14
        '
        Me.Panel14.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Panel14.Controls.Add(Me.chkVocationalTraining)
        Me.Panel14.Controls.Add(Me.chkHigherEdu)
        Me.Panel14.Controls.Add(Me.chkSecondaryEdu)
        Me.Panel14.Controls.Add(Me.chkElementaryEdu)
        Me.Panel14.Controls.Add(Me.chkWorking)
        Me.Panel14.Controls.Add(Me.Label65)
        Me.Panel14.Controls.Add(Me.Label57)
        Me.Panel14.Controls.Add(Me.uneChildCareExp_)
        Me.Panel14.Controls.Add(Me.chkSeekingWork)
        Me.Panel14.Controls.Add(Me.Label69)
        Me.Panel14.Controls.Add(Me.Label70)
        Me.Panel14.Controls.Add(Me.Label71)
        Me.Panel14.Controls.Add(Me.Label72)
        Me.Panel14.Location = New System.Drawing.Point(3, 683)
        Me.Panel14.Name = "Panel14"
        Me.Panel14.Size = New System.Drawing.Size(777, 141)
        Me.Panel14.TabIndex = 16
        '
        'chkVocationalTraining
        '
        Me.chkVocationalTraining.AutoSize = True
        Me.chkVocationalTraining.Location = New System.Drawing.Point(77, 114)
        Me.chkVocationalTraining.Name = "chkVocationalTraining"
        Me.chkVocationalTraining.Size = New System.Drawing.Size(327, 19)
        Me.chkVocationalTraining.TabIndex = 109
        Me.chkVocationalTraining.Text = "Attending Vocational Training Eeading to Employment"
        Me.chkVocationalTraining.UseVisualStyleBackColor = True
        '
        'chkHigherEdu
        '
        Me.chkHigherEdu.AutoSize = True
        Me.chkHigherEdu.Location = New System.Drawing.Point(269, 89)
        Me.chkHigherEdu.Name = "chkHigherEdu"
        Me.chkHigherEdu.Size = New System.Drawing.Size(147, 19)
        Me.chkHigherEdu.TabIndex = 108
        Me.chkHigherEdu.Text = "Attending Higher Edu."
        Me.chkHigherEdu.UseVisualStyleBackColor = True
        '
        'chkSecondaryEdu
        '
        Me.chkSecondaryEdu.AutoSize = True
        Me.chkSecondaryEdu.Location = New System.Drawing.Point(77, 89)
        Me.chkSecondaryEdu.Name = "chkSecondaryEdu"
        Me.chkSecondaryEdu.Size = New System.Drawing.Size(171, 19)
        Me.chkSecondaryEdu.TabIndex = 107
        Me.chkSecondaryEdu.Text = "Attending Secondary Edu."
        Me.chkSecondaryEdu.UseVisualStyleBackColor = True
        '
        'chkElementaryEdu
        '
        Me.chkElementaryEdu.AutoSize = True
        Me.chkElementaryEdu.Location = New System.Drawing.Point(269, 64)
        Me.chkElementaryEdu.Name = "chkElementaryEdu"
        Me.chkElementaryEdu.Size = New System.Drawing.Size(174, 19)
        Me.chkElementaryEdu.TabIndex = 106
        Me.chkElementaryEdu.Text = "Attending Elementary Edu."
        Me.chkElementaryEdu.UseVisualStyleBackColor = True
        '
        'chkWorking
        '
        Me.chkWorking.AutoSize = True
        Me.chkWorking.Location = New System.Drawing.Point(189, 64)
        Me.chkWorking.Name = "chkWorking"
        Me.chkWorking.Size = New System.Drawing.Size(74, 19)
        Me.chkWorking.TabIndex = 105
        Me.chkWorking.Text = "Working"
        Me.chkWorking.UseVisualStyleBackColor = True
        '
        'Label65
        '
        Me.Label65.AutoSize = True
        Me.Label65.ForeColor = System.Drawing.Color.Blue
        Me.Label65.Location = New System.Drawing.Point(74, 27)
        Me.Label65.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label65.Name = "Label65"
        Me.Label65.Size = New System.Drawing.Size(124, 15)
        Me.Label65.TabIndex = 104
        Me.Label65.Text = "Child Care Expenses"
        '
        'Label57
        '
        Me.Label57.AutoSize = True
        Me.Label57.ForeColor = System.Drawing.Color.Blue
        Me.Label57.Location = New System.Drawing.Point(74, 8)
        Me.Label57.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label57.Name = "Label57"
        Me.Label57.Size = New System.Drawing.Size(156, 15)
        Me.Label57.TabIndex = 103
        Me.Label57.Text = "Special Numerical Factors"
        '
        'uneChildCareExp_
        '
        Appearance27.BackColor = System.Drawing.Color.White
        Appearance27.BackColorDisabled = System.Drawing.Color.Red
        Appearance27.ForeColorDisabled = System.Drawing.Color.White
        Me.uneChildCareExp_.Appearance = Appearance27
        Me.uneChildCareExp_.BackColor = System.Drawing.Color.White
        Me.uneChildCareExp_.Font = New System.Drawing.Font("Courier New", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.uneChildCareExp_.FormatString = "#,##0;-#,##0"
        Me.uneChildCareExp_.Location = New System.Drawing.Point(595, 3)
        Me.uneChildCareExp_.MaskInput = "-nnn,nnn,nnn"
        Me.uneChildCareExp_.Name = "uneChildCareExp_"
        Me.uneChildCareExp_.Nullable = True
        Me.uneChildCareExp_.PromptChar = Global.Microsoft.VisualBasic.ChrW(32)
        Me.uneChildCareExp_.Size = New System.Drawing.Size(uneWidth, uneHeight)
        Me.uneChildCareExp_.SpinButtonAlignment = Infragistics.Win.ButtonAlignment.Right
        Me.uneChildCareExp_.TabIndex = 102
        Me.uneChildCareExp_.TabNavigation = Infragistics.Win.UltraWinMaskedEdit.MaskedEditTabNavigation.NextControl
        Me.uneChildCareExp_.Value = Nothing
        '
        'chkSeekingWork
        '
        Me.chkSeekingWork.AutoSize = True
        Me.chkSeekingWork.Location = New System.Drawing.Point(77, 64)
        Me.chkSeekingWork.Name = "chkSeekingWork"
        Me.chkSeekingWork.Size = New System.Drawing.Size(106, 19)
        Me.chkSeekingWork.TabIndex = 101
        Me.chkSeekingWork.Text = "Seeking Work"
        Me.chkSeekingWork.UseVisualStyleBackColor = True
        '
        'Label69
        '
        Me.Label69.AutoSize = True
        Me.Label69.Location = New System.Drawing.Point(10, 8)
        Me.Label69.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label69.Name = "Label69"
        Me.Label69.Size = New System.Drawing.Size(43, 15)
        Me.Label69.TabIndex = 32
        Me.Label69.Text = "Step 9"
        '
        'Label70
        '
        Me.Label70.AutoSize = True
        Me.Label70.Location = New System.Drawing.Point(74, 46)
        Me.Label70.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label70.Name = "Label70"
        Me.Label70.Size = New System.Drawing.Size(310, 15)
        Me.Label70.TabIndex = 31
        Me.Label70.Text = "M. Cost of child care resulting from custodial parent’s"
        '
        'Label71
        '
        Me.Label71.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Label71.Location = New System.Drawing.Point(66, 0)
        Me.Label71.Name = "Label71"
        Me.Label71.Size = New System.Drawing.Size(1, 141)
        Me.Label71.TabIndex = 30
        Me.Label71.Text = "Label7"
        '
        'Label72
        '
        Me.Label72.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Label72.Location = New System.Drawing.Point(498, 0)
        Me.Label72.Name = "Label72"
        Me.Label72.Size = New System.Drawing.Size(1, 141)
        Me.Label72.TabIndex = 4
        Me.Label72.Text = "Label7"
        '
        'Panel15
        '
        Me.Panel15.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Panel15.Controls.Add(Me.uneChildCareShare_)
        Me.Panel15.Controls.Add(Me.Label66)
        Me.Panel15.Controls.Add(Me.Label67)
        Me.Panel15.Controls.Add(Me.Label68)
        Me.Panel15.Location = New System.Drawing.Point(3, 823)
        Me.Panel15.Name = "Panel15"
        Me.Panel15.Size = New System.Drawing.Size(777, 31)
        Me.Panel15.TabIndex = 17
        '
        'uneChildCareShare_
        '
        Appearance8.BackColor = System.Drawing.Color.Red
        Appearance8.BackColorDisabled = System.Drawing.Color.Red
        Appearance8.FontData.BoldAsString = "False"
        Appearance8.FontData.Name = "Courier New"
        Appearance8.ForeColorDisabled = System.Drawing.Color.White
        Me.uneChildCareShare_.Appearance = Appearance8
        Me.uneChildCareShare_.BackColor = System.Drawing.Color.Red
        Me.uneChildCareShare_.Enabled = False
        Me.uneChildCareShare_.Font = New System.Drawing.Font("Courier New", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.uneChildCareShare_.FormatString = "#,##0;-#,##0"
        Me.uneChildCareShare_.Location = New System.Drawing.Point(595, 3)
        Me.uneChildCareShare_.MaskInput = "-nnn,nnn,nnn"
        Me.uneChildCareShare_.Name = "uneChildCareShare_"
        Me.uneChildCareShare_.Nullable = True
        Me.uneChildCareShare_.PromptChar = Global.Microsoft.VisualBasic.ChrW(32)
        Me.uneChildCareShare_.Size = New System.Drawing.Size(uneWidth, uneHeight)
        Me.uneChildCareShare_.SpinButtonAlignment = Infragistics.Win.ButtonAlignment.Right
        Me.uneChildCareShare_.TabIndex = 33
        Me.uneChildCareShare_.TabNavigation = Infragistics.Win.UltraWinMaskedEdit.MaskedEditTabNavigation.NextControl
        Me.uneChildCareShare_.Value = Nothing
        '
        'Label66
        '
        Me.Label66.AutoSize = True
        Me.Label66.Location = New System.Drawing.Point(74, 8)
        Me.Label66.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label66.Name = "Label66"
        Me.Label66.Size = New System.Drawing.Size(153, 15)
        Me.Label66.TabIndex = 31
        Me.Label66.Text = "N. Multiply Line M by Line I"
        '
        'Label67
        '
        Me.Label67.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Label67.Location = New System.Drawing.Point(66, 0)
        Me.Label67.Name = "Label67"
        Me.Label67.Size = New System.Drawing.Size(1, 36)
        Me.Label67.TabIndex = 30
        Me.Label67.Text = "Label7"
        '
        'Label68
        '
        Me.Label68.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Label68.Location = New System.Drawing.Point(498, 0)
        Me.Label68.Name = "Label68"
        Me.Label68.Size = New System.Drawing.Size(1, 47)
        Me.Label68.TabIndex = 4
        Me.Label68.Text = "Label7"
        '
        'Panel16
        '
        Me.Panel16.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Panel16.Controls.Add(Me.uneHealthCareShare_)
        Me.Panel16.Controls.Add(Me.Label73)
        Me.Panel16.Controls.Add(Me.Label74)
        Me.Panel16.Controls.Add(Me.Label75)
        Me.Panel16.Location = New System.Drawing.Point(3, 902)
        Me.Panel16.Name = "Panel16"
        Me.Panel16.Size = New System.Drawing.Size(777, 31)
        Me.Panel16.TabIndex = 19
        '
        'uneHealthCareShare_
        '
        Appearance30.BackColor = System.Drawing.Color.Red
        Appearance30.BackColorDisabled = System.Drawing.Color.Red
        Appearance30.FontData.BoldAsString = "False"
        Appearance30.FontData.Name = "Courier New"
        Appearance30.ForeColorDisabled = System.Drawing.Color.White
        Me.uneHealthCareShare_.Appearance = Appearance30
        Me.uneHealthCareShare_.BackColor = System.Drawing.Color.Red
        Me.uneHealthCareShare_.Enabled = False
        Me.uneHealthCareShare_.Font = New System.Drawing.Font("Courier New", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.uneHealthCareShare_.FormatString = "#,##0;-#,##0"
        Me.uneHealthCareShare_.Location = New System.Drawing.Point(595, 3)
        Me.uneHealthCareShare_.MaskInput = "-nnn,nnn,nnn"
        Me.uneHealthCareShare_.Name = "uneHealthCareShare_"
        Me.uneHealthCareShare_.Nullable = True
        Me.uneHealthCareShare_.PromptChar = Global.Microsoft.VisualBasic.ChrW(32)
        Me.uneHealthCareShare_.Size = New System.Drawing.Size(uneWidth, uneHeight)
        Me.uneHealthCareShare_.SpinButtonAlignment = Infragistics.Win.ButtonAlignment.Right
        Me.uneHealthCareShare_.TabIndex = 33
        Me.uneHealthCareShare_.TabNavigation = Infragistics.Win.UltraWinMaskedEdit.MaskedEditTabNavigation.NextControl
        Me.uneHealthCareShare_.Value = Nothing
        '
        'Label73
        '
        Me.Label73.AutoSize = True
        Me.Label73.Location = New System.Drawing.Point(74, 8)
        Me.Label73.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label73.Name = "Label73"
        Me.Label73.Size = New System.Drawing.Size(152, 15)
        Me.Label73.TabIndex = 31
        Me.Label73.Text = "P. Multiply Line O by Line I"
        '
        'Label74
        '
        Me.Label74.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Label74.Location = New System.Drawing.Point(66, 0)
        Me.Label74.Name = "Label74"
        Me.Label74.Size = New System.Drawing.Size(1, 36)
        Me.Label74.TabIndex = 30
        Me.Label74.Text = "Label7"
        '
        'Label75
        '
        Me.Label75.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Label75.Location = New System.Drawing.Point(498, 0)
        Me.Label75.Name = "Label75"
        Me.Label75.Size = New System.Drawing.Size(1, 47)
        Me.Label75.TabIndex = 4
        Me.Label75.Text = "Label7"
        '
        'Panel17
        '
        Me.Panel17.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Panel17.Controls.Add(Me.Label77)
        Me.Panel17.Controls.Add(Me.uneHealthCareExp_)
        Me.Panel17.Controls.Add(Me.Label79)
        Me.Panel17.Controls.Add(Me.Label80)
        Me.Panel17.Controls.Add(Me.Label81)
        Me.Panel17.Location = New System.Drawing.Point(3, 853)
        Me.Panel17.Name = "Panel17"
        Me.Panel17.Size = New System.Drawing.Size(777, 50)
        Me.Panel17.TabIndex = 18
        '
        'Label77
        '
        Me.Label77.AutoSize = True
        Me.Label77.ForeColor = System.Drawing.Color.Blue
        Me.Label77.Location = New System.Drawing.Point(74, 8)
        Me.Label77.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label77.Name = "Label77"
        Me.Label77.Size = New System.Drawing.Size(102, 15)
        Me.Label77.TabIndex = 103
        Me.Label77.Text = "Health Expenses"
        '
        'uneHealthCareExp_
        '
        Appearance17.BackColor = System.Drawing.Color.White
        Appearance17.BackColorDisabled = System.Drawing.Color.Red
        Appearance17.ForeColorDisabled = System.Drawing.Color.White
        Me.uneHealthCareExp_.Appearance = Appearance17
        Me.uneHealthCareExp_.BackColor = System.Drawing.Color.White
        Me.uneHealthCareExp_.Font = New System.Drawing.Font("Courier New", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.uneHealthCareExp_.FormatString = "#,##0;-#,##0"
        Me.uneHealthCareExp_.Location = New System.Drawing.Point(595, 3)
        Me.uneHealthCareExp_.MaskInput = "-nnn,nnn,nnn"
        Me.uneHealthCareExp_.Name = "uneHealthCareExp_"
        Me.uneHealthCareExp_.Nullable = True
        Me.uneHealthCareExp_.PromptChar = Global.Microsoft.VisualBasic.ChrW(32)
        Me.uneHealthCareExp_.Size = New System.Drawing.Size(uneWidth, uneHeight)
        Me.uneHealthCareExp_.SpinButtonAlignment = Infragistics.Win.ButtonAlignment.Right
        Me.uneHealthCareExp_.TabIndex = 102
        Me.uneHealthCareExp_.TabNavigation = Infragistics.Win.UltraWinMaskedEdit.MaskedEditTabNavigation.NextControl
        Me.uneHealthCareExp_.Value = Nothing
        '
        'Label79
        '
        Me.Label79.AutoSize = True
        Me.Label79.Location = New System.Drawing.Point(74, 27)
        Me.Label79.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label79.Name = "Label79"
        Me.Label79.Size = New System.Drawing.Size(398, 15)
        Me.Label79.TabIndex = 31
        Me.Label79.Text = "O. Reasonable future health care expenses not covered by insurance"
        '
        'Label80
        '
        Me.Label80.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Label80.Location = New System.Drawing.Point(66, 0)
        Me.Label80.Name = "Label80"
        Me.Label80.Size = New System.Drawing.Size(1, 52)
        Me.Label80.TabIndex = 30
        Me.Label80.Text = "Label7"
        '
        'Label81
        '
        Me.Label81.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Label81.Location = New System.Drawing.Point(498, 0)
        Me.Label81.Name = "Label81"
        Me.Label81.Size = New System.Drawing.Size(1, 52)
        Me.Label81.TabIndex = 4
        Me.Label81.Text = "Label7"
        '
        'Panel18
        '
        Me.Panel18.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Panel18.Controls.Add(Me.uneEduExpNCP_)
        Me.Panel18.Controls.Add(Me.Label76)
        Me.Panel18.Controls.Add(Me.Label78)
        Me.Panel18.Controls.Add(Me.Label82)
        Me.Panel18.Location = New System.Drawing.Point(3, 932)
        Me.Panel18.Name = "Panel18"
        Me.Panel18.Size = New System.Drawing.Size(777, 31)
        Me.Panel18.TabIndex = 20
        '
        'uneEduExpNCP_
        '
        Appearance19.BackColor = System.Drawing.Color.White
        Appearance19.BackColorDisabled = System.Drawing.Color.Red
        Appearance19.ForeColorDisabled = System.Drawing.Color.White
        Me.uneEduExpNCP_.Appearance = Appearance19
        Me.uneEduExpNCP_.BackColor = System.Drawing.Color.White
        Me.uneEduExpNCP_.Font = New System.Drawing.Font("Courier New", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.uneEduExpNCP_.FormatString = "#,##0;-#,##0"
        Me.uneEduExpNCP_.Location = New System.Drawing.Point(595, 3)
        Me.uneEduExpNCP_.MaskInput = "-nnn,nnn,nnn"
        Me.uneEduExpNCP_.Name = "uneEduExpNCP_"
        Me.uneEduExpNCP_.Nullable = True
        Me.uneEduExpNCP_.PromptChar = Global.Microsoft.VisualBasic.ChrW(32)
        Me.uneEduExpNCP_.Size = New System.Drawing.Size(uneWidth, uneHeight)
        Me.uneEduExpNCP_.SpinButtonAlignment = Infragistics.Win.ButtonAlignment.Right
        Me.uneEduExpNCP_.TabIndex = 103
        Me.uneEduExpNCP_.TabNavigation = Infragistics.Win.UltraWinMaskedEdit.MaskedEditTabNavigation.NextControl
        Me.uneEduExpNCP_.Value = Nothing
        '
        'Label76
        '
        Me.Label76.AutoSize = True
        Me.Label76.Location = New System.Drawing.Point(74, 8)
        Me.Label76.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label76.Name = "Label76"
        Me.Label76.Size = New System.Drawing.Size(297, 15)
        Me.Label76.TabIndex = 31
        Me.Label76.Text = "Q. Education Expense Share of noncustodial parent"
        '
        'Label78
        '
        Me.Label78.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Label78.Location = New System.Drawing.Point(66, 0)
        Me.Label78.Name = "Label78"
        Me.Label78.Size = New System.Drawing.Size(1, 36)
        Me.Label78.TabIndex = 30
        Me.Label78.Text = "Label7"
        '
        'Label82
        '
        Me.Label82.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Label82.Location = New System.Drawing.Point(498, 0)
        Me.Label82.Name = "Label82"
        Me.Label82.Size = New System.Drawing.Size(1, 47)
        Me.Label82.TabIndex = 4
        Me.Label82.Text = "Label7"
        '
        'Panel19
        '
        Me.Panel19.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Panel19.Controls.Add(Me.Label83)
        Me.Panel19.Controls.Add(Me.Label84)
        Me.Panel19.Controls.Add(Me.Label85)
        Me.Panel19.Controls.Add(Me.Label86)
        Me.Panel19.Location = New System.Drawing.Point(3, 962)
        Me.Panel19.Name = "Panel19"
        Me.Panel19.Size = New System.Drawing.Size(777, 31)
        Me.Panel19.TabIndex = 21
        '
        'Label83
        '
        Me.Label83.AutoSize = True
        Me.Label83.Location = New System.Drawing.Point(10, 8)
        Me.Label83.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label83.Name = "Label83"
        Me.Label83.Size = New System.Drawing.Size(50, 15)
        Me.Label83.TabIndex = 32
        Me.Label83.Text = "Step 10"
        '
        'Label84
        '
        Me.Label84.AutoSize = True
        Me.Label84.ForeColor = System.Drawing.Color.Blue
        Me.Label84.Location = New System.Drawing.Point(74, 8)
        Me.Label84.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label84.Name = "Label84"
        Me.Label84.Size = New System.Drawing.Size(146, 15)
        Me.Label84.TabIndex = 31
        Me.Label84.Text = "Low Income Exemptions"
        '
        'Label85
        '
        Me.Label85.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Label85.Location = New System.Drawing.Point(66, 0)
        Me.Label85.Name = "Label85"
        Me.Label85.Size = New System.Drawing.Size(1, 35)
        Me.Label85.TabIndex = 30
        Me.Label85.Text = "Label7"
        '
        'Label86
        '
        Me.Label86.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Label86.Location = New System.Drawing.Point(498, 0)
        Me.Label86.Name = "Label86"
        Me.Label86.Size = New System.Drawing.Size(1, 47)
        Me.Label86.TabIndex = 4
        Me.Label86.Text = "Label7"
        '
        'Panel20
        '
        Me.Panel20.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Panel20.Controls.Add(Me.uneIncome_Total_NCP)
        Me.Panel20.Controls.Add(Me.Label88)
        Me.Panel20.Controls.Add(Me.Label89)
        Me.Panel20.Controls.Add(Me.Label90)
        Me.Panel20.Location = New System.Drawing.Point(3, 992)
        Me.Panel20.Name = "Panel20"
        Me.Panel20.Size = New System.Drawing.Size(777, 31)
        Me.Panel20.TabIndex = 22
        '
        'uneIncome_Total_NCP
        '
        Appearance15.BackColor = System.Drawing.Color.Red
        Appearance15.BackColorDisabled = System.Drawing.Color.Red
        Appearance15.FontData.BoldAsString = "False"
        Appearance15.FontData.Name = "Courier New"
        Appearance15.ForeColorDisabled = System.Drawing.Color.White
        Me.uneIncome_Total_NCP.Appearance = Appearance15
        Me.uneIncome_Total_NCP.BackColor = System.Drawing.Color.Red
        Me.uneIncome_Total_NCP.Enabled = False
        Me.uneIncome_Total_NCP.Font = New System.Drawing.Font("Courier New", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.uneIncome_Total_NCP.FormatString = "#,##0;-#,##0"
        Me.uneIncome_Total_NCP.Location = New System.Drawing.Point(595, 3)
        Me.uneIncome_Total_NCP.MaskInput = "-nnn,nnn,nnn"
        Me.uneIncome_Total_NCP.Name = "uneIncome_Total_NCP"
        Me.uneIncome_Total_NCP.Nullable = True
        Me.uneIncome_Total_NCP.PromptChar = Global.Microsoft.VisualBasic.ChrW(32)
        Me.uneIncome_Total_NCP.Size = New System.Drawing.Size(uneWidth, uneHeight)
        Me.uneIncome_Total_NCP.SpinButtonAlignment = Infragistics.Win.ButtonAlignment.Right
        Me.uneIncome_Total_NCP.TabIndex = 33
        Me.uneIncome_Total_NCP.TabNavigation = Infragistics.Win.UltraWinMaskedEdit.MaskedEditTabNavigation.NextControl
        Me.uneIncome_Total_NCP.Value = Nothing
        '
        'Label88
        '
        Me.Label88.AutoSize = True
        Me.Label88.Location = New System.Drawing.Point(74, 8)
        Me.Label88.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label88.Name = "Label88"
        Me.Label88.Size = New System.Drawing.Size(190, 15)
        Me.Label88.TabIndex = 31
        Me.Label88.Text = "R. Noncustodial parent’s income"
        '
        'Label89
        '
        Me.Label89.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Label89.Location = New System.Drawing.Point(66, 0)
        Me.Label89.Name = "Label89"
        Me.Label89.Size = New System.Drawing.Size(1, 36)
        Me.Label89.TabIndex = 30
        Me.Label89.Text = "Label7"
        '
        'Label90
        '
        Me.Label90.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Label90.Location = New System.Drawing.Point(498, 0)
        Me.Label90.Name = "Label90"
        Me.Label90.Size = New System.Drawing.Size(1, 47)
        Me.Label90.TabIndex = 4
        Me.Label90.Text = "Label7"
        '
        'Panel21
        '
        Me.Panel21.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Panel21.Controls.Add(Me.uneCalcBCSAmt_)
        Me.Panel21.Controls.Add(Me.Label87)
        Me.Panel21.Controls.Add(Me.Label91)
        Me.Panel21.Controls.Add(Me.Label92)
        Me.Panel21.Location = New System.Drawing.Point(3, 1022)
        Me.Panel21.Name = "Panel21"
        Me.Panel21.Size = New System.Drawing.Size(777, 31)
        Me.Panel21.TabIndex = uneHeight
        '
        'uneCalcBCSAmt_
        '
        Appearance16.BackColor = System.Drawing.Color.Red
        Appearance16.BackColorDisabled = System.Drawing.Color.Red
        Appearance16.FontData.BoldAsString = "False"
        Appearance16.FontData.Name = "Courier New"
        Appearance16.ForeColorDisabled = System.Drawing.Color.White
        Me.uneCalcBCSAmt_.Appearance = Appearance16
        Me.uneCalcBCSAmt_.BackColor = System.Drawing.Color.Red
        Me.uneCalcBCSAmt_.Enabled = False
        Me.uneCalcBCSAmt_.Font = New System.Drawing.Font("Courier New", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.uneCalcBCSAmt_.FormatString = "#,##0;-#,##0"
        Me.uneCalcBCSAmt_.Location = New System.Drawing.Point(595, 3)
        Me.uneCalcBCSAmt_.MaskInput = "-nnn,nnn,nnn"
        Me.uneCalcBCSAmt_.Name = "uneCalcBCSAmt_"
        Me.uneCalcBCSAmt_.Nullable = True
        Me.uneCalcBCSAmt_.PromptChar = Global.Microsoft.VisualBasic.ChrW(32)
        Me.uneCalcBCSAmt_.Size = New System.Drawing.Size(uneWidth, uneHeight)
        Me.uneCalcBCSAmt_.SpinButtonAlignment = Infragistics.Win.ButtonAlignment.Right
        Me.uneCalcBCSAmt_.TabIndex = 33
        Me.uneCalcBCSAmt_.TabNavigation = Infragistics.Win.UltraWinMaskedEdit.MaskedEditTabNavigation.NextControl
        Me.uneCalcBCSAmt_.Value = Nothing
        '
        'Label87
        '
        Me.Label87.AutoSize = True
        Me.Label87.Location = New System.Drawing.Point(74, 8)
        Me.Label87.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label87.Name = "Label87"
        Me.Label87.Size = New System.Drawing.Size(304, 15)
        Me.Label87.TabIndex = 31
        Me.Label87.Text = "S. Calculated Basic Child Support (Line L + N + P + Q)"
        '
        'Label91
        '
        Me.Label91.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Label91.Location = New System.Drawing.Point(66, 0)
        Me.Label91.Name = "Label91"
        Me.Label91.Size = New System.Drawing.Size(1, 36)
        Me.Label91.TabIndex = 30
        Me.Label91.Text = "Label7"
        '
        'Label92
        '
        Me.Label92.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Label92.Location = New System.Drawing.Point(498, 0)
        Me.Label92.Name = "Label92"
        Me.Label92.Size = New System.Drawing.Size(1, 47)
        Me.Label92.TabIndex = 4
        Me.Label92.Text = "Label7"
        '
        'Panel22
        '
        Me.Panel22.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Panel22.Controls.Add(Me.uneNCP_IncomeAfterCalcBCS_)
        Me.Panel22.Controls.Add(Me.Label93)
        Me.Panel22.Controls.Add(Me.Label94)
        Me.Panel22.Controls.Add(Me.Label95)
        Me.Panel22.Location = New System.Drawing.Point(3, 1052)
        Me.Panel22.Name = "Panel22"
        Me.Panel22.Size = New System.Drawing.Size(777, 31)
        Me.Panel22.TabIndex = 24
        '
        'uneNCP_IncomeAfterCalcBCS_
        '
        Appearance1.BackColor = System.Drawing.Color.Red
        Appearance1.BackColorDisabled = System.Drawing.Color.Red
        Appearance1.FontData.BoldAsString = "False"
        Appearance1.FontData.Name = "Courier New"
        Appearance1.ForeColorDisabled = System.Drawing.Color.White
        Me.uneNCP_IncomeAfterCalcBCS_.Appearance = Appearance1
        Me.uneNCP_IncomeAfterCalcBCS_.BackColor = System.Drawing.Color.Red
        Me.uneNCP_IncomeAfterCalcBCS_.Enabled = False
        Me.uneNCP_IncomeAfterCalcBCS_.Font = New System.Drawing.Font("Courier New", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.uneNCP_IncomeAfterCalcBCS_.FormatString = "#,##0;-#,##0"
        Me.uneNCP_IncomeAfterCalcBCS_.Location = New System.Drawing.Point(595, 3)
        Me.uneNCP_IncomeAfterCalcBCS_.MaskInput = "-nnn,nnn,nnn"
        Me.uneNCP_IncomeAfterCalcBCS_.Name = "uneNCP_IncomeAfterCalcBCS_"
        Me.uneNCP_IncomeAfterCalcBCS_.Nullable = True
        Me.uneNCP_IncomeAfterCalcBCS_.PromptChar = Global.Microsoft.VisualBasic.ChrW(32)
        Me.uneNCP_IncomeAfterCalcBCS_.Size = New System.Drawing.Size(uneWidth, uneHeight)
        Me.uneNCP_IncomeAfterCalcBCS_.SpinButtonAlignment = Infragistics.Win.ButtonAlignment.Right
        Me.uneNCP_IncomeAfterCalcBCS_.TabIndex = 33
        Me.uneNCP_IncomeAfterCalcBCS_.TabNavigation = Infragistics.Win.UltraWinMaskedEdit.MaskedEditTabNavigation.NextControl
        Me.uneNCP_IncomeAfterCalcBCS_.Value = Nothing
        '
        'Label93
        '
        Me.Label93.AutoSize = True
        Me.Label93.Location = New System.Drawing.Point(74, 8)
        Me.Label93.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label93.Name = "Label93"
        Me.Label93.Size = New System.Drawing.Size(175, 15)
        Me.Label93.TabIndex = 31
        Me.Label93.Text = "T. Subtract Line S from Line R"
        '
        'Label94
        '
        Me.Label94.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Label94.Location = New System.Drawing.Point(66, 0)
        Me.Label94.Name = "Label94"
        Me.Label94.Size = New System.Drawing.Size(1, 37)
        Me.Label94.TabIndex = 30
        Me.Label94.Text = "Label7"
        '
        'Label95
        '
        Me.Label95.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Label95.Location = New System.Drawing.Point(498, 0)
        Me.Label95.Name = "Label95"
        Me.Label95.Size = New System.Drawing.Size(1, 47)
        Me.Label95.TabIndex = 4
        Me.Label95.Text = "Label7"
        '
        'lblLowIncomeMsg
        '
        Me.lblLowIncomeMsg.AutoSize = True
        Me.lblLowIncomeMsg.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Bold)
        Me.lblLowIncomeMsg.ForeColor = System.Drawing.Color.Red
        Me.lblLowIncomeMsg.Location = New System.Drawing.Point(74, 8)
        Me.lblLowIncomeMsg.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.lblLowIncomeMsg.Name = "lblLowIncomeMsg"
        Me.lblLowIncomeMsg.Size = New System.Drawing.Size(228, 15)
        Me.lblLowIncomeMsg.TabIndex = 116
        Me.lblLowIncomeMsg.Text = "Low income adjustment not applicable."
        '
        'Panel23
        '
        Me.Panel23.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Panel23.Controls.Add(Me.lblLowIncomeMsg)
        Me.Panel23.Controls.Add(Me.Label98)
        Me.Panel23.Controls.Add(Me.Label99)
        Me.Panel23.Location = New System.Drawing.Point(3, 1082)
        Me.Panel23.Name = "Panel23"
        Me.Panel23.Size = New System.Drawing.Size(777, 31)
        Me.Panel23.TabIndex = 117
        '
        'Label98
        '
        Me.Label98.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Label98.Location = New System.Drawing.Point(66, 0)
        Me.Label98.Name = "Label98"
        Me.Label98.Size = New System.Drawing.Size(1, 36)
        Me.Label98.TabIndex = 30
        Me.Label98.Text = "Label7"
        '
        'Label99
        '
        Me.Label99.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Label99.Location = New System.Drawing.Point(498, 0)
        Me.Label99.Name = "Label99"
        Me.Label99.Size = New System.Drawing.Size(1, 47)
        Me.Label99.TabIndex = 4
        Me.Label99.Text = "Label7"
        '
        'Panel24
        '
        Me.Panel24.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Panel24.Controls.Add(Me.uneLUPayorIncome_)
        Me.Panel24.Controls.Add(Me.Label101)
        Me.Panel24.Controls.Add(Me.lblBelowPowertLine_)
        Me.Panel24.Controls.Add(Me.Label97)
        Me.Panel24.Controls.Add(Me.Label100)
        Me.Panel24.Location = New System.Drawing.Point(3, 1112)
        Me.Panel24.Name = "Panel24"
        Me.Panel24.Size = New System.Drawing.Size(777, 49)
        Me.Panel24.TabIndex = 118
        '
        'Label101
        '
        Me.Label101.AutoSize = True
        Me.Label101.Location = New System.Drawing.Point(74, 8)
        Me.Label101.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label101.Name = "Label101"
        Me.Label101.Size = New System.Drawing.Size(190, 15)
        Me.Label101.TabIndex = 34
        Me.Label101.Text = "U. Noncustodial parent’s income"
        '
        'lblBelowPowertLine_
        '
        Me.lblBelowPowertLine_.AutoSize = True
        Me.lblBelowPowertLine_.ForeColor = System.Drawing.Color.Red
        Me.lblBelowPowertLine_.Location = New System.Drawing.Point(74, 27)
        Me.lblBelowPowertLine_.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.lblBelowPowertLine_.Name = "lblBelowPowertLine_"
        Me.lblBelowPowertLine_.Size = New System.Drawing.Size(222, 15)
        Me.lblBelowPowertLine_.TabIndex = 31
        Me.lblBelowPowertLine_.Text = "(Line T is less than the poverty level $)"
        '
        'Label97
        '
        Me.Label97.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Label97.Location = New System.Drawing.Point(66, 0)
        Me.Label97.Name = "Label97"
        Me.Label97.Size = New System.Drawing.Size(1, 47)
        Me.Label97.TabIndex = 30
        Me.Label97.Text = "Label7"
        '
        'Label100
        '
        Me.Label100.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Label100.Location = New System.Drawing.Point(498, 0)
        Me.Label100.Name = "Label100"
        Me.Label100.Size = New System.Drawing.Size(1, 47)
        Me.Label100.TabIndex = 4
        Me.Label100.Text = "Label7"
        '
        'Panel25
        '
        Me.Panel25.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Panel25.Controls.Add(Me.uneLVSSRAmt_)
        Me.Panel25.Controls.Add(Me.Label102)
        Me.Panel25.Controls.Add(Me.Label103)
        Me.Panel25.Controls.Add(Me.Label104)
        Me.Panel25.Location = New System.Drawing.Point(3, 1160)
        Me.Panel25.Name = "Panel25"
        Me.Panel25.Size = New System.Drawing.Size(777, 31)
        Me.Panel25.TabIndex = 119
        '
        'Label102
        '
        Me.Label102.AutoSize = True
        Me.Label102.Location = New System.Drawing.Point(74, 8)
        Me.Label102.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label102.Name = "Label102"
        Me.Label102.Size = New System.Drawing.Size(138, 15)
        Me.Label102.TabIndex = 31
        Me.Label102.Text = "V. Self-support reserve"
        '
        'Label103
        '
        Me.Label103.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Label103.Location = New System.Drawing.Point(66, 0)
        Me.Label103.Name = "Label103"
        Me.Label103.Size = New System.Drawing.Size(1, 36)
        Me.Label103.TabIndex = 30
        Me.Label103.Text = "Label7"
        '
        'Label104
        '
        Me.Label104.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Label104.Location = New System.Drawing.Point(498, 0)
        Me.Label104.Name = "Label104"
        Me.Label104.Size = New System.Drawing.Size(1, 47)
        Me.Label104.TabIndex = 4
        Me.Label104.Text = "Label7"
        '
        'Panel26
        '
        Me.Panel26.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Panel26.Controls.Add(Me.uneLWBCSAmt_)
        Me.Panel26.Controls.Add(Me.Label105)
        Me.Panel26.Controls.Add(Me.Label106)
        Me.Panel26.Controls.Add(Me.Label107)
        Me.Panel26.Location = New System.Drawing.Point(3, 1190)
        Me.Panel26.Name = "Panel26"
        Me.Panel26.Size = New System.Drawing.Size(777, 31)
        Me.Panel26.TabIndex = 120
        '
        'Label105
        '
        Me.Label105.AutoSize = True
        Me.Label105.Location = New System.Drawing.Point(74, 8)
        Me.Label105.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label105.Name = "Label105"
        Me.Label105.Size = New System.Drawing.Size(180, 15)
        Me.Label105.TabIndex = 31
        Me.Label105.Text = "W. Subtract Line V from Line U"
        '
        'Label106
        '
        Me.Label106.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Label106.Location = New System.Drawing.Point(66, 0)
        Me.Label106.Name = "Label106"
        Me.Label106.Size = New System.Drawing.Size(1, 36)
        Me.Label106.TabIndex = 30
        Me.Label106.Text = "Label7"
        '
        'Label107
        '
        Me.Label107.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Label107.Location = New System.Drawing.Point(498, 0)
        Me.Label107.Name = "Label107"
        Me.Label107.Size = New System.Drawing.Size(1, 47)
        Me.Label107.TabIndex = 4
        Me.Label107.Text = "Label7"
        '
        'Panel27
        '
        Me.Panel27.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Panel27.Controls.Add(Me.lblISBCSBelow300_)
        Me.Panel27.Controls.Add(Me.uneBCSBelowPowertyAmt_)
        Me.Panel27.Controls.Add(Me.Label108)
        Me.Panel27.Controls.Add(Me.Label109)
        Me.Panel27.Controls.Add(Me.Label110)
        Me.Panel27.Location = New System.Drawing.Point(3, 1220)
        Me.Panel27.Name = "Panel27"
        Me.Panel27.Size = New System.Drawing.Size(777, 31)
        Me.Panel27.TabIndex = 121
        '
        'lblISBCSBelow300_
        '
        Me.lblISBCSBelow300_.AutoSize = True
        Me.lblISBCSBelow300_.ForeColor = System.Drawing.Color.Red
        Me.lblISBCSBelow300_.Location = New System.Drawing.Point(243, 8)
        Me.lblISBCSBelow300_.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.lblISBCSBelow300_.Name = "lblISBCSBelow300_"
        Me.lblISBCSBelow300_.Size = New System.Drawing.Size(153, 15)
        Me.lblISBCSBelow300_.TabIndex = 38
        Me.lblISBCSBelow300_.Text = "(Line W is less than $300)"
        '
        'Label108
        '
        Me.Label108.AutoSize = True
        Me.Label108.Location = New System.Drawing.Point(74, 8)
        Me.Label108.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label108.Name = "Label108"
        Me.Label108.Size = New System.Drawing.Size(165, 15)
        Me.Label108.TabIndex = 31
        Me.Label108.Text = "Basic Child Support Amount"
        '
        'Label109
        '
        Me.Label109.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Label109.Location = New System.Drawing.Point(66, 0)
        Me.Label109.Name = "Label109"
        Me.Label109.Size = New System.Drawing.Size(1, 36)
        Me.Label109.TabIndex = 30
        Me.Label109.Text = "Label7"
        '
        'Label110
        '
        Me.Label110.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Label110.Location = New System.Drawing.Point(498, 0)
        Me.Label110.Name = "Label110"
        Me.Label110.Size = New System.Drawing.Size(1, 47)
        Me.Label110.TabIndex = 4
        Me.Label110.Text = "Label7"
        '
        'Panel28
        '
        Me.Panel28.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Panel28.Controls.Add(Me.uneLXPayorIncome_)
        Me.Panel28.Controls.Add(Me.lblAbovePowertLine_)
        Me.Panel28.Controls.Add(Me.Label114)
        Me.Panel28.Controls.Add(Me.Label112)
        Me.Panel28.Controls.Add(Me.Label113)
        Me.Panel28.Location = New System.Drawing.Point(3, 1250)
        Me.Panel28.Name = "Panel28"
        Me.Panel28.Size = New System.Drawing.Size(777, 63)
        Me.Panel28.TabIndex = 122
        '
        'lblAbovePowertLine_
        '
        Me.lblAbovePowertLine_.ForeColor = System.Drawing.Color.Red
        Me.lblAbovePowertLine_.Location = New System.Drawing.Point(74, 27)
        Me.lblAbovePowertLine_.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.lblAbovePowertLine_.Name = "lblAbovePowertLine_"
        Me.lblAbovePowertLine_.Size = New System.Drawing.Size(417, 31)
        Me.lblAbovePowertLine_.TabIndex = 47
        Me.lblAbovePowertLine_.Text = "(Line T is more than the poverty level $ but less than self-support reserve $)"
        '
        'Label114
        '
        Me.Label114.AutoSize = True
        Me.Label114.Location = New System.Drawing.Point(74, 8)
        Me.Label114.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label114.Name = "Label114"
        Me.Label114.Size = New System.Drawing.Size(190, 15)
        Me.Label114.TabIndex = 46
        Me.Label114.Text = "X. Noncustodial parent’s income"
        '
        'Label112
        '
        Me.Label112.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Label112.Location = New System.Drawing.Point(66, 0)
        Me.Label112.Name = "Label112"
        Me.Label112.Size = New System.Drawing.Size(1, 66)
        Me.Label112.TabIndex = 30
        Me.Label112.Text = "Label7"
        '
        'Label113
        '
        Me.Label113.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Label113.Location = New System.Drawing.Point(498, 0)
        Me.Label113.Name = "Label113"
        Me.Label113.Size = New System.Drawing.Size(1, 66)
        Me.Label113.TabIndex = 4
        Me.Label113.Text = "Label7"
        '
        'Panel29
        '
        Me.Panel29.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Panel29.Controls.Add(Me.uneLYSSRAmt_)
        Me.Panel29.Controls.Add(Me.Label118)
        Me.Panel29.Controls.Add(Me.Label119)
        Me.Panel29.Controls.Add(Me.Label120)
        Me.Panel29.Location = New System.Drawing.Point(3, 1312)
        Me.Panel29.Name = "Panel29"
        Me.Panel29.Size = New System.Drawing.Size(777, 31)
        Me.Panel29.TabIndex = 123
        '
        'Label118
        '
        Me.Label118.AutoSize = True
        Me.Label118.Location = New System.Drawing.Point(74, 8)
        Me.Label118.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label118.Name = "Label118"
        Me.Label118.Size = New System.Drawing.Size(137, 15)
        Me.Label118.TabIndex = 31
        Me.Label118.Text = "Y. Self-support reserve"
        '
        'Label119
        '
        Me.Label119.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Label119.Location = New System.Drawing.Point(66, 0)
        Me.Label119.Name = "Label119"
        Me.Label119.Size = New System.Drawing.Size(1, 36)
        Me.Label119.TabIndex = 30
        Me.Label119.Text = "Label7"
        '
        'Label120
        '
        Me.Label120.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Label120.Location = New System.Drawing.Point(498, 0)
        Me.Label120.Name = "Label120"
        Me.Label120.Size = New System.Drawing.Size(1, 47)
        Me.Label120.TabIndex = 4
        Me.Label120.Text = "Label7"
        '
        'Panel30
        '
        Me.Panel30.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Panel30.Controls.Add(Me.uneLZBCSAmt_)
        Me.Panel30.Controls.Add(Me.Label121)
        Me.Panel30.Controls.Add(Me.Label122)
        Me.Panel30.Controls.Add(Me.Label123)
        Me.Panel30.Location = New System.Drawing.Point(3, 1342)
        Me.Panel30.Name = "Panel30"
        Me.Panel30.Size = New System.Drawing.Size(777, 31)
        Me.Panel30.TabIndex = 124
        '
        'Label121
        '
        Me.Label121.AutoSize = True
        Me.Label121.Location = New System.Drawing.Point(74, 8)
        Me.Label121.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label121.Name = "Label121"
        Me.Label121.Size = New System.Drawing.Size(174, 15)
        Me.Label121.TabIndex = 31
        Me.Label121.Text = "Z. Subtract Line Y from Line X"
        '
        'Label122
        '
        Me.Label122.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Label122.Location = New System.Drawing.Point(66, 0)
        Me.Label122.Name = "Label122"
        Me.Label122.Size = New System.Drawing.Size(1, 36)
        Me.Label122.TabIndex = 30
        Me.Label122.Text = "Label7"
        '
        'Label123
        '
        Me.Label123.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Label123.Location = New System.Drawing.Point(498, 0)
        Me.Label123.Name = "Label123"
        Me.Label123.Size = New System.Drawing.Size(1, 47)
        Me.Label123.TabIndex = 4
        Me.Label123.Text = "Label7"
        '
        'Panel31
        '
        Me.Panel31.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Panel31.Controls.Add(Me.lblISBCSBelow600_)
        Me.Panel31.Controls.Add(Me.uneBCSAbovePowertyAmt_)
        Me.Panel31.Controls.Add(Me.Label124)
        Me.Panel31.Controls.Add(Me.Label125)
        Me.Panel31.Controls.Add(Me.Label126)
        Me.Panel31.Location = New System.Drawing.Point(3, 1372)
        Me.Panel31.Name = "Panel31"
        Me.Panel31.Size = New System.Drawing.Size(777, 31)
        Me.Panel31.TabIndex = 125
        '
        'lblISBCSBelow600_
        '
        Me.lblISBCSBelow600_.AutoSize = True
        Me.lblISBCSBelow600_.ForeColor = System.Drawing.Color.Red
        Me.lblISBCSBelow600_.Location = New System.Drawing.Point(243, 8)
        Me.lblISBCSBelow600_.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.lblISBCSBelow600_.Name = "lblISBCSBelow600_"
        Me.lblISBCSBelow600_.Size = New System.Drawing.Size(148, 15)
        Me.lblISBCSBelow600_.TabIndex = 39
        Me.lblISBCSBelow600_.Text = "(Line Z is less than $600)"
        '
        'Label124
        '
        Me.Label124.AutoSize = True
        Me.Label124.Location = New System.Drawing.Point(74, 8)
        Me.Label124.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label124.Name = "Label124"
        Me.Label124.Size = New System.Drawing.Size(165, 15)
        Me.Label124.TabIndex = 31
        Me.Label124.Text = "Basic Child Support Amount"
        '
        'Label125
        '
        Me.Label125.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Label125.Location = New System.Drawing.Point(66, 0)
        Me.Label125.Name = "Label125"
        Me.Label125.Size = New System.Drawing.Size(1, 36)
        Me.Label125.TabIndex = 30
        Me.Label125.Text = "Label7"
        '
        'Label126
        '
        Me.Label126.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Label126.Location = New System.Drawing.Point(498, 0)
        Me.Label126.Name = "Label126"
        Me.Label126.Size = New System.Drawing.Size(1, 47)
        Me.Label126.TabIndex = 4
        Me.Label126.Text = "Label7"
        '
        'lblNotes
        '
        Me.lblNotes.AutoSize = True
        Me.lblNotes.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblNotes.Location = New System.Drawing.Point(4, 1506)
        Me.lblNotes.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.lblNotes.Name = "lblNotes"
        Me.lblNotes.Size = New System.Drawing.Size(372, 15)
        Me.lblNotes.TabIndex = 97
        Me.lblNotes.Text = "Notes (for internal use only - will not be printed with Worksheet) :"
        Me.lblNotes.TextAlign = System.Drawing.ContentAlignment.TopCenter
        '
        'txtNotes
        '
        Me.txtNotes.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.txtNotes.Font = New System.Drawing.Font("Courier New", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtNotes.Location = New System.Drawing.Point(3, 1524)
        Me.txtNotes.Multiline = True
        Me.txtNotes.Name = "txtNotes"
        Me.txtNotes.ScrollBars = System.Windows.Forms.ScrollBars.Vertical
        Me.txtNotes.Size = New System.Drawing.Size(774, 78)
        Me.txtNotes.TabIndex = 98
        '
        'Label127
        '
        Me.Label127.AutoSize = True
        Me.Label127.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label127.Location = New System.Drawing.Point(4, 1407)
        Me.Label127.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label127.Name = "Label127"
        Me.Label127.Size = New System.Drawing.Size(69, 15)
        Me.Label127.TabIndex = 126
        Me.Label127.Text = "Comments"
        Me.Label127.TextAlign = System.Drawing.ContentAlignment.TopCenter
        '
        'txtComments
        '
        Me.txtComments.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.txtComments.Font = New System.Drawing.Font("Courier New", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtComments.Location = New System.Drawing.Point(3, 1425)
        Me.txtComments.Multiline = True
        Me.txtComments.Name = "txtComments"
        Me.txtComments.ScrollBars = System.Windows.Forms.ScrollBars.Vertical
        Me.txtComments.Size = New System.Drawing.Size(774, 78)
        Me.txtComments.TabIndex = 127
        '
        'uneBCSAbovePowertyAmt_
        '
        Me.uneBCSAbovePowertyAmt_.BackColor = System.Drawing.Color.Transparent
        Me.uneBCSAbovePowertyAmt_.Location = New System.Drawing.Point(595, 3)
        Me.uneBCSAbovePowertyAmt_.Name = "uneBCSAbovePowertyAmt_"
        Me.uneBCSAbovePowertyAmt_.Size = New System.Drawing.Size(87, uneHeight)
        Me.uneBCSAbovePowertyAmt_.TabIndex = 37
        '
        'uneLZBCSAmt_
        '
        Me.uneLZBCSAmt_.BackColor = System.Drawing.Color.Transparent
        Me.uneLZBCSAmt_.Location = New System.Drawing.Point(595, 3)
        Me.uneLZBCSAmt_.Name = "uneLZBCSAmt_"
        Me.uneLZBCSAmt_.Size = New System.Drawing.Size(87, uneHeight)
        Me.uneLZBCSAmt_.TabIndex = 37
        '
        'uneLYSSRAmt_
        '
        Me.uneLYSSRAmt_.BackColor = System.Drawing.Color.Transparent
        Me.uneLYSSRAmt_.Location = New System.Drawing.Point(595, 3)
        Me.uneLYSSRAmt_.Name = "uneLYSSRAmt_"
        Me.uneLYSSRAmt_.Size = New System.Drawing.Size(87, uneHeight)
        Me.uneLYSSRAmt_.TabIndex = 37
        '
        'uneLXPayorIncome_
        '
        Me.uneLXPayorIncome_.BackColor = System.Drawing.Color.Transparent
        Me.uneLXPayorIncome_.Location = New System.Drawing.Point(595, 3)
        Me.uneLXPayorIncome_.Name = "uneLXPayorIncome_"
        Me.uneLXPayorIncome_.Size = New System.Drawing.Size(87, uneHeight)
        Me.uneLXPayorIncome_.TabIndex = 47
        '
        'uneBCSBelowPowertyAmt_
        '
        Me.uneBCSBelowPowertyAmt_.BackColor = System.Drawing.Color.Transparent
        Me.uneBCSBelowPowertyAmt_.Location = New System.Drawing.Point(595, 3)
        Me.uneBCSBelowPowertyAmt_.Name = "uneBCSBelowPowertyAmt_"
        Me.uneBCSBelowPowertyAmt_.Size = New System.Drawing.Size(87, uneHeight)
        Me.uneBCSBelowPowertyAmt_.TabIndex = 37
        '
        'uneLWBCSAmt_
        '
        Me.uneLWBCSAmt_.BackColor = System.Drawing.Color.Transparent
        Me.uneLWBCSAmt_.Location = New System.Drawing.Point(595, 3)
        Me.uneLWBCSAmt_.Name = "uneLWBCSAmt_"
        Me.uneLWBCSAmt_.Size = New System.Drawing.Size(87, uneHeight)
        Me.uneLWBCSAmt_.TabIndex = 37
        '
        'uneLVSSRAmt_
        '
        Me.uneLVSSRAmt_.BackColor = System.Drawing.Color.Transparent
        Me.uneLVSSRAmt_.Location = New System.Drawing.Point(595, 3)
        Me.uneLVSSRAmt_.Name = "uneLVSSRAmt_"
        Me.uneLVSSRAmt_.Size = New System.Drawing.Size(87, uneHeight)
        Me.uneLVSSRAmt_.TabIndex = 37
        '
        'uneLUPayorIncome_
        '
        Me.uneLUPayorIncome_.BackColor = System.Drawing.Color.Transparent
        Me.uneLUPayorIncome_.Location = New System.Drawing.Point(595, 3)
        Me.uneLUPayorIncome_.Name = "uneLUPayorIncome_"
        Me.uneLUPayorIncome_.Size = New System.Drawing.Size(87, uneHeight)
        Me.uneLUPayorIncome_.TabIndex = 36
        '
        'ucChildSupport
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(96.0!, 96.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Dpi
        Me.AutoScroll = True
        Me.BackColor = System.Drawing.Color.Transparent
        Me.Controls.Add(Me.Label127)
        Me.Controls.Add(Me.lblNotes)
        Me.Controls.Add(Me.txtNotes)
        Me.Controls.Add(Me.txtComments)
        Me.Controls.Add(Me.Panel31)
        Me.Controls.Add(Me.Panel30)
        Me.Controls.Add(Me.Panel29)
        Me.Controls.Add(Me.Panel28)
        Me.Controls.Add(Me.Panel27)
        Me.Controls.Add(Me.Panel26)
        Me.Controls.Add(Me.Panel25)
        Me.Controls.Add(Me.Panel24)
        Me.Controls.Add(Me.Panel23)
        Me.Controls.Add(Me.Panel22)
        Me.Controls.Add(Me.Panel21)
        Me.Controls.Add(Me.Panel20)
        Me.Controls.Add(Me.Panel19)
        Me.Controls.Add(Me.Panel18)
        Me.Controls.Add(Me.Panel16)
        Me.Controls.Add(Me.Panel17)
        Me.Controls.Add(Me.Panel15)
        Me.Controls.Add(Me.Panel14)
        Me.Controls.Add(Me.Panel13)
        Me.Controls.Add(Me.Panel12)
        Me.Controls.Add(Me.Panel11)
        Me.Controls.Add(Me.Panel10)
        Me.Controls.Add(Me.Panel9)
        Me.Controls.Add(Me.Panel8)
        Me.Controls.Add(Me.Panel7)
        Me.Controls.Add(Me.Panel6)
        Me.Controls.Add(Me.Panel5)
        Me.Controls.Add(Me.Panel4)
        Me.Controls.Add(Me.Panel3)
        Me.Controls.Add(Me.Panel2)
        Me.Controls.Add(Me.pnlHeading)
        Me.Controls.Add(Me.pnlNames)
        Me.Controls.Add(Me.Label23)
        Me.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Bold)
        Me.Name = "ucChildSupport"
        Me.Size = New System.Drawing.Size(780, 1617)
        Me.pnlNames.ResumeLayout(False)
        Me.pnlNames.PerformLayout()
        Me.Panel1.ResumeLayout(False)
        Me.Panel1.PerformLayout()
        CType(Me.uneNumOfChildren, System.ComponentModel.ISupportInitialize).EndInit()
        Me.pnlHeading.ResumeLayout(False)
        Me.pnlHeading.PerformLayout()
        Me.Panel2.ResumeLayout(False)
        Me.Panel2.PerformLayout()
        CType(Me.uneTotMand_M, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.uneTotMand_F, System.ComponentModel.ISupportInitialize).EndInit()
        Me.Panel3.ResumeLayout(False)
        Me.Panel3.PerformLayout()
        CType(Me.uneTotNonMand_M, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.uneTotNonMand_F, System.ComponentModel.ISupportInitialize).EndInit()
        Me.Panel4.ResumeLayout(False)
        Me.Panel4.PerformLayout()
        CType(Me.uneGrossIncome_M, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.uneGrossIncome_F, System.ComponentModel.ISupportInitialize).EndInit()
        Me.Panel5.ResumeLayout(False)
        Me.Panel5.PerformLayout()
        CType(Me.uneTotDed_M, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.uneTotDed_F, System.ComponentModel.ISupportInitialize).EndInit()
        Me.Panel6.ResumeLayout(False)
        Me.Panel6.PerformLayout()
        CType(Me.uneIncome_Total_F, System.ComponentModel.ISupportInitialize).EndInit()
        Me.Panel7.ResumeLayout(False)
        Me.Panel7.PerformLayout()
        CType(Me.uneIncome_Total_M, System.ComponentModel.ISupportInitialize).EndInit()
        Me.Panel8.ResumeLayout(False)
        Me.Panel8.PerformLayout()
        CType(Me.uneIncome_Total_Comb, System.ComponentModel.ISupportInitialize).EndInit()
        Me.Panel9.ResumeLayout(False)
        Me.Panel9.PerformLayout()
        CType(Me.uneCombCSAmt, System.ComponentModel.ISupportInitialize).EndInit()
        Me.Panel10.ResumeLayout(False)
        Me.Panel10.PerformLayout()
        CType(Me.ucePerShareOfIncome_NCP, System.ComponentModel.ISupportInitialize).EndInit()
        Me.Panel11.ResumeLayout(False)
        Me.Panel11.PerformLayout()
        CType(Me.uneNCP_CS_UptoCombIncomeLimit_, System.ComponentModel.ISupportInitialize).EndInit()
        Me.Panel12.ResumeLayout(False)
        Me.Panel12.PerformLayout()
        CType(Me.uneNCP_CS_OverCombIncomeLimit_, System.ComponentModel.ISupportInitialize).EndInit()
        Me.Panel13.ResumeLayout(False)
        Me.Panel13.PerformLayout()
        CType(Me.uneNCP_CS_Share_, System.ComponentModel.ISupportInitialize).EndInit()
        Me.Panel14.ResumeLayout(False)
        Me.Panel14.PerformLayout()
        CType(Me.uneChildCareExp_, System.ComponentModel.ISupportInitialize).EndInit()
        Me.Panel15.ResumeLayout(False)
        Me.Panel15.PerformLayout()
        CType(Me.uneChildCareShare_, System.ComponentModel.ISupportInitialize).EndInit()
        Me.Panel16.ResumeLayout(False)
        Me.Panel16.PerformLayout()
        CType(Me.uneHealthCareShare_, System.ComponentModel.ISupportInitialize).EndInit()
        Me.Panel17.ResumeLayout(False)
        Me.Panel17.PerformLayout()
        CType(Me.uneHealthCareExp_, System.ComponentModel.ISupportInitialize).EndInit()
        Me.Panel18.ResumeLayout(False)
        Me.Panel18.PerformLayout()
        CType(Me.uneEduExpNCP_, System.ComponentModel.ISupportInitialize).EndInit()
        Me.Panel19.ResumeLayout(False)
        Me.Panel19.PerformLayout()
        Me.Panel20.ResumeLayout(False)
        Me.Panel20.PerformLayout()
        CType(Me.uneIncome_Total_NCP, System.ComponentModel.ISupportInitialize).EndInit()
        Me.Panel21.ResumeLayout(False)
        Me.Panel21.PerformLayout()
        CType(Me.uneCalcBCSAmt_, System.ComponentModel.ISupportInitialize).EndInit()
        Me.Panel22.ResumeLayout(False)
        Me.Panel22.PerformLayout()
        CType(Me.uneNCP_IncomeAfterCalcBCS_, System.ComponentModel.ISupportInitialize).EndInit()
        Me.Panel23.ResumeLayout(False)
        Me.Panel23.PerformLayout()
        Me.Panel24.ResumeLayout(False)
        Me.Panel24.PerformLayout()
        Me.Panel25.ResumeLayout(False)
        Me.Panel25.PerformLayout()
        Me.Panel26.ResumeLayout(False)
        Me.Panel26.PerformLayout()
        Me.Panel27.ResumeLayout(False)
        Me.Panel27.PerformLayout()
        Me.Panel28.ResumeLayout(False)
        Me.Panel28.PerformLayout()
        Me.Panel29.ResumeLayout(False)
        Me.Panel29.PerformLayout()
        Me.Panel30.ResumeLayout(False)
        Me.Panel30.PerformLayout()
        Me.Panel31.ResumeLayout(False)
        Me.Panel31.PerformLayout()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
End Class
End Namespace
