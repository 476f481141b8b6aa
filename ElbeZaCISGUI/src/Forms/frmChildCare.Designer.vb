Namespace Forms
<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmChildCare
    Inherits System.Windows.Forms.Form

    'Form overrides dispose to clean up the component list.
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        Try
            If disposing AndAlso components IsNot Nothing Then
                components.Dispose()
            End If
        Finally
            MyBase.Dispose(disposing)
        End Try
    End Sub

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Dim Appearance13 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim Appearance14 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim Appearance15 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim Appearance16 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim Appearance17 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim Appearance18 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim Appearance22 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim Appearance19 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim Appearance20 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim Appearance21 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim Appearance23 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim Appearance24 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim Appearance25 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim Appearance26 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim Appearance27 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Me.pnlHeading = New System.Windows.Forms.Panel
        Me.lblNonCustodial = New System.Windows.Forms.Label
        Me.lblCustodial = New System.Windows.Forms.Label
        Me.lblCustodialSep = New System.Windows.Forms.Label
        Me.lblNonCustodialSep = New System.Windows.Forms.Label
        Me.lblAllAmountsMustbeWeekly = New System.Windows.Forms.Label
        Me.grpTaxMethod = New System.Windows.Forms.GroupBox
        Me.lbl1a = New System.Windows.Forms.Label
        Me.lbl1b = New System.Windows.Forms.Label
        Me.Label8 = New System.Windows.Forms.Label
        Me.Label4 = New System.Windows.Forms.Label
        Me.lbl1c = New System.Windows.Forms.Label
        Me.uccMovingExp_C = New CISCalcAmountCtl.ucCalcAmount
        Me.uccMovingExp_NC = New CISCalcAmountCtl.ucCalcAmount
        Me.uccHealthInsCost_C = New CISCalcAmountCtl.ucCalcAmount
        Me.uccPenalty_C = New CISCalcAmountCtl.ucCalcAmount
        Me.uccHealthInsCost_NC = New CISCalcAmountCtl.ucCalcAmount
        Me.uccPenalty_NC = New CISCalcAmountCtl.ucCalcAmount
        Me.Label7 = New System.Windows.Forms.Label
        Me.Label10 = New System.Windows.Forms.Label
        Me.Label9 = New System.Windows.Forms.Label
        Me.Label6 = New System.Windows.Forms.Label
        Me.Label5 = New System.Windows.Forms.Label
        Me.uccIRAContrib_C = New CISCalcAmountCtl.ucCalcAmount
        Me.uccIRAContrib_NC = New CISCalcAmountCtl.ucCalcAmount
        Me.uneSelfEmploymentTax_NC = New Infragistics.Win.UltraWinEditors.UltraNumericEditor
        Me.uneSelfEmploymentTax_C = New Infragistics.Win.UltraWinEditors.UltraNumericEditor
        Me.uneGrossTaxableIncome_NC = New Infragistics.Win.UltraWinEditors.UltraNumericEditor
        Me.uneGrossTaxableIncome_C = New Infragistics.Win.UltraWinEditors.UltraNumericEditor
        Me.Label3 = New System.Windows.Forms.Label
        Me.Panel1 = New System.Windows.Forms.Panel
        Me.Label13 = New System.Windows.Forms.Label
        Me.uneNumChildrenInChildCare_C = New Infragistics.Win.UltraWinEditors.UltraNumericEditor
        Me.uccCCC_C = New CISCalcAmountCtl.ucCalcAmount
        Me.uccCCC_NC = New CISCalcAmountCtl.ucCalcAmount
        Me.uneNumChildrenInChildCare_NC = New Infragistics.Win.UltraWinEditors.UltraNumericEditor
        Me.GroupBox1 = New System.Windows.Forms.GroupBox
        Me.Label18 = New System.Windows.Forms.Label
        Me.Label21 = New System.Windows.Forms.Label
        Me.Label20 = New System.Windows.Forms.Label
        Me.Label12 = New System.Windows.Forms.Label
        Me.Label19 = New System.Windows.Forms.Label
        Me.uccChildCareCost_C = New CISCalcAmountCtl.ucCalcAmount
        Me.uccChildCareCost_NC = New CISCalcAmountCtl.ucCalcAmount
        Me.uneTotal = New Infragistics.Win.UltraWinEditors.UltraNumericEditor
        Me.uneWeeklyChildCareCost_NC = New Infragistics.Win.UltraWinEditors.UltraNumericEditor
        Me.uneWeeklyChildCareCost_C = New Infragistics.Win.UltraWinEditors.UltraNumericEditor
        Me.uneAnnualChildCareCost_NC = New Infragistics.Win.UltraWinEditors.UltraNumericEditor
        Me.uneAnnualChildCareCost_C = New Infragistics.Win.UltraWinEditors.UltraNumericEditor
        Me.uneTaxCredit_NC = New Infragistics.Win.UltraWinEditors.UltraNumericEditor
        Me.uneTaxCredit_C = New Infragistics.Win.UltraWinEditors.UltraNumericEditor
        Me.Label2 = New System.Windows.Forms.Label
        Me.uneAdjGrossInc_NC = New Infragistics.Win.UltraWinEditors.UltraNumericEditor
        Me.Label11 = New System.Windows.Forms.Label
        Me.uneAdjGrossInc_C = New Infragistics.Win.UltraWinEditors.UltraNumericEditor
        Me.Panel2 = New System.Windows.Forms.Panel
        Me.btnClose = New System.Windows.Forms.Button
        Me.pnlHeading.SuspendLayout()
        Me.grpTaxMethod.SuspendLayout()
        CType(Me.uneSelfEmploymentTax_NC, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.uneSelfEmploymentTax_C, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.uneGrossTaxableIncome_NC, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.uneGrossTaxableIncome_C, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.Panel1.SuspendLayout()
        CType(Me.uneNumChildrenInChildCare_C, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.uneNumChildrenInChildCare_NC, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.GroupBox1.SuspendLayout()
        CType(Me.uneTotal, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.uneWeeklyChildCareCost_NC, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.uneWeeklyChildCareCost_C, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.uneAnnualChildCareCost_NC, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.uneAnnualChildCareCost_C, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.uneTaxCredit_NC, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.uneTaxCredit_C, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.uneAdjGrossInc_NC, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.uneAdjGrossInc_C, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.Panel2.SuspendLayout()
        Me.SuspendLayout()
        '
        'pnlHeading
        '
        Me.pnlHeading.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.pnlHeading.Controls.Add(Me.lblNonCustodial)
        Me.pnlHeading.Controls.Add(Me.lblCustodial)
        Me.pnlHeading.Controls.Add(Me.lblCustodialSep)
        Me.pnlHeading.Controls.Add(Me.lblNonCustodialSep)
        Me.pnlHeading.Controls.Add(Me.lblAllAmountsMustbeWeekly)
        Me.pnlHeading.Location = New System.Drawing.Point(3, 2)
        Me.pnlHeading.Name = "pnlHeading"
        Me.pnlHeading.Size = New System.Drawing.Size(574, 26)
        Me.pnlHeading.TabIndex = 1
        '
        'lblNonCustodial
        '
        Me.lblNonCustodial.AutoSize = True
        Me.lblNonCustodial.Location = New System.Drawing.Point(463, 6)
        Me.lblNonCustodial.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.lblNonCustodial.Name = "lblNonCustodial"
        Me.lblNonCustodial.Size = New System.Drawing.Size(86, 15)
        Me.lblNonCustodial.TabIndex = 5
        Me.lblNonCustodial.Text = "Non-Custodial"
        '
        'lblCustodial
        '
        Me.lblCustodial.AutoSize = True
        Me.lblCustodial.Location = New System.Drawing.Point(333, 6)
        Me.lblCustodial.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.lblCustodial.Name = "lblCustodial"
        Me.lblCustodial.Size = New System.Drawing.Size(60, 15)
        Me.lblCustodial.TabIndex = 3
        Me.lblCustodial.Text = "Custodial"
        '
        'lblCustodialSep
        '
        Me.lblCustodialSep.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.lblCustodialSep.Location = New System.Drawing.Point(291, 0)
        Me.lblCustodialSep.Name = "lblCustodialSep"
        Me.lblCustodialSep.Size = New System.Drawing.Size(1, 40)
        Me.lblCustodialSep.TabIndex = 2
        Me.lblCustodialSep.Text = "Label9"
        '
        'lblNonCustodialSep
        '
        Me.lblNonCustodialSep.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.lblNonCustodialSep.Location = New System.Drawing.Point(433, 0)
        Me.lblNonCustodialSep.Name = "lblNonCustodialSep"
        Me.lblNonCustodialSep.Size = New System.Drawing.Size(1, 40)
        Me.lblNonCustodialSep.TabIndex = 4
        Me.lblNonCustodialSep.Text = "Label7"
        '
        'lblAllAmountsMustbeWeekly
        '
        Me.lblAllAmountsMustbeWeekly.AutoSize = True
        Me.lblAllAmountsMustbeWeekly.ForeColor = System.Drawing.Color.Red
        Me.lblAllAmountsMustbeWeekly.Location = New System.Drawing.Point(7, 6)
        Me.lblAllAmountsMustbeWeekly.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.lblAllAmountsMustbeWeekly.Name = "lblAllAmountsMustbeWeekly"
        Me.lblAllAmountsMustbeWeekly.Size = New System.Drawing.Size(194, 15)
        Me.lblAllAmountsMustbeWeekly.TabIndex = 0
        Me.lblAllAmountsMustbeWeekly.Text = "ALL AMOUNTS MUST BE ANNUAL"
        '
        'grpTaxMethod
        '
        Me.grpTaxMethod.Controls.Add(Me.lbl1a)
        Me.grpTaxMethod.Controls.Add(Me.lbl1b)
        Me.grpTaxMethod.Controls.Add(Me.Label8)
        Me.grpTaxMethod.Controls.Add(Me.Label4)
        Me.grpTaxMethod.Controls.Add(Me.lbl1c)
        Me.grpTaxMethod.Controls.Add(Me.uccMovingExp_C)
        Me.grpTaxMethod.Controls.Add(Me.uccMovingExp_NC)
        Me.grpTaxMethod.Controls.Add(Me.uccHealthInsCost_C)
        Me.grpTaxMethod.Controls.Add(Me.uccPenalty_C)
        Me.grpTaxMethod.Controls.Add(Me.uccHealthInsCost_NC)
        Me.grpTaxMethod.Controls.Add(Me.uccPenalty_NC)
        Me.grpTaxMethod.Controls.Add(Me.Label7)
        Me.grpTaxMethod.Controls.Add(Me.Label10)
        Me.grpTaxMethod.Controls.Add(Me.Label9)
        Me.grpTaxMethod.Controls.Add(Me.Label6)
        Me.grpTaxMethod.Controls.Add(Me.Label5)
        Me.grpTaxMethod.Controls.Add(Me.uccIRAContrib_C)
        Me.grpTaxMethod.Controls.Add(Me.uccIRAContrib_NC)
        Me.grpTaxMethod.Controls.Add(Me.uneSelfEmploymentTax_NC)
        Me.grpTaxMethod.Controls.Add(Me.uneSelfEmploymentTax_C)
        Me.grpTaxMethod.Controls.Add(Me.uneGrossTaxableIncome_NC)
        Me.grpTaxMethod.Controls.Add(Me.uneGrossTaxableIncome_C)
        Me.grpTaxMethod.Controls.Add(Me.Label3)
        Me.grpTaxMethod.Location = New System.Drawing.Point(4, 90)
        Me.grpTaxMethod.Name = "grpTaxMethod"
        Me.grpTaxMethod.Size = New System.Drawing.Size(571, 197)
        Me.grpTaxMethod.TabIndex = 8
        Me.grpTaxMethod.TabStop = False
        Me.grpTaxMethod.Text = "Adjusted Gross Income "
        '
        'lbl1a
        '
        Me.lbl1a.AutoSize = True
        Me.lbl1a.Location = New System.Drawing.Point(6, 51)
        Me.lbl1a.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.lbl1a.Name = "lbl1a"
        Me.lbl1a.Size = New System.Drawing.Size(106, 15)
        Me.lbl1a.TabIndex = 2
        Me.lbl1a.Text = "Moving Expenses"
        '
        'lbl1b
        '
        Me.lbl1b.AutoSize = True
        Me.lbl1b.Location = New System.Drawing.Point(6, 82)
        Me.lbl1b.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.lbl1b.Name = "lbl1b"
        Me.lbl1b.Size = New System.Drawing.Size(140, 15)
        Me.lbl1b.TabIndex = 5
        Me.lbl1b.Text = "½ Self-Employment Tax"
        '
        'Label8
        '
        Me.Label8.AutoSize = True
        Me.Label8.Location = New System.Drawing.Point(6, 168)
        Me.Label8.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label8.Name = "Label8"
        Me.Label8.Size = New System.Drawing.Size(231, 15)
        Me.Label8.TabIndex = 14
        Me.Label8.Text = "Self-Employment Health Insurance Cost"
        '
        'Label4
        '
        Me.Label4.AutoSize = True
        Me.Label4.Location = New System.Drawing.Point(6, 140)
        Me.Label4.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(213, 15)
        Me.Label4.TabIndex = 11
        Me.Label4.Text = "Penalty on Early Savings Withdrawal"
        '
        'lbl1c
        '
        Me.lbl1c.AutoSize = True
        Me.lbl1c.Location = New System.Drawing.Point(6, 111)
        Me.lbl1c.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.lbl1c.Name = "lbl1c"
        Me.lbl1c.Size = New System.Drawing.Size(175, 15)
        Me.lbl1c.TabIndex = 8
        Me.lbl1c.Text = "IRA and Keough Contributions"
        '
        'uccMovingExp_C
        '
        Me.uccMovingExp_C.BackColor = System.Drawing.Color.Transparent
        Me.uccMovingExp_C.Location = New System.Drawing.Point(302, 46)
        Me.uccMovingExp_C.Name = "uccMovingExp_C"
        Me.uccMovingExp_C.ShowCalc = False
        Me.uccMovingExp_C.ShowHelp = True
        Me.uccMovingExp_C.Size = New System.Drawing.Size(128, 32)
        Me.uccMovingExp_C.TabIndex = 4
        '
        'uccMovingExp_NC
        '
        Me.uccMovingExp_NC.BackColor = System.Drawing.Color.Transparent
        Me.uccMovingExp_NC.Location = New System.Drawing.Point(442, 46)
        Me.uccMovingExp_NC.Name = "uccMovingExp_NC"
        Me.uccMovingExp_NC.ShowCalc = False
        Me.uccMovingExp_NC.ShowHelp = True
        Me.uccMovingExp_NC.Size = New System.Drawing.Size(128, 32)
        Me.uccMovingExp_NC.TabIndex = 18
        '
        'uccHealthInsCost_C
        '
        Me.uccHealthInsCost_C.BackColor = System.Drawing.Color.Transparent
        Me.uccHealthInsCost_C.Location = New System.Drawing.Point(303, 163)
        Me.uccHealthInsCost_C.Name = "uccHealthInsCost_C"
        Me.uccHealthInsCost_C.ShowCalc = False
        Me.uccHealthInsCost_C.ShowHelp = True
        Me.uccHealthInsCost_C.Size = New System.Drawing.Size(128, 32)
        Me.uccHealthInsCost_C.TabIndex = 16
        '
        'uccPenalty_C
        '
        Me.uccPenalty_C.BackColor = System.Drawing.Color.Transparent
        Me.uccPenalty_C.Location = New System.Drawing.Point(303, 135)
        Me.uccPenalty_C.Name = "uccPenalty_C"
        Me.uccPenalty_C.ShowCalc = False
        Me.uccPenalty_C.ShowHelp = True
        Me.uccPenalty_C.Size = New System.Drawing.Size(128, 32)
        Me.uccPenalty_C.TabIndex = 13
        '
        'uccHealthInsCost_NC
        '
        Me.uccHealthInsCost_NC.BackColor = System.Drawing.Color.Transparent
        Me.uccHealthInsCost_NC.Location = New System.Drawing.Point(443, 163)
        Me.uccHealthInsCost_NC.Name = "uccHealthInsCost_NC"
        Me.uccHealthInsCost_NC.ShowCalc = False
        Me.uccHealthInsCost_NC.ShowHelp = True
        Me.uccHealthInsCost_NC.Size = New System.Drawing.Size(128, 32)
        Me.uccHealthInsCost_NC.TabIndex = 22
        '
        'uccPenalty_NC
        '
        Me.uccPenalty_NC.BackColor = System.Drawing.Color.Transparent
        Me.uccPenalty_NC.Location = New System.Drawing.Point(443, 135)
        Me.uccPenalty_NC.Name = "uccPenalty_NC"
        Me.uccPenalty_NC.ShowCalc = False
        Me.uccPenalty_NC.ShowHelp = True
        Me.uccPenalty_NC.Size = New System.Drawing.Size(128, 32)
        Me.uccPenalty_NC.TabIndex = 21
        '
        'Label7
        '
        Me.Label7.AutoSize = True
        Me.Label7.Location = New System.Drawing.Point(281, 111)
        Me.Label7.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label7.Name = "Label7"
        Me.Label7.Size = New System.Drawing.Size(19, 15)
        Me.Label7.TabIndex = 9
        Me.Label7.Text = "(-)"
        '
        'Label10
        '
        Me.Label10.AutoSize = True
        Me.Label10.Location = New System.Drawing.Point(282, 82)
        Me.Label10.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label10.Name = "Label10"
        Me.Label10.Size = New System.Drawing.Size(19, 15)
        Me.Label10.TabIndex = 6
        Me.Label10.Text = "(-)"
        '
        'Label9
        '
        Me.Label9.AutoSize = True
        Me.Label9.Location = New System.Drawing.Point(281, 168)
        Me.Label9.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label9.Name = "Label9"
        Me.Label9.Size = New System.Drawing.Size(19, 15)
        Me.Label9.TabIndex = 15
        Me.Label9.Text = "(-)"
        '
        'Label6
        '
        Me.Label6.AutoSize = True
        Me.Label6.Location = New System.Drawing.Point(281, 140)
        Me.Label6.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label6.Name = "Label6"
        Me.Label6.Size = New System.Drawing.Size(19, 15)
        Me.Label6.TabIndex = 12
        Me.Label6.Text = "(-)"
        '
        'Label5
        '
        Me.Label5.AutoSize = True
        Me.Label5.Location = New System.Drawing.Point(282, 52)
        Me.Label5.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label5.Name = "Label5"
        Me.Label5.Size = New System.Drawing.Size(19, 15)
        Me.Label5.TabIndex = 3
        Me.Label5.Text = "(-)"
        '
        'uccIRAContrib_C
        '
        Me.uccIRAContrib_C.BackColor = System.Drawing.Color.Transparent
        Me.uccIRAContrib_C.Location = New System.Drawing.Point(302, 106)
        Me.uccIRAContrib_C.Name = "uccIRAContrib_C"
        Me.uccIRAContrib_C.ShowCalc = False
        Me.uccIRAContrib_C.ShowHelp = True
        Me.uccIRAContrib_C.Size = New System.Drawing.Size(128, 32)
        Me.uccIRAContrib_C.TabIndex = 10
        '
        'uccIRAContrib_NC
        '
        Me.uccIRAContrib_NC.BackColor = System.Drawing.Color.Transparent
        Me.uccIRAContrib_NC.Location = New System.Drawing.Point(442, 106)
        Me.uccIRAContrib_NC.Name = "uccIRAContrib_NC"
        Me.uccIRAContrib_NC.ShowCalc = False
        Me.uccIRAContrib_NC.ShowHelp = True
        Me.uccIRAContrib_NC.Size = New System.Drawing.Size(128, 32)
        Me.uccIRAContrib_NC.TabIndex = 20
        '
        'uneSelfEmploymentTax_NC
        '
        Appearance13.BackColor = System.Drawing.Color.Red
        Appearance13.BackColorDisabled = System.Drawing.Color.Red
        Appearance13.FontData.BoldAsString = "False"
        Appearance13.FontData.Name = "Courier New"
        Appearance13.ForeColorDisabled = System.Drawing.Color.White
        Me.uneSelfEmploymentTax_NC.Appearance = Appearance13
        Me.uneSelfEmploymentTax_NC.BackColor = System.Drawing.Color.Red
        Me.uneSelfEmploymentTax_NC.Enabled = False
        Me.uneSelfEmploymentTax_NC.Font = New System.Drawing.Font("Courier New", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.uneSelfEmploymentTax_NC.FormatString = "#,##0;-#,##0"
        Me.uneSelfEmploymentTax_NC.Location = New System.Drawing.Point(468, 79)
        Me.uneSelfEmploymentTax_NC.MaskInput = "-nnn,nnn,nnn"
        Me.uneSelfEmploymentTax_NC.Name = "uneSelfEmploymentTax_NC"
        Me.uneSelfEmploymentTax_NC.Nullable = True
        Me.uneSelfEmploymentTax_NC.PromptChar = Global.Microsoft.VisualBasic.ChrW(32)
        Me.uneSelfEmploymentTax_NC.Size = New System.Drawing.Size(80, 23)
        Me.uneSelfEmploymentTax_NC.SpinButtonAlignment = Infragistics.Win.ButtonAlignment.Left
        Me.uneSelfEmploymentTax_NC.TabIndex = 19
        Me.uneSelfEmploymentTax_NC.TabNavigation = Infragistics.Win.UltraWinMaskedEdit.MaskedEditTabNavigation.NextControl
        Me.uneSelfEmploymentTax_NC.Value = Nothing
        '
        'uneSelfEmploymentTax_C
        '
        Appearance14.BackColor = System.Drawing.Color.Red
        Appearance14.BackColorDisabled = System.Drawing.Color.Red
        Appearance14.FontData.BoldAsString = "False"
        Appearance14.FontData.Name = "Courier New"
        Appearance14.ForeColorDisabled = System.Drawing.Color.White
        Me.uneSelfEmploymentTax_C.Appearance = Appearance14
        Me.uneSelfEmploymentTax_C.BackColor = System.Drawing.Color.Red
        Me.uneSelfEmploymentTax_C.Enabled = False
        Me.uneSelfEmploymentTax_C.Font = New System.Drawing.Font("Courier New", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.uneSelfEmploymentTax_C.FormatString = "#,##0;-#,##0"
        Me.uneSelfEmploymentTax_C.Location = New System.Drawing.Point(328, 79)
        Me.uneSelfEmploymentTax_C.MaskInput = "-nnn,nnn,nnn"
        Me.uneSelfEmploymentTax_C.Name = "uneSelfEmploymentTax_C"
        Me.uneSelfEmploymentTax_C.Nullable = True
        Me.uneSelfEmploymentTax_C.PromptChar = Global.Microsoft.VisualBasic.ChrW(32)
        Me.uneSelfEmploymentTax_C.Size = New System.Drawing.Size(80, 23)
        Me.uneSelfEmploymentTax_C.SpinButtonAlignment = Infragistics.Win.ButtonAlignment.Left
        Me.uneSelfEmploymentTax_C.TabIndex = 7
        Me.uneSelfEmploymentTax_C.TabNavigation = Infragistics.Win.UltraWinMaskedEdit.MaskedEditTabNavigation.NextControl
        Me.uneSelfEmploymentTax_C.Value = Nothing
        '
        'uneGrossTaxableIncome_NC
        '
        Appearance15.BackColor = System.Drawing.Color.Red
        Appearance15.BackColorDisabled = System.Drawing.Color.Red
        Appearance15.FontData.BoldAsString = "False"
        Appearance15.FontData.Name = "Courier New"
        Appearance15.ForeColorDisabled = System.Drawing.Color.White
        Me.uneGrossTaxableIncome_NC.Appearance = Appearance15
        Me.uneGrossTaxableIncome_NC.BackColor = System.Drawing.Color.Red
        Me.uneGrossTaxableIncome_NC.Enabled = False
        Me.uneGrossTaxableIncome_NC.Font = New System.Drawing.Font("Courier New", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.uneGrossTaxableIncome_NC.FormatString = "#,##0;-#,##0"
        Me.uneGrossTaxableIncome_NC.Location = New System.Drawing.Point(467, 17)
        Me.uneGrossTaxableIncome_NC.MaskInput = "-nnn,nnn,nnn"
        Me.uneGrossTaxableIncome_NC.Name = "uneGrossTaxableIncome_NC"
        Me.uneGrossTaxableIncome_NC.Nullable = True
        Me.uneGrossTaxableIncome_NC.PromptChar = Global.Microsoft.VisualBasic.ChrW(32)
        Me.uneGrossTaxableIncome_NC.Size = New System.Drawing.Size(80, 23)
        Me.uneGrossTaxableIncome_NC.SpinButtonAlignment = Infragistics.Win.ButtonAlignment.Left
        Me.uneGrossTaxableIncome_NC.TabIndex = 17
        Me.uneGrossTaxableIncome_NC.TabNavigation = Infragistics.Win.UltraWinMaskedEdit.MaskedEditTabNavigation.NextControl
        Me.uneGrossTaxableIncome_NC.Value = Nothing
        '
        'uneGrossTaxableIncome_C
        '
        Appearance16.BackColor = System.Drawing.Color.Red
        Appearance16.BackColorDisabled = System.Drawing.Color.Red
        Appearance16.FontData.BoldAsString = "False"
        Appearance16.FontData.Name = "Courier New"
        Appearance16.ForeColorDisabled = System.Drawing.Color.White
        Me.uneGrossTaxableIncome_C.Appearance = Appearance16
        Me.uneGrossTaxableIncome_C.BackColor = System.Drawing.Color.Red
        Me.uneGrossTaxableIncome_C.Enabled = False
        Me.uneGrossTaxableIncome_C.Font = New System.Drawing.Font("Courier New", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.uneGrossTaxableIncome_C.FormatString = "#,##0;-#,##0"
        Me.uneGrossTaxableIncome_C.Location = New System.Drawing.Point(327, 17)
        Me.uneGrossTaxableIncome_C.MaskInput = "-nnn,nnn,nnn"
        Me.uneGrossTaxableIncome_C.Name = "uneGrossTaxableIncome_C"
        Me.uneGrossTaxableIncome_C.Nullable = True
        Me.uneGrossTaxableIncome_C.PromptChar = Global.Microsoft.VisualBasic.ChrW(32)
        Me.uneGrossTaxableIncome_C.Size = New System.Drawing.Size(80, 23)
        Me.uneGrossTaxableIncome_C.SpinButtonAlignment = Infragistics.Win.ButtonAlignment.Left
        Me.uneGrossTaxableIncome_C.TabIndex = 1
        Me.uneGrossTaxableIncome_C.TabNavigation = Infragistics.Win.UltraWinMaskedEdit.MaskedEditTabNavigation.NextControl
        Me.uneGrossTaxableIncome_C.Value = Nothing
        '
        'Label3
        '
        Me.Label3.AutoSize = True
        Me.Label3.Location = New System.Drawing.Point(7, 21)
        Me.Label3.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(134, 15)
        Me.Label3.TabIndex = 0
        Me.Label3.Text = "Gross Taxable Income"
        '
        'Panel1
        '
        Me.Panel1.Controls.Add(Me.Label13)
        Me.Panel1.Controls.Add(Me.uneNumChildrenInChildCare_C)
        Me.Panel1.Controls.Add(Me.pnlHeading)
        Me.Panel1.Controls.Add(Me.uccCCC_C)
        Me.Panel1.Controls.Add(Me.uccCCC_NC)
        Me.Panel1.Controls.Add(Me.uneNumChildrenInChildCare_NC)
        Me.Panel1.Controls.Add(Me.GroupBox1)
        Me.Panel1.Controls.Add(Me.grpTaxMethod)
        Me.Panel1.Controls.Add(Me.Label2)
        Me.Panel1.Controls.Add(Me.uneAdjGrossInc_NC)
        Me.Panel1.Controls.Add(Me.Label11)
        Me.Panel1.Controls.Add(Me.uneAdjGrossInc_C)
        Me.Panel1.Location = New System.Drawing.Point(8, 4)
        Me.Panel1.Name = "Panel1"
        Me.Panel1.Size = New System.Drawing.Size(580, 481)
        Me.Panel1.TabIndex = 0
        '
        'Label13
        '
        Me.Label13.AutoSize = True
        Me.Label13.Location = New System.Drawing.Point(10, 67)
        Me.Label13.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label13.Name = "Label13"
        Me.Label13.Size = New System.Drawing.Size(94, 15)
        Me.Label13.TabIndex = 5
        Me.Label13.Text = "Child Care Cost"
        '
        'uneNumChildrenInChildCare_C
        '
        Appearance17.BackColor = System.Drawing.Color.White
        Me.uneNumChildrenInChildCare_C.Appearance = Appearance17
        Me.uneNumChildrenInChildCare_C.BackColor = System.Drawing.Color.White
        Me.uneNumChildrenInChildCare_C.Font = New System.Drawing.Font("Courier New", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.uneNumChildrenInChildCare_C.FormatString = "#,##0;-#,##0"
        Me.uneNumChildrenInChildCare_C.Location = New System.Drawing.Point(350, 32)
        Me.uneNumChildrenInChildCare_C.MaskInput = "nnn"
        Me.uneNumChildrenInChildCare_C.Name = "uneNumChildrenInChildCare_C"
        Me.uneNumChildrenInChildCare_C.Nullable = True
        Me.uneNumChildrenInChildCare_C.PromptChar = Global.Microsoft.VisualBasic.ChrW(32)
        Me.uneNumChildrenInChildCare_C.Size = New System.Drawing.Size(40, 23)
        Me.uneNumChildrenInChildCare_C.SpinButtonAlignment = Infragistics.Win.ButtonAlignment.Left
        Me.uneNumChildrenInChildCare_C.TabIndex = 3
        Me.uneNumChildrenInChildCare_C.TabNavigation = Infragistics.Win.UltraWinMaskedEdit.MaskedEditTabNavigation.NextControl
        Me.uneNumChildrenInChildCare_C.Value = Nothing
        '
        'uccCCC_C
        '
        Me.uccCCC_C.BackColor = System.Drawing.Color.Transparent
        Me.uccCCC_C.Location = New System.Drawing.Point(306, 63)
        Me.uccCCC_C.Name = "uccCCC_C"
        Me.uccCCC_C.ShowCalc = False
        Me.uccCCC_C.ShowHelp = True
        Me.uccCCC_C.Size = New System.Drawing.Size(128, 28)
        Me.uccCCC_C.TabIndex = 6
        '
        'uccCCC_NC
        '
        Me.uccCCC_NC.BackColor = System.Drawing.Color.Transparent
        Me.uccCCC_NC.Location = New System.Drawing.Point(446, 61)
        Me.uccCCC_NC.Name = "uccCCC_NC"
        Me.uccCCC_NC.ShowCalc = False
        Me.uccCCC_NC.ShowHelp = True
        Me.uccCCC_NC.Size = New System.Drawing.Size(128, 27)
        Me.uccCCC_NC.TabIndex = 7
        '
        'uneNumChildrenInChildCare_NC
        '
        Appearance18.BackColor = System.Drawing.Color.White
        Me.uneNumChildrenInChildCare_NC.Appearance = Appearance18
        Me.uneNumChildrenInChildCare_NC.BackColor = System.Drawing.Color.White
        Me.uneNumChildrenInChildCare_NC.Font = New System.Drawing.Font("Courier New", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.uneNumChildrenInChildCare_NC.FormatString = "#,##0;-#,##0"
        Me.uneNumChildrenInChildCare_NC.Location = New System.Drawing.Point(488, 32)
        Me.uneNumChildrenInChildCare_NC.MaskInput = "nnn"
        Me.uneNumChildrenInChildCare_NC.Name = "uneNumChildrenInChildCare_NC"
        Me.uneNumChildrenInChildCare_NC.Nullable = True
        Me.uneNumChildrenInChildCare_NC.PromptChar = Global.Microsoft.VisualBasic.ChrW(32)
        Me.uneNumChildrenInChildCare_NC.Size = New System.Drawing.Size(42, 23)
        Me.uneNumChildrenInChildCare_NC.SpinButtonAlignment = Infragistics.Win.ButtonAlignment.Left
        Me.uneNumChildrenInChildCare_NC.TabIndex = 4
        Me.uneNumChildrenInChildCare_NC.TabNavigation = Infragistics.Win.UltraWinMaskedEdit.MaskedEditTabNavigation.NextControl
        Me.uneNumChildrenInChildCare_NC.Value = Nothing
        '
        'GroupBox1
        '
        Me.GroupBox1.Controls.Add(Me.Label18)
        Me.GroupBox1.Controls.Add(Me.Label21)
        Me.GroupBox1.Controls.Add(Me.Label20)
        Me.GroupBox1.Controls.Add(Me.Label12)
        Me.GroupBox1.Controls.Add(Me.Label19)
        Me.GroupBox1.Controls.Add(Me.uccChildCareCost_C)
        Me.GroupBox1.Controls.Add(Me.uccChildCareCost_NC)
        Me.GroupBox1.Controls.Add(Me.uneTotal)
        Me.GroupBox1.Controls.Add(Me.uneWeeklyChildCareCost_NC)
        Me.GroupBox1.Controls.Add(Me.uneWeeklyChildCareCost_C)
        Me.GroupBox1.Controls.Add(Me.uneAnnualChildCareCost_NC)
        Me.GroupBox1.Controls.Add(Me.uneAnnualChildCareCost_C)
        Me.GroupBox1.Controls.Add(Me.uneTaxCredit_NC)
        Me.GroupBox1.Controls.Add(Me.uneTaxCredit_C)
        Me.GroupBox1.Location = New System.Drawing.Point(4, 312)
        Me.GroupBox1.Name = "GroupBox1"
        Me.GroupBox1.Size = New System.Drawing.Size(571, 163)
        Me.GroupBox1.TabIndex = 12
        Me.GroupBox1.TabStop = False
        Me.GroupBox1.Text = "Net Child Care Cost "
        '
        'Label18
        '
        Me.Label18.AutoSize = True
        Me.Label18.Location = New System.Drawing.Point(6, 18)
        Me.Label18.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label18.Name = "Label18"
        Me.Label18.Size = New System.Drawing.Size(94, 15)
        Me.Label18.TabIndex = 0
        Me.Label18.Text = "Child Care Cost"
        '
        'Label21
        '
        Me.Label21.AutoSize = True
        Me.Label21.Location = New System.Drawing.Point(6, 106)
        Me.Label21.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label21.Name = "Label21"
        Me.Label21.Size = New System.Drawing.Size(161, 15)
        Me.Label21.TabIndex = 6
        Me.Label21.Text = "Net Weekly Child Care Cost"
        '
        'Label20
        '
        Me.Label20.AutoSize = True
        Me.Label20.Location = New System.Drawing.Point(6, 77)
        Me.Label20.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label20.Name = "Label20"
        Me.Label20.Size = New System.Drawing.Size(158, 15)
        Me.Label20.TabIndex = 4
        Me.Label20.Text = "Net Annual Child Care Cost"
        '
        'Label12
        '
        Me.Label12.AutoSize = True
        Me.Label12.Location = New System.Drawing.Point(358, 136)
        Me.Label12.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label12.Name = "Label12"
        Me.Label12.Size = New System.Drawing.Size(35, 15)
        Me.Label12.TabIndex = 12
        Me.Label12.Text = "Total"
        '
        'Label19
        '
        Me.Label19.AutoSize = True
        Me.Label19.Location = New System.Drawing.Point(6, 48)
        Me.Label19.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label19.Name = "Label19"
        Me.Label19.Size = New System.Drawing.Size(65, 15)
        Me.Label19.TabIndex = 2
        Me.Label19.Text = "Tax Credit"
        '
        'uccChildCareCost_C
        '
        Me.uccChildCareCost_C.BackColor = System.Drawing.Color.Transparent
        Me.uccChildCareCost_C.Location = New System.Drawing.Point(302, 13)
        Me.uccChildCareCost_C.Name = "uccChildCareCost_C"
        Me.uccChildCareCost_C.ShowCalc = False
        Me.uccChildCareCost_C.ShowHelp = True
        Me.uccChildCareCost_C.Size = New System.Drawing.Size(128, 32)
        Me.uccChildCareCost_C.TabIndex = 1
        '
        'uccChildCareCost_NC
        '
        Me.uccChildCareCost_NC.BackColor = System.Drawing.Color.Transparent
        Me.uccChildCareCost_NC.Location = New System.Drawing.Point(442, 13)
        Me.uccChildCareCost_NC.Name = "uccChildCareCost_NC"
        Me.uccChildCareCost_NC.ShowCalc = False
        Me.uccChildCareCost_NC.ShowHelp = True
        Me.uccChildCareCost_NC.Size = New System.Drawing.Size(128, 32)
        Me.uccChildCareCost_NC.TabIndex = 8
        '
        'uneTotal
        '
        Appearance22.BackColor = System.Drawing.Color.Red
        Appearance22.BackColorDisabled = System.Drawing.Color.Red
        Appearance22.FontData.BoldAsString = "False"
        Appearance22.FontData.Name = "Courier New"
        Appearance22.ForeColorDisabled = System.Drawing.Color.White
        Me.uneTotal.Appearance = Appearance22
        Me.uneTotal.BackColor = System.Drawing.Color.Red
        Me.uneTotal.Enabled = False
        Me.uneTotal.Font = New System.Drawing.Font("Courier New", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.uneTotal.FormatString = "#,##0;-#,##0"
        Me.uneTotal.Location = New System.Drawing.Point(399, 132)
        Me.uneTotal.MaskInput = "-nnn,nnn,nnn"
        Me.uneTotal.Name = "uneTotal"
        Me.uneTotal.Nullable = True
        Me.uneTotal.PromptChar = Global.Microsoft.VisualBasic.ChrW(32)
        Me.uneTotal.Size = New System.Drawing.Size(80, 23)
        Me.uneTotal.SpinButtonAlignment = Infragistics.Win.ButtonAlignment.Left
        Me.uneTotal.TabIndex = 13
        Me.uneTotal.TabNavigation = Infragistics.Win.UltraWinMaskedEdit.MaskedEditTabNavigation.NextControl
        Me.uneTotal.Value = Nothing
        '
        'uneWeeklyChildCareCost_NC
        '
        Appearance19.BackColor = System.Drawing.Color.Red
        Appearance19.BackColorDisabled = System.Drawing.Color.Red
        Appearance19.FontData.BoldAsString = "False"
        Appearance19.FontData.Name = "Courier New"
        Appearance19.ForeColorDisabled = System.Drawing.Color.White
        Me.uneWeeklyChildCareCost_NC.Appearance = Appearance19
        Me.uneWeeklyChildCareCost_NC.BackColor = System.Drawing.Color.Red
        Me.uneWeeklyChildCareCost_NC.Enabled = False
        Me.uneWeeklyChildCareCost_NC.Font = New System.Drawing.Font("Courier New", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.uneWeeklyChildCareCost_NC.FormatString = "#,##0;-#,##0"
        Me.uneWeeklyChildCareCost_NC.Location = New System.Drawing.Point(468, 103)
        Me.uneWeeklyChildCareCost_NC.MaskInput = "-nnn,nnn,nnn"
        Me.uneWeeklyChildCareCost_NC.Name = "uneWeeklyChildCareCost_NC"
        Me.uneWeeklyChildCareCost_NC.Nullable = True
        Me.uneWeeklyChildCareCost_NC.PromptChar = Global.Microsoft.VisualBasic.ChrW(32)
        Me.uneWeeklyChildCareCost_NC.Size = New System.Drawing.Size(80, 23)
        Me.uneWeeklyChildCareCost_NC.SpinButtonAlignment = Infragistics.Win.ButtonAlignment.Left
        Me.uneWeeklyChildCareCost_NC.TabIndex = 11
        Me.uneWeeklyChildCareCost_NC.TabNavigation = Infragistics.Win.UltraWinMaskedEdit.MaskedEditTabNavigation.NextControl
        Me.uneWeeklyChildCareCost_NC.Value = Nothing
        '
        'uneWeeklyChildCareCost_C
        '
        Appearance20.BackColor = System.Drawing.Color.Red
        Appearance20.BackColorDisabled = System.Drawing.Color.Red
        Appearance20.FontData.BoldAsString = "False"
        Appearance20.FontData.Name = "Courier New"
        Appearance20.ForeColorDisabled = System.Drawing.Color.White
        Me.uneWeeklyChildCareCost_C.Appearance = Appearance20
        Me.uneWeeklyChildCareCost_C.BackColor = System.Drawing.Color.Red
        Me.uneWeeklyChildCareCost_C.Enabled = False
        Me.uneWeeklyChildCareCost_C.Font = New System.Drawing.Font("Courier New", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.uneWeeklyChildCareCost_C.FormatString = "#,##0;-#,##0"
        Me.uneWeeklyChildCareCost_C.Location = New System.Drawing.Point(328, 103)
        Me.uneWeeklyChildCareCost_C.MaskInput = "-nnn,nnn,nnn"
        Me.uneWeeklyChildCareCost_C.Name = "uneWeeklyChildCareCost_C"
        Me.uneWeeklyChildCareCost_C.Nullable = True
        Me.uneWeeklyChildCareCost_C.PromptChar = Global.Microsoft.VisualBasic.ChrW(32)
        Me.uneWeeklyChildCareCost_C.Size = New System.Drawing.Size(80, 23)
        Me.uneWeeklyChildCareCost_C.SpinButtonAlignment = Infragistics.Win.ButtonAlignment.Left
        Me.uneWeeklyChildCareCost_C.TabIndex = 7
        Me.uneWeeklyChildCareCost_C.TabNavigation = Infragistics.Win.UltraWinMaskedEdit.MaskedEditTabNavigation.NextControl
        Me.uneWeeklyChildCareCost_C.Value = Nothing
        '
        'uneAnnualChildCareCost_NC
        '
        Appearance21.BackColor = System.Drawing.Color.Red
        Appearance21.BackColorDisabled = System.Drawing.Color.Red
        Appearance21.FontData.BoldAsString = "False"
        Appearance21.FontData.Name = "Courier New"
        Appearance21.ForeColorDisabled = System.Drawing.Color.White
        Me.uneAnnualChildCareCost_NC.Appearance = Appearance21
        Me.uneAnnualChildCareCost_NC.BackColor = System.Drawing.Color.Red
        Me.uneAnnualChildCareCost_NC.Enabled = False
        Me.uneAnnualChildCareCost_NC.Font = New System.Drawing.Font("Courier New", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.uneAnnualChildCareCost_NC.FormatString = "#,##0;-#,##0"
        Me.uneAnnualChildCareCost_NC.Location = New System.Drawing.Point(468, 74)
        Me.uneAnnualChildCareCost_NC.MaskInput = "-nnn,nnn,nnn"
        Me.uneAnnualChildCareCost_NC.Name = "uneAnnualChildCareCost_NC"
        Me.uneAnnualChildCareCost_NC.Nullable = True
        Me.uneAnnualChildCareCost_NC.PromptChar = Global.Microsoft.VisualBasic.ChrW(32)
        Me.uneAnnualChildCareCost_NC.Size = New System.Drawing.Size(80, 23)
        Me.uneAnnualChildCareCost_NC.SpinButtonAlignment = Infragistics.Win.ButtonAlignment.Left
        Me.uneAnnualChildCareCost_NC.TabIndex = 10
        Me.uneAnnualChildCareCost_NC.TabNavigation = Infragistics.Win.UltraWinMaskedEdit.MaskedEditTabNavigation.NextControl
        Me.uneAnnualChildCareCost_NC.Value = Nothing
        '
        'uneAnnualChildCareCost_C
        '
        Appearance23.BackColor = System.Drawing.Color.Red
        Appearance23.BackColorDisabled = System.Drawing.Color.Red
        Appearance23.FontData.BoldAsString = "False"
        Appearance23.FontData.Name = "Courier New"
        Appearance23.ForeColorDisabled = System.Drawing.Color.White
        Me.uneAnnualChildCareCost_C.Appearance = Appearance23
        Me.uneAnnualChildCareCost_C.BackColor = System.Drawing.Color.Red
        Me.uneAnnualChildCareCost_C.Enabled = False
        Me.uneAnnualChildCareCost_C.Font = New System.Drawing.Font("Courier New", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.uneAnnualChildCareCost_C.FormatString = "#,##0;-#,##0"
        Me.uneAnnualChildCareCost_C.Location = New System.Drawing.Point(328, 74)
        Me.uneAnnualChildCareCost_C.MaskInput = "-nnn,nnn,nnn"
        Me.uneAnnualChildCareCost_C.Name = "uneAnnualChildCareCost_C"
        Me.uneAnnualChildCareCost_C.Nullable = True
        Me.uneAnnualChildCareCost_C.PromptChar = Global.Microsoft.VisualBasic.ChrW(32)
        Me.uneAnnualChildCareCost_C.Size = New System.Drawing.Size(80, 23)
        Me.uneAnnualChildCareCost_C.SpinButtonAlignment = Infragistics.Win.ButtonAlignment.Left
        Me.uneAnnualChildCareCost_C.TabIndex = 5
        Me.uneAnnualChildCareCost_C.TabNavigation = Infragistics.Win.UltraWinMaskedEdit.MaskedEditTabNavigation.NextControl
        Me.uneAnnualChildCareCost_C.Value = Nothing
        '
        'uneTaxCredit_NC
        '
        Appearance24.BackColor = System.Drawing.Color.Red
        Appearance24.BackColorDisabled = System.Drawing.Color.Red
        Appearance24.FontData.BoldAsString = "False"
        Appearance24.FontData.Name = "Courier New"
        Appearance24.ForeColorDisabled = System.Drawing.Color.White
        Me.uneTaxCredit_NC.Appearance = Appearance24
        Me.uneTaxCredit_NC.BackColor = System.Drawing.Color.Red
        Me.uneTaxCredit_NC.Enabled = False
        Me.uneTaxCredit_NC.Font = New System.Drawing.Font("Courier New", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.uneTaxCredit_NC.FormatString = "#,##0;-#,##0"
        Me.uneTaxCredit_NC.Location = New System.Drawing.Point(468, 45)
        Me.uneTaxCredit_NC.MaskInput = "-nnn,nnn,nnn"
        Me.uneTaxCredit_NC.Name = "uneTaxCredit_NC"
        Me.uneTaxCredit_NC.Nullable = True
        Me.uneTaxCredit_NC.PromptChar = Global.Microsoft.VisualBasic.ChrW(32)
        Me.uneTaxCredit_NC.Size = New System.Drawing.Size(80, 23)
        Me.uneTaxCredit_NC.SpinButtonAlignment = Infragistics.Win.ButtonAlignment.Left
        Me.uneTaxCredit_NC.TabIndex = 9
        Me.uneTaxCredit_NC.TabNavigation = Infragistics.Win.UltraWinMaskedEdit.MaskedEditTabNavigation.NextControl
        Me.uneTaxCredit_NC.Value = Nothing
        '
        'uneTaxCredit_C
        '
        Appearance25.BackColor = System.Drawing.Color.Red
        Appearance25.BackColorDisabled = System.Drawing.Color.Red
        Appearance25.FontData.BoldAsString = "False"
        Appearance25.FontData.Name = "Courier New"
        Appearance25.ForeColorDisabled = System.Drawing.Color.White
        Me.uneTaxCredit_C.Appearance = Appearance25
        Me.uneTaxCredit_C.BackColor = System.Drawing.Color.Red
        Me.uneTaxCredit_C.Enabled = False
        Me.uneTaxCredit_C.Font = New System.Drawing.Font("Courier New", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.uneTaxCredit_C.FormatString = "#,##0;-#,##0"
        Me.uneTaxCredit_C.Location = New System.Drawing.Point(328, 45)
        Me.uneTaxCredit_C.MaskInput = "-nnn,nnn,nnn"
        Me.uneTaxCredit_C.Name = "uneTaxCredit_C"
        Me.uneTaxCredit_C.Nullable = True
        Me.uneTaxCredit_C.PromptChar = Global.Microsoft.VisualBasic.ChrW(32)
        Me.uneTaxCredit_C.Size = New System.Drawing.Size(80, 23)
        Me.uneTaxCredit_C.SpinButtonAlignment = Infragistics.Win.ButtonAlignment.Left
        Me.uneTaxCredit_C.TabIndex = 3
        Me.uneTaxCredit_C.TabNavigation = Infragistics.Win.UltraWinMaskedEdit.MaskedEditTabNavigation.NextControl
        Me.uneTaxCredit_C.Value = Nothing
        '
        'Label2
        '
        Me.Label2.AutoSize = True
        Me.Label2.Location = New System.Drawing.Point(11, 34)
        Me.Label2.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(166, 15)
        Me.Label2.TabIndex = 2
        Me.Label2.Text = "No. of Children in Child Care "
        '
        'uneAdjGrossInc_NC
        '
        Appearance26.BackColor = System.Drawing.Color.Red
        Appearance26.BackColorDisabled = System.Drawing.Color.Red
        Appearance26.FontData.BoldAsString = "False"
        Appearance26.FontData.Name = "Courier New"
        Appearance26.ForeColorDisabled = System.Drawing.Color.White
        Me.uneAdjGrossInc_NC.Appearance = Appearance26
        Me.uneAdjGrossInc_NC.BackColor = System.Drawing.Color.Red
        Me.uneAdjGrossInc_NC.Enabled = False
        Me.uneAdjGrossInc_NC.Font = New System.Drawing.Font("Courier New", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.uneAdjGrossInc_NC.FormatString = "#,##0;-#,##0"
        Me.uneAdjGrossInc_NC.Location = New System.Drawing.Point(473, 291)
        Me.uneAdjGrossInc_NC.MaskInput = "-nnn,nnn,nnn"
        Me.uneAdjGrossInc_NC.Name = "uneAdjGrossInc_NC"
        Me.uneAdjGrossInc_NC.Nullable = True
        Me.uneAdjGrossInc_NC.PromptChar = Global.Microsoft.VisualBasic.ChrW(32)
        Me.uneAdjGrossInc_NC.Size = New System.Drawing.Size(80, 23)
        Me.uneAdjGrossInc_NC.SpinButtonAlignment = Infragistics.Win.ButtonAlignment.Left
        Me.uneAdjGrossInc_NC.TabIndex = 11
        Me.uneAdjGrossInc_NC.TabNavigation = Infragistics.Win.UltraWinMaskedEdit.MaskedEditTabNavigation.NextControl
        Me.uneAdjGrossInc_NC.Value = Nothing
        '
        'Label11
        '
        Me.Label11.AutoSize = True
        Me.Label11.Location = New System.Drawing.Point(10, 291)
        Me.Label11.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label11.Name = "Label11"
        Me.Label11.Size = New System.Drawing.Size(139, 15)
        Me.Label11.TabIndex = 9
        Me.Label11.Text = "Adjusted Gross Income"
        '
        'uneAdjGrossInc_C
        '
        Appearance27.BackColor = System.Drawing.Color.Red
        Appearance27.BackColorDisabled = System.Drawing.Color.Red
        Appearance27.FontData.BoldAsString = "False"
        Appearance27.FontData.Name = "Courier New"
        Appearance27.ForeColorDisabled = System.Drawing.Color.White
        Me.uneAdjGrossInc_C.Appearance = Appearance27
        Me.uneAdjGrossInc_C.BackColor = System.Drawing.Color.Red
        Me.uneAdjGrossInc_C.Enabled = False
        Me.uneAdjGrossInc_C.Font = New System.Drawing.Font("Courier New", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.uneAdjGrossInc_C.FormatString = "#,##0;-#,##0"
        Me.uneAdjGrossInc_C.Location = New System.Drawing.Point(333, 291)
        Me.uneAdjGrossInc_C.MaskInput = "-nnn,nnn,nnn"
        Me.uneAdjGrossInc_C.Name = "uneAdjGrossInc_C"
        Me.uneAdjGrossInc_C.Nullable = True
        Me.uneAdjGrossInc_C.PromptChar = Global.Microsoft.VisualBasic.ChrW(32)
        Me.uneAdjGrossInc_C.Size = New System.Drawing.Size(80, 23)
        Me.uneAdjGrossInc_C.SpinButtonAlignment = Infragistics.Win.ButtonAlignment.Left
        Me.uneAdjGrossInc_C.TabIndex = 10
        Me.uneAdjGrossInc_C.TabNavigation = Infragistics.Win.UltraWinMaskedEdit.MaskedEditTabNavigation.NextControl
        Me.uneAdjGrossInc_C.Value = Nothing
        '
        'Panel2
        '
        Me.Panel2.Controls.Add(Me.btnClose)
        Me.Panel2.Location = New System.Drawing.Point(8, 488)
        Me.Panel2.Name = "Panel2"
        Me.Panel2.Size = New System.Drawing.Size(580, 37)
        Me.Panel2.TabIndex = 1
        '
        'btnClose
        '
        Me.btnClose.Location = New System.Drawing.Point(500, 5)
        Me.btnClose.Name = "btnClose"
        Me.btnClose.Size = New System.Drawing.Size(75, 23)
        Me.btnClose.TabIndex = 0
        Me.btnClose.Text = "&Close"
        Me.btnClose.UseVisualStyleBackColor = True
        '
        'frmChildCare
        '
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.None
        Me.AutoScroll = True
        Me.ClientSize = New System.Drawing.Size(599, 526)
        Me.Controls.Add(Me.Panel2)
        Me.Controls.Add(Me.Panel1)
        Me.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedDialog
        Me.MinimizeBox = False
        Me.Name = "frmChildCare"
        Me.ShowIcon = False
        Me.ShowInTaskbar = False
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterParent
        Me.Text = "Child Care"
        Me.pnlHeading.ResumeLayout(False)
        Me.pnlHeading.PerformLayout()
        Me.grpTaxMethod.ResumeLayout(False)
        Me.grpTaxMethod.PerformLayout()
        CType(Me.uneSelfEmploymentTax_NC, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.uneSelfEmploymentTax_C, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.uneGrossTaxableIncome_NC, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.uneGrossTaxableIncome_C, System.ComponentModel.ISupportInitialize).EndInit()
        Me.Panel1.ResumeLayout(False)
        Me.Panel1.PerformLayout()
        CType(Me.uneNumChildrenInChildCare_C, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.uneNumChildrenInChildCare_NC, System.ComponentModel.ISupportInitialize).EndInit()
        Me.GroupBox1.ResumeLayout(False)
        Me.GroupBox1.PerformLayout()
        CType(Me.uneTotal, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.uneWeeklyChildCareCost_NC, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.uneWeeklyChildCareCost_C, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.uneAnnualChildCareCost_NC, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.uneAnnualChildCareCost_C, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.uneTaxCredit_NC, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.uneTaxCredit_C, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.uneAdjGrossInc_NC, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.uneAdjGrossInc_C, System.ComponentModel.ISupportInitialize).EndInit()
        Me.Panel2.ResumeLayout(False)
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents pnlHeading As System.Windows.Forms.Panel
    Friend WithEvents lblNonCustodial As System.Windows.Forms.Label
    Friend WithEvents lblCustodial As System.Windows.Forms.Label
    Friend WithEvents lblCustodialSep As System.Windows.Forms.Label
    Friend WithEvents lblNonCustodialSep As System.Windows.Forms.Label
    Friend WithEvents lblAllAmountsMustbeWeekly As System.Windows.Forms.Label
    Friend WithEvents grpTaxMethod As System.Windows.Forms.GroupBox
    Friend WithEvents Panel1 As System.Windows.Forms.Panel
    Private WithEvents uneNumChildrenInChildCare_NC As Infragistics.Win.UltraWinEditors.UltraNumericEditor
    Private WithEvents uneNumChildrenInChildCare_C As Infragistics.Win.UltraWinEditors.UltraNumericEditor
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Private WithEvents uneGrossTaxableIncome_NC As Infragistics.Win.UltraWinEditors.UltraNumericEditor
    Private WithEvents uneGrossTaxableIncome_C As Infragistics.Win.UltraWinEditors.UltraNumericEditor
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents lbl1a As System.Windows.Forms.Label
    Friend WithEvents lbl1b As System.Windows.Forms.Label
    Friend WithEvents lbl1c As System.Windows.Forms.Label
    Friend WithEvents uccMovingExp_C As CISCalcAmountCtl.ucCalcAmount
    Friend WithEvents uccMovingExp_NC As CISCalcAmountCtl.ucCalcAmount
    Friend WithEvents uccPenalty_C As CISCalcAmountCtl.ucCalcAmount
    Friend WithEvents uccPenalty_NC As CISCalcAmountCtl.ucCalcAmount
    Friend WithEvents Label7 As System.Windows.Forms.Label
    Friend WithEvents Label6 As System.Windows.Forms.Label
    Friend WithEvents Label5 As System.Windows.Forms.Label
    Friend WithEvents uccIRAContrib_C As CISCalcAmountCtl.ucCalcAmount
    Friend WithEvents uccIRAContrib_NC As CISCalcAmountCtl.ucCalcAmount
    Private WithEvents uneSelfEmploymentTax_NC As Infragistics.Win.UltraWinEditors.UltraNumericEditor
    Private WithEvents uneSelfEmploymentTax_C As Infragistics.Win.UltraWinEditors.UltraNumericEditor
    Friend WithEvents Label8 As System.Windows.Forms.Label
    Friend WithEvents Label4 As System.Windows.Forms.Label
    Friend WithEvents uccHealthInsCost_C As CISCalcAmountCtl.ucCalcAmount
    Friend WithEvents uccHealthInsCost_NC As CISCalcAmountCtl.ucCalcAmount
    Friend WithEvents Label10 As System.Windows.Forms.Label
    Friend WithEvents Label9 As System.Windows.Forms.Label
    Friend WithEvents GroupBox1 As System.Windows.Forms.GroupBox
    Friend WithEvents Label18 As System.Windows.Forms.Label
    Friend WithEvents Label19 As System.Windows.Forms.Label
    Friend WithEvents uccChildCareCost_C As CISCalcAmountCtl.ucCalcAmount
    Friend WithEvents uccChildCareCost_NC As CISCalcAmountCtl.ucCalcAmount
    Private WithEvents uneTaxCredit_NC As Infragistics.Win.UltraWinEditors.UltraNumericEditor
    Private WithEvents uneTaxCredit_C As Infragistics.Win.UltraWinEditors.UltraNumericEditor
    Private WithEvents uneAdjGrossInc_NC As Infragistics.Win.UltraWinEditors.UltraNumericEditor
    Friend WithEvents Label11 As System.Windows.Forms.Label
    Private WithEvents uneAdjGrossInc_C As Infragistics.Win.UltraWinEditors.UltraNumericEditor
    Friend WithEvents Label21 As System.Windows.Forms.Label
    Friend WithEvents Label20 As System.Windows.Forms.Label
    Private WithEvents uneTotal As Infragistics.Win.UltraWinEditors.UltraNumericEditor
    Private WithEvents uneWeeklyChildCareCost_NC As Infragistics.Win.UltraWinEditors.UltraNumericEditor
    Private WithEvents uneWeeklyChildCareCost_C As Infragistics.Win.UltraWinEditors.UltraNumericEditor
    Private WithEvents uneAnnualChildCareCost_NC As Infragistics.Win.UltraWinEditors.UltraNumericEditor
    Private WithEvents uneAnnualChildCareCost_C As Infragistics.Win.UltraWinEditors.UltraNumericEditor
    Friend WithEvents Panel2 As System.Windows.Forms.Panel
    Friend WithEvents btnClose As System.Windows.Forms.Button
    Friend WithEvents Label12 As System.Windows.Forms.Label
    Friend WithEvents Label13 As System.Windows.Forms.Label
    Friend WithEvents uccCCC_C As CISCalcAmountCtl.ucCalcAmount
    Friend WithEvents uccCCC_NC As CISCalcAmountCtl.ucCalcAmount
End Class
End Namespace
