#Region "Imports"

Imports ElbeZa.SupportNY.BO
Imports ElbeZa.SupportNY.CalcAmountCtl
Imports ElbeZa.SupportNY.Common

#End Region

Namespace Controls
<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class ucWsIncome
    Inherits System.Windows.Forms.UserControl

    'UserControl overrides dispose to clean up the component list.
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
        Dim Appearance10 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim Appearance4 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim Appearance3 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim Appearance2 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim Appearance6 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim Appearance8 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim Appearance7 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim Appearance5 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim Appearance1 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim Appearance9 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim Appearance12 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim Appearance11 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Me.Label4 = New System.Windows.Forms.Label
        Me.Label5 = New System.Windows.Forms.Label
        Me.Label13 = New System.Windows.Forms.Label
        Me.Label14 = New System.Windows.Forms.Label
        Me.Label2 = New System.Windows.Forms.Label
        Me.Label12 = New System.Windows.Forms.Label
        Me.Label3 = New System.Windows.Forms.Label
        Me.Label15 = New System.Windows.Forms.Label
        Me.Label20 = New System.Windows.Forms.Label
        Me.Label11 = New System.Windows.Forms.Label
        Me.Label16 = New System.Windows.Forms.Label
        Me.Label21 = New System.Windows.Forms.Label
        Me.Label22 = New System.Windows.Forms.Label
        Me.Label23 = New System.Windows.Forms.Label
        Me.Label9 = New System.Windows.Forms.Label
        Me.Label24 = New System.Windows.Forms.Label
        Me.Label1 = New System.Windows.Forms.Label
        Me.Label18 = New System.Windows.Forms.Label
        Me.Label25 = New System.Windows.Forms.Label
        Me.uneOtherSource_P = New Infragistics.Win.UltraWinEditors.UltraNumericEditor
        Me.uneOtherSource_D = New Infragistics.Win.UltraWinEditors.UltraNumericEditor
        Me.Panel1 = New System.Windows.Forms.Panel
        Me.uneTotMand_P = New Infragistics.Win.UltraWinEditors.UltraNumericEditor
        Me.uneTotMand_D = New Infragistics.Win.UltraWinEditors.UltraNumericEditor
        Me.Label28 = New System.Windows.Forms.Label
        Me.Label17 = New System.Windows.Forms.Label
        Me.Label10 = New System.Windows.Forms.Label
        Me.uneSelfEmp_D = New Infragistics.Win.UltraWinEditors.UltraNumericEditor
        Me.uneSelfEmp_P = New Infragistics.Win.UltraWinEditors.UltraNumericEditor
        Me.uccEnterainment_D = New ElbeZa.SupportNY.CalcAmountCtl.ucCalcAmount
        Me.uccDepreciation_D = New ElbeZa.SupportNY.CalcAmountCtl.ucCalcAmount
        Me.uccFellowship_D = New ElbeZa.SupportNY.CalcAmountCtl.ucCalcAmount
        Me.uccDisabilityIns_D = New ElbeZa.SupportNY.CalcAmountCtl.ucCalcAmount
        Me.uccEnterainment_P = New ElbeZa.SupportNY.CalcAmountCtl.ucCalcAmount
        Me.uccUnEmpMent_D = New ElbeZa.SupportNY.CalcAmountCtl.ucCalcAmount
        Me.uccDepreciation_P = New ElbeZa.SupportNY.CalcAmountCtl.ucCalcAmount
        Me.uccWorkersComp_D = New ElbeZa.SupportNY.CalcAmountCtl.ucCalcAmount
        Me.uccFellowship_P = New ElbeZa.SupportNY.CalcAmountCtl.ucCalcAmount
        Me.uccSSBenefit_D = New ElbeZa.SupportNY.CalcAmountCtl.ucCalcAmount
        Me.uccDisabilityIns_P = New ElbeZa.SupportNY.CalcAmountCtl.ucCalcAmount
        Me.uccAnnuity_D = New ElbeZa.SupportNY.CalcAmountCtl.ucCalcAmount
        Me.uccUnEmpMent_P = New ElbeZa.SupportNY.CalcAmountCtl.ucCalcAmount
        Me.uccPension_D = New ElbeZa.SupportNY.CalcAmountCtl.ucCalcAmount
        Me.uccWorkersComp_P = New ElbeZa.SupportNY.CalcAmountCtl.ucCalcAmount
        Me.uccFormer_D = New ElbeZa.SupportNY.CalcAmountCtl.ucCalcAmount
        Me.uccVeterans_D = New ElbeZa.SupportNY.CalcAmountCtl.ucCalcAmount
        Me.uccSSBenefit_P = New ElbeZa.SupportNY.CalcAmountCtl.ucCalcAmount
        Me.uccDeferredComp_D = New ElbeZa.SupportNY.CalcAmountCtl.ucCalcAmount
        Me.uccAnnuity_P = New ElbeZa.SupportNY.CalcAmountCtl.ucCalcAmount
        Me.uccSalaries_D = New ElbeZa.SupportNY.CalcAmountCtl.ucCalcAmount
        Me.uccInvestment_D = New ElbeZa.SupportNY.CalcAmountCtl.ucCalcAmount
        Me.uccPension_P = New ElbeZa.SupportNY.CalcAmountCtl.ucCalcAmount
        Me.uccFormer_P = New ElbeZa.SupportNY.CalcAmountCtl.ucCalcAmount
        Me.uccVeterans_P = New ElbeZa.SupportNY.CalcAmountCtl.ucCalcAmount
        Me.uccDeferredComp_P = New ElbeZa.SupportNY.CalcAmountCtl.ucCalcAmount
        Me.uccSalaries_P = New ElbeZa.SupportNY.CalcAmountCtl.ucCalcAmount
        Me.uccInvestment_P = New ElbeZa.SupportNY.CalcAmountCtl.ucCalcAmount
        Me.lblNotes = New System.Windows.Forms.Label
        Me.txtNotes = New System.Windows.Forms.TextBox
        Me.uneIncome_Total_D = New Infragistics.Win.UltraWinEditors.UltraNumericEditor
        Me.uneIncome_Total_P = New Infragistics.Win.UltraWinEditors.UltraNumericEditor
        Me.Label33 = New System.Windows.Forms.Label
        Me.uneGrossIncome_D = New Infragistics.Win.UltraWinEditors.UltraNumericEditor
        Me.uneGrossIncome_P = New Infragistics.Win.UltraWinEditors.UltraNumericEditor
        Me.Label7 = New System.Windows.Forms.Label
        Me.pnlHeading = New System.Windows.Forms.Panel
        Me.lblCustodialSep = New System.Windows.Forms.Label
        Me.lblNonCustodialSep = New System.Windows.Forms.Label
        Me.Label19 = New System.Windows.Forms.Label
        Me.lblAllAmountsMustbeWeekly = New System.Windows.Forms.Label
        Me.grpMandatoryIncome = New System.Windows.Forms.GroupBox
        Me.grpNonMandatoryIncome = New System.Windows.Forms.GroupBox
        Me.uneTotNonMand_P = New Infragistics.Win.UltraWinEditors.UltraNumericEditor
        Me.uneTotNonMand_D = New Infragistics.Win.UltraWinEditors.UltraNumericEditor
        Me.Label29 = New System.Windows.Forms.Label
        Me.uccFriendMoney_P = New ElbeZa.SupportNY.CalcAmountCtl.ucCalcAmount
        Me.uccFriendMoney_D = New ElbeZa.SupportNY.CalcAmountCtl.ucCalcAmount
        Me.Label27 = New System.Windows.Forms.Label
        Me.uccFringeBenefit_P = New ElbeZa.SupportNY.CalcAmountCtl.ucCalcAmount
        Me.uccFringeBenefit_D = New ElbeZa.SupportNY.CalcAmountCtl.ucCalcAmount
        Me.Label26 = New System.Windows.Forms.Label
        Me.Label8 = New System.Windows.Forms.Label
        Me.uccEmpBenefit_P = New ElbeZa.SupportNY.CalcAmountCtl.ucCalcAmount
        Me.uccEmpBenefit_D = New ElbeZa.SupportNY.CalcAmountCtl.ucCalcAmount
        Me.Label6 = New System.Windows.Forms.Label
        Me.uccNIPA_P = New ElbeZa.SupportNY.CalcAmountCtl.ucCalcAmount
        Me.uccNIPA_D = New ElbeZa.SupportNY.CalcAmountCtl.ucCalcAmount
        CType(Me.uneOtherSource_P, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.uneOtherSource_D, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.Panel1.SuspendLayout()
        CType(Me.uneTotMand_P, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.uneTotMand_D, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.uneSelfEmp_D, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.uneSelfEmp_P, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.uneIncome_Total_D, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.uneIncome_Total_P, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.uneGrossIncome_D, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.uneGrossIncome_P, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.pnlHeading.SuspendLayout()
        Me.grpMandatoryIncome.SuspendLayout()
        Me.grpNonMandatoryIncome.SuspendLayout()
        CType(Me.uneTotNonMand_P, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.uneTotNonMand_D, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'Label4
        '
        Me.Label4.AutoSize = True
        Me.Label4.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Bold)
        Me.Label4.Location = New System.Drawing.Point(463, 12)
        Me.Label4.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(50, 15)
        Me.Label4.TabIndex = 53
        Me.Label4.Text = "Plaintiff"
        '
        'Label5
        '
        Me.Label5.AutoSize = True
        Me.Label5.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Bold)
        Me.Label5.Location = New System.Drawing.Point(622, 12)
        Me.Label5.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label5.Name = "Label5"
        Me.Label5.Size = New System.Drawing.Size(65, 15)
        Me.Label5.TabIndex = 81
        Me.Label5.Text = "Defendant"
        '
        'Label13
        '
        Me.Label13.AutoSize = True
        Me.Label13.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Bold)
        Me.Label13.Location = New System.Drawing.Point(9, 37)
        Me.Label13.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label13.Name = "Label13"
        Me.Label13.Size = New System.Drawing.Size(302, 15)
        Me.Label13.TabIndex = 3
        Me.Label13.Text = "2. Investment Income (not included in gross income)"
        '
        'Label14
        '
        Me.Label14.AutoSize = True
        Me.Label14.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Bold)
        Me.Label14.Location = New System.Drawing.Point(46, 297)
        Me.Label14.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label14.Name = "Label14"
        Me.Label14.Size = New System.Drawing.Size(213, 15)
        Me.Label14.TabIndex = 58
        Me.Label14.Text = "g. Pensions and Retirement Benefits"
        '
        'Label2
        '
        Me.Label2.AutoSize = True
        Me.Label2.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Bold)
        Me.Label2.Location = New System.Drawing.Point(9, 7)
        Me.Label2.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(311, 15)
        Me.Label2.TabIndex = 0
        Me.Label2.Text = "1. Gross Income (from most recent federal tax return)"
        '
        'Label12
        '
        Me.Label12.AutoSize = True
        Me.Label12.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Bold)
        Me.Label12.Location = New System.Drawing.Point(46, 101)
        Me.Label12.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label12.Name = "Label12"
        Me.Label12.Size = New System.Drawing.Size(155, 15)
        Me.Label12.TabIndex = 9
        Me.Label12.Text = "a. Deferred Compensation"
        '
        'Label3
        '
        Me.Label3.AutoSize = True
        Me.Label3.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Bold)
        Me.Label3.Location = New System.Drawing.Point(9, 74)
        Me.Label3.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(366, 15)
        Me.Label3.TabIndex = 6
        Me.Label3.Text = "3.  Income From Other Sources (not already included items 1, 2)"
        '
        'Label15
        '
        Me.Label15.AutoSize = True
        Me.Label15.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Bold)
        Me.Label15.Location = New System.Drawing.Point(46, 363)
        Me.Label15.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label15.Name = "Label15"
        Me.Label15.Size = New System.Drawing.Size(118, 15)
        Me.Label15.TabIndex = 60
        Me.Label15.Text = "i. Annuity Payments"
        '
        'Label20
        '
        Me.Label20.AutoSize = True
        Me.Label20.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Bold)
        Me.Label20.Location = New System.Drawing.Point(46, 330)
        Me.Label20.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label20.Name = "Label20"
        Me.Label20.Size = New System.Drawing.Size(164, 15)
        Me.Label20.TabIndex = 74
        Me.Label20.Text = "h. Fellowships and Stipends"
        '
        'Label11
        '
        Me.Label11.AutoSize = True
        Me.Label11.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Bold)
        Me.Label11.Location = New System.Drawing.Point(46, 266)
        Me.Label11.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label11.Name = "Label11"
        Me.Label11.Size = New System.Drawing.Size(119, 15)
        Me.Label11.TabIndex = 54
        Me.Label11.Text = "f. Veterans Benefits"
        '
        'Label16
        '
        Me.Label16.AutoSize = True
        Me.Label16.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Bold)
        Me.Label16.Location = New System.Drawing.Point(46, 233)
        Me.Label16.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label16.Name = "Label16"
        Me.Label16.Size = New System.Drawing.Size(155, 15)
        Me.Label16.TabIndex = 62
        Me.Label16.Text = "e. Social Security Benefits"
        '
        'Label21
        '
        Me.Label21.AutoSize = True
        Me.Label21.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Bold)
        Me.Label21.Location = New System.Drawing.Point(46, 458)
        Me.Label21.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label21.Name = "Label21"
        Me.Label21.Size = New System.Drawing.Size(152, 15)
        Me.Label21.TabIndex = 76
        Me.Label21.Text = "a. Depreciation Deduction"
        '
        'Label22
        '
        Me.Label22.AutoSize = True
        Me.Label22.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Bold)
        Me.Label22.Location = New System.Drawing.Point(46, 200)
        Me.Label22.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label22.Name = "Label22"
        Me.Label22.Size = New System.Drawing.Size(190, 15)
        Me.Label22.TabIndex = 68
        Me.Label22.Text = "d. Unemployment Compensation"
        '
        'Label23
        '
        Me.Label23.AutoSize = True
        Me.Label23.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Bold)
        Me.Label23.Location = New System.Drawing.Point(46, 511)
        Me.Label23.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label23.Name = "Label23"
        Me.Label23.Size = New System.Drawing.Size(231, 15)
        Me.Label23.TabIndex = 78
        Me.Label23.Text = "b. Entertainment and Travel Allowances"
        '
        'Label9
        '
        Me.Label9.AutoSize = True
        Me.Label9.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Bold)
        Me.Label9.Location = New System.Drawing.Point(9, 396)
        Me.Label9.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label9.Name = "Label9"
        Me.Label9.Size = New System.Drawing.Size(294, 15)
        Me.Label9.TabIndex = 56
        Me.Label9.Text = "4. Former income or resources voluntarily reduced"
        '
        'Label24
        '
        Me.Label24.AutoSize = True
        Me.Label24.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Bold)
        Me.Label24.Location = New System.Drawing.Point(46, 167)
        Me.Label24.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label24.Name = "Label24"
        Me.Label24.Size = New System.Drawing.Size(121, 15)
        Me.Label24.TabIndex = 70
        Me.Label24.Text = "c. Disability Benefits"
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Bold)
        Me.Label1.Location = New System.Drawing.Point(9, 431)
        Me.Label1.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(366, 15)
        Me.Label1.TabIndex = 70
        Me.Label1.Text = "5. Self-employment Deductions (not already included items 1, 2)"
        '
        'Label18
        '
        Me.Label18.AutoSize = True
        Me.Label18.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Bold)
        Me.Label18.Location = New System.Drawing.Point(46, 134)
        Me.Label18.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label18.Name = "Label18"
        Me.Label18.Size = New System.Drawing.Size(158, 15)
        Me.Label18.TabIndex = 66
        Me.Label18.Text = "b. Worker’s Compensation"
        '
        'Label25
        '
        Me.Label25.AutoSize = True
        Me.Label25.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Bold)
        Me.Label25.Location = New System.Drawing.Point(9, 26)
        Me.Label25.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label25.Name = "Label25"
        Me.Label25.Size = New System.Drawing.Size(316, 15)
        Me.Label25.TabIndex = 80
        Me.Label25.Text = "6. Income attributable to non-income producing assets"
        '
        'uneOtherSource_P
        '
        Appearance10.BackColor = System.Drawing.Color.Red
        Appearance10.BackColorDisabled = System.Drawing.Color.Red
        Appearance10.FontData.BoldAsString = "False"
        Appearance10.FontData.Name = "Courier New"
        Appearance10.ForeColorDisabled = System.Drawing.Color.White
        Me.uneOtherSource_P.Appearance = Appearance10
        Me.uneOtherSource_P.BackColor = System.Drawing.Color.Red
        Me.uneOtherSource_P.Enabled = False
        Me.uneOtherSource_P.Font = New System.Drawing.Font("Courier New", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.uneOtherSource_P.FormatString = "#,##0;-#,##0"
        Me.uneOtherSource_P.Location = New System.Drawing.Point(394, 70)
        Me.uneOtherSource_P.MaskInput = "-nnn,nnn,nnn"
        Me.uneOtherSource_P.Name = "uneOtherSource_P"
        Me.uneOtherSource_P.Nullable = True
        Me.uneOtherSource_P.PromptChar = Global.Microsoft.VisualBasic.ChrW(32)
        Me.uneOtherSource_P.Size = New System.Drawing.Size(80, 23)
        Me.uneOtherSource_P.SpinButtonAlignment = Infragistics.Win.ButtonAlignment.Left
        Me.uneOtherSource_P.TabIndex = 2
        Me.uneOtherSource_P.TabNavigation = Infragistics.Win.UltraWinMaskedEdit.MaskedEditTabNavigation.NextControl
        Me.uneOtherSource_P.TabStop = False
        Me.uneOtherSource_P.Value = Nothing
        '
        'uneOtherSource_D
        '
        Appearance4.BackColor = System.Drawing.Color.Red
        Appearance4.BackColorDisabled = System.Drawing.Color.Red
        Appearance4.FontData.BoldAsString = "False"
        Appearance4.FontData.Name = "Courier New"
        Appearance4.ForeColorDisabled = System.Drawing.Color.White
        Me.uneOtherSource_D.Appearance = Appearance4
        Me.uneOtherSource_D.BackColor = System.Drawing.Color.Red
        Me.uneOtherSource_D.Enabled = False
        Me.uneOtherSource_D.Font = New System.Drawing.Font("Courier New", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.uneOtherSource_D.FormatString = "#,##0;-#,##0"
        Me.uneOtherSource_D.Location = New System.Drawing.Point(658, 70)
        Me.uneOtherSource_D.MaskInput = "-nnn,nnn,nnn"
        Me.uneOtherSource_D.Name = "uneOtherSource_D"
        Me.uneOtherSource_D.Nullable = True
        Me.uneOtherSource_D.PromptChar = Global.Microsoft.VisualBasic.ChrW(32)
        Me.uneOtherSource_D.Size = New System.Drawing.Size(80, 23)
        Me.uneOtherSource_D.SpinButtonAlignment = Infragistics.Win.ButtonAlignment.Left
        Me.uneOtherSource_D.TabIndex = 19
        Me.uneOtherSource_D.TabNavigation = Infragistics.Win.UltraWinMaskedEdit.MaskedEditTabNavigation.NextControl
        Me.uneOtherSource_D.TabStop = False
        Me.uneOtherSource_D.Value = Nothing
        '
        'Panel1
        '
        Me.Panel1.AutoScroll = True
        Me.Panel1.Controls.Add(Me.uneTotMand_P)
        Me.Panel1.Controls.Add(Me.uneTotMand_D)
        Me.Panel1.Controls.Add(Me.Label28)
        Me.Panel1.Controls.Add(Me.Label17)
        Me.Panel1.Controls.Add(Me.Label10)
        Me.Panel1.Controls.Add(Me.uneSelfEmp_D)
        Me.Panel1.Controls.Add(Me.uneSelfEmp_P)
        Me.Panel1.Controls.Add(Me.uneOtherSource_D)
        Me.Panel1.Controls.Add(Me.uneOtherSource_P)
        Me.Panel1.Controls.Add(Me.Label18)
        Me.Panel1.Controls.Add(Me.Label1)
        Me.Panel1.Controls.Add(Me.Label24)
        Me.Panel1.Controls.Add(Me.Label9)
        Me.Panel1.Controls.Add(Me.uccEnterainment_D)
        Me.Panel1.Controls.Add(Me.uccDepreciation_D)
        Me.Panel1.Controls.Add(Me.uccFellowship_D)
        Me.Panel1.Controls.Add(Me.uccDisabilityIns_D)
        Me.Panel1.Controls.Add(Me.uccEnterainment_P)
        Me.Panel1.Controls.Add(Me.uccUnEmpMent_D)
        Me.Panel1.Controls.Add(Me.uccDepreciation_P)
        Me.Panel1.Controls.Add(Me.uccWorkersComp_D)
        Me.Panel1.Controls.Add(Me.uccFellowship_P)
        Me.Panel1.Controls.Add(Me.uccSSBenefit_D)
        Me.Panel1.Controls.Add(Me.uccDisabilityIns_P)
        Me.Panel1.Controls.Add(Me.uccAnnuity_D)
        Me.Panel1.Controls.Add(Me.uccUnEmpMent_P)
        Me.Panel1.Controls.Add(Me.uccPension_D)
        Me.Panel1.Controls.Add(Me.uccWorkersComp_P)
        Me.Panel1.Controls.Add(Me.uccFormer_D)
        Me.Panel1.Controls.Add(Me.uccVeterans_D)
        Me.Panel1.Controls.Add(Me.uccSSBenefit_P)
        Me.Panel1.Controls.Add(Me.uccDeferredComp_D)
        Me.Panel1.Controls.Add(Me.uccAnnuity_P)
        Me.Panel1.Controls.Add(Me.uccSalaries_D)
        Me.Panel1.Controls.Add(Me.uccInvestment_D)
        Me.Panel1.Controls.Add(Me.uccPension_P)
        Me.Panel1.Controls.Add(Me.Label23)
        Me.Panel1.Controls.Add(Me.uccFormer_P)
        Me.Panel1.Controls.Add(Me.uccVeterans_P)
        Me.Panel1.Controls.Add(Me.Label22)
        Me.Panel1.Controls.Add(Me.uccDeferredComp_P)
        Me.Panel1.Controls.Add(Me.uccSalaries_P)
        Me.Panel1.Controls.Add(Me.Label21)
        Me.Panel1.Controls.Add(Me.uccInvestment_P)
        Me.Panel1.Controls.Add(Me.Label16)
        Me.Panel1.Controls.Add(Me.Label11)
        Me.Panel1.Controls.Add(Me.Label20)
        Me.Panel1.Controls.Add(Me.Label15)
        Me.Panel1.Controls.Add(Me.Label3)
        Me.Panel1.Controls.Add(Me.Label12)
        Me.Panel1.Controls.Add(Me.Label2)
        Me.Panel1.Controls.Add(Me.Label14)
        Me.Panel1.Controls.Add(Me.Label13)
        Me.Panel1.Location = New System.Drawing.Point(0, 17)
        Me.Panel1.Name = "Panel1"
        Me.Panel1.Size = New System.Drawing.Size(749, 574)
        Me.Panel1.TabIndex = 0
        '
        'uneTotMand_P
        '
        Appearance3.BackColor = System.Drawing.Color.Red
        Appearance3.BackColorDisabled = System.Drawing.Color.Red
        Appearance3.FontData.BoldAsString = "False"
        Appearance3.FontData.Name = "Courier New"
        Appearance3.ForeColorDisabled = System.Drawing.Color.White
        Me.uneTotMand_P.Appearance = Appearance3
        Me.uneTotMand_P.BackColor = System.Drawing.Color.Red
        Me.uneTotMand_P.Enabled = False
        Me.uneTotMand_P.Font = New System.Drawing.Font("Courier New", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.uneTotMand_P.FormatString = "#,##0;-#,##0"
        Me.uneTotMand_P.Location = New System.Drawing.Point(450, 544)
        Me.uneTotMand_P.MaskInput = "-nnn,nnn,nnn"
        Me.uneTotMand_P.Name = "uneTotMand_P"
        Me.uneTotMand_P.Nullable = True
        Me.uneTotMand_P.PromptChar = Global.Microsoft.VisualBasic.ChrW(32)
        Me.uneTotMand_P.Size = New System.Drawing.Size(80, 23)
        Me.uneTotMand_P.SpinButtonAlignment = Infragistics.Win.ButtonAlignment.Left
        Me.uneTotMand_P.TabIndex = 16
        Me.uneTotMand_P.TabNavigation = Infragistics.Win.UltraWinMaskedEdit.MaskedEditTabNavigation.NextControl
        Me.uneTotMand_P.TabStop = False
        Me.uneTotMand_P.Value = Nothing
        '
        'uneTotMand_D
        '
        Appearance2.BackColor = System.Drawing.Color.Red
        Appearance2.BackColorDisabled = System.Drawing.Color.Red
        Appearance2.FontData.BoldAsString = "False"
        Appearance2.FontData.Name = "Courier New"
        Appearance2.ForeColorDisabled = System.Drawing.Color.White
        Me.uneTotMand_D.Appearance = Appearance2
        Me.uneTotMand_D.BackColor = System.Drawing.Color.Red
        Me.uneTotMand_D.Enabled = False
        Me.uneTotMand_D.Font = New System.Drawing.Font("Courier New", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.uneTotMand_D.FormatString = "#,##0;-#,##0"
        Me.uneTotMand_D.Location = New System.Drawing.Point(615, 544)
        Me.uneTotMand_D.MaskInput = "-nnn,nnn,nnn"
        Me.uneTotMand_D.Name = "uneTotMand_D"
        Me.uneTotMand_D.Nullable = True
        Me.uneTotMand_D.PromptChar = Global.Microsoft.VisualBasic.ChrW(32)
        Me.uneTotMand_D.Size = New System.Drawing.Size(80, 23)
        Me.uneTotMand_D.SpinButtonAlignment = Infragistics.Win.ButtonAlignment.Left
        Me.uneTotMand_D.TabIndex = 33
        Me.uneTotMand_D.TabNavigation = Infragistics.Win.UltraWinMaskedEdit.MaskedEditTabNavigation.NextControl
        Me.uneTotMand_D.TabStop = False
        Me.uneTotMand_D.Value = Nothing
        '
        'Label28
        '
        Me.Label28.AutoSize = True
        Me.Label28.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Bold)
        Me.Label28.Location = New System.Drawing.Point(9, 552)
        Me.Label28.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label28.Name = "Label28"
        Me.Label28.Size = New System.Drawing.Size(146, 15)
        Me.Label28.TabIndex = 97
        Me.Label28.Text = "Total Mandatory Income "
        '
        'Label17
        '
        Me.Label17.AutoSize = True
        Me.Label17.Font = New System.Drawing.Font("Arial", 9.0!)
        Me.Label17.Location = New System.Drawing.Point(57, 527)
        Me.Label17.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label17.Name = "Label17"
        Me.Label17.Size = New System.Drawing.Size(333, 15)
        Me.Label17.TabIndex = 94
        Me.Label17.Text = "(to the extent the allowances reduce personal expenditures)"
        '
        'Label10
        '
        Me.Label10.Font = New System.Drawing.Font("Arial", 9.0!)
        Me.Label10.Location = New System.Drawing.Point(57, 476)
        Me.Label10.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label10.Name = "Label10"
        Me.Label10.Size = New System.Drawing.Size(291, 32)
        Me.Label10.TabIndex = 93
        Me.Label10.Text = "(greater than straight-line depreciation used in determining business income or in" & _
            "vestment credit)"
        '
        'uneSelfEmp_D
        '
        Appearance5.BackColor = System.Drawing.Color.Red
        Appearance5.BackColorDisabled = System.Drawing.Color.Red
        Appearance5.FontData.BoldAsString = "False"
        Appearance5.FontData.Name = "Courier New"
        Appearance5.ForeColorDisabled = System.Drawing.Color.White
        Me.uneSelfEmp_D.Appearance = Appearance5
        Me.uneSelfEmp_D.BackColor = System.Drawing.Color.Red
        Me.uneSelfEmp_D.Enabled = False
        Me.uneSelfEmp_D.Font = New System.Drawing.Font("Courier New", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.uneSelfEmp_D.FormatString = "#,##0;-#,##0"
        Me.uneSelfEmp_D.Location = New System.Drawing.Point(658, 427)
        Me.uneSelfEmp_D.MaskInput = "-nnn,nnn,nnn"
        Me.uneSelfEmp_D.Name = "uneSelfEmp_D"
        Me.uneSelfEmp_D.Nullable = True
        Me.uneSelfEmp_D.PromptChar = Global.Microsoft.VisualBasic.ChrW(32)
        Me.uneSelfEmp_D.Size = New System.Drawing.Size(80, 23)
        Me.uneSelfEmp_D.SpinButtonAlignment = Infragistics.Win.ButtonAlignment.Left
        Me.uneSelfEmp_D.TabIndex = 30
        Me.uneSelfEmp_D.TabNavigation = Infragistics.Win.UltraWinMaskedEdit.MaskedEditTabNavigation.NextControl
        Me.uneSelfEmp_D.TabStop = False
        Me.uneSelfEmp_D.Value = Nothing
        '
        'uneSelfEmp_P
        '
        Appearance1.BackColor = System.Drawing.Color.Red
        Appearance1.BackColorDisabled = System.Drawing.Color.Red
        Appearance1.FontData.BoldAsString = "False"
        Appearance1.FontData.Name = "Courier New"
        Appearance1.ForeColorDisabled = System.Drawing.Color.White
        Me.uneSelfEmp_P.Appearance = Appearance1
        Me.uneSelfEmp_P.BackColor = System.Drawing.Color.Red
        Me.uneSelfEmp_P.Enabled = False
        Me.uneSelfEmp_P.Font = New System.Drawing.Font("Courier New", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.uneSelfEmp_P.FormatString = "#,##0;-#,##0"
        Me.uneSelfEmp_P.Location = New System.Drawing.Point(394, 427)
        Me.uneSelfEmp_P.MaskInput = "-nnn,nnn,nnn"
        Me.uneSelfEmp_P.Name = "uneSelfEmp_P"
        Me.uneSelfEmp_P.Nullable = True
        Me.uneSelfEmp_P.PromptChar = Global.Microsoft.VisualBasic.ChrW(32)
        Me.uneSelfEmp_P.Size = New System.Drawing.Size(80, 23)
        Me.uneSelfEmp_P.SpinButtonAlignment = Infragistics.Win.ButtonAlignment.Left
        Me.uneSelfEmp_P.TabIndex = 13
        Me.uneSelfEmp_P.TabNavigation = Infragistics.Win.UltraWinMaskedEdit.MaskedEditTabNavigation.NextControl
        Me.uneSelfEmp_P.TabStop = False
        Me.uneSelfEmp_P.Value = Nothing
        '
        'uccEnterainment_D
        '
        Me.uccEnterainment_D.BackColor = System.Drawing.Color.Transparent
        Me.uccEnterainment_D.Location = New System.Drawing.Point(590, 505)
        Me.uccEnterainment_D.Name = "uccEnterainment_D"
        Me.uccEnterainment_D.ShowCalc = True
        Me.uccEnterainment_D.ShowHelp = True
        Me.uccEnterainment_D.Size = New System.Drawing.Size(128, 27)
        Me.uccEnterainment_D.TabIndex = 32
        '
        'uccDepreciation_D
        '
        Me.uccDepreciation_D.BackColor = System.Drawing.Color.Transparent
        Me.uccDepreciation_D.Location = New System.Drawing.Point(590, 452)
        Me.uccDepreciation_D.Name = "uccDepreciation_D"
        Me.uccDepreciation_D.ShowCalc = True
        Me.uccDepreciation_D.ShowHelp = True
        Me.uccDepreciation_D.Size = New System.Drawing.Size(128, 27)
        Me.uccDepreciation_D.TabIndex = 31
        '
        'uccFellowship_D
        '
        Me.uccFellowship_D.BackColor = System.Drawing.Color.Transparent
        Me.uccFellowship_D.Location = New System.Drawing.Point(590, 324)
        Me.uccFellowship_D.Name = "uccFellowship_D"
        Me.uccFellowship_D.ShowCalc = True
        Me.uccFellowship_D.ShowHelp = True
        Me.uccFellowship_D.Size = New System.Drawing.Size(128, 27)
        Me.uccFellowship_D.TabIndex = 27
        '
        'uccDisabilityIns_D
        '
        Me.uccDisabilityIns_D.BackColor = System.Drawing.Color.Transparent
        Me.uccDisabilityIns_D.Location = New System.Drawing.Point(590, 161)
        Me.uccDisabilityIns_D.Name = "uccDisabilityIns_D"
        Me.uccDisabilityIns_D.ShowCalc = True
        Me.uccDisabilityIns_D.ShowHelp = True
        Me.uccDisabilityIns_D.Size = New System.Drawing.Size(128, 27)
        Me.uccDisabilityIns_D.TabIndex = 22
        '
        'uccEnterainment_P
        '
        Me.uccEnterainment_P.BackColor = System.Drawing.Color.Transparent
        Me.uccEnterainment_P.Location = New System.Drawing.Point(424, 505)
        Me.uccEnterainment_P.Name = "uccEnterainment_P"
        Me.uccEnterainment_P.ShowCalc = True
        Me.uccEnterainment_P.ShowHelp = True
        Me.uccEnterainment_P.Size = New System.Drawing.Size(128, 27)
        Me.uccEnterainment_P.TabIndex = 15
        '
        'uccUnEmpMent_D
        '
        Me.uccUnEmpMent_D.BackColor = System.Drawing.Color.Transparent
        Me.uccUnEmpMent_D.Location = New System.Drawing.Point(590, 194)
        Me.uccUnEmpMent_D.Name = "uccUnEmpMent_D"
        Me.uccUnEmpMent_D.ShowCalc = True
        Me.uccUnEmpMent_D.ShowHelp = True
        Me.uccUnEmpMent_D.Size = New System.Drawing.Size(128, 27)
        Me.uccUnEmpMent_D.TabIndex = 23
        '
        'uccDepreciation_P
        '
        Me.uccDepreciation_P.BackColor = System.Drawing.Color.Transparent
        Me.uccDepreciation_P.Location = New System.Drawing.Point(424, 452)
        Me.uccDepreciation_P.Name = "uccDepreciation_P"
        Me.uccDepreciation_P.ShowCalc = True
        Me.uccDepreciation_P.ShowHelp = True
        Me.uccDepreciation_P.Size = New System.Drawing.Size(128, 27)
        Me.uccDepreciation_P.TabIndex = 14
        '
        'uccWorkersComp_D
        '
        Me.uccWorkersComp_D.BackColor = System.Drawing.Color.Transparent
        Me.uccWorkersComp_D.Location = New System.Drawing.Point(589, 128)
        Me.uccWorkersComp_D.Name = "uccWorkersComp_D"
        Me.uccWorkersComp_D.ShowCalc = True
        Me.uccWorkersComp_D.ShowHelp = True
        Me.uccWorkersComp_D.Size = New System.Drawing.Size(128, 27)
        Me.uccWorkersComp_D.TabIndex = 21
        '
        'uccFellowship_P
        '
        Me.uccFellowship_P.BackColor = System.Drawing.Color.Transparent
        Me.uccFellowship_P.Location = New System.Drawing.Point(424, 324)
        Me.uccFellowship_P.Name = "uccFellowship_P"
        Me.uccFellowship_P.ShowCalc = True
        Me.uccFellowship_P.ShowHelp = True
        Me.uccFellowship_P.Size = New System.Drawing.Size(128, 27)
        Me.uccFellowship_P.TabIndex = 10
        '
        'uccSSBenefit_D
        '
        Me.uccSSBenefit_D.BackColor = System.Drawing.Color.Transparent
        Me.uccSSBenefit_D.Location = New System.Drawing.Point(590, 227)
        Me.uccSSBenefit_D.Name = "uccSSBenefit_D"
        Me.uccSSBenefit_D.ShowCalc = True
        Me.uccSSBenefit_D.ShowHelp = True
        Me.uccSSBenefit_D.Size = New System.Drawing.Size(128, 27)
        Me.uccSSBenefit_D.TabIndex = 24
        '
        'uccDisabilityIns_P
        '
        Me.uccDisabilityIns_P.BackColor = System.Drawing.Color.Transparent
        Me.uccDisabilityIns_P.Location = New System.Drawing.Point(424, 161)
        Me.uccDisabilityIns_P.Name = "uccDisabilityIns_P"
        Me.uccDisabilityIns_P.ShowCalc = True
        Me.uccDisabilityIns_P.ShowHelp = True
        Me.uccDisabilityIns_P.Size = New System.Drawing.Size(128, 27)
        Me.uccDisabilityIns_P.TabIndex = 5
        '
        'uccAnnuity_D
        '
        Me.uccAnnuity_D.BackColor = System.Drawing.Color.Transparent
        Me.uccAnnuity_D.Location = New System.Drawing.Point(590, 357)
        Me.uccAnnuity_D.Name = "uccAnnuity_D"
        Me.uccAnnuity_D.ShowCalc = True
        Me.uccAnnuity_D.ShowHelp = True
        Me.uccAnnuity_D.Size = New System.Drawing.Size(128, 27)
        Me.uccAnnuity_D.TabIndex = 28
        '
        'uccUnEmpMent_P
        '
        Me.uccUnEmpMent_P.BackColor = System.Drawing.Color.Transparent
        Me.uccUnEmpMent_P.Location = New System.Drawing.Point(424, 194)
        Me.uccUnEmpMent_P.Name = "uccUnEmpMent_P"
        Me.uccUnEmpMent_P.ShowCalc = True
        Me.uccUnEmpMent_P.ShowHelp = True
        Me.uccUnEmpMent_P.Size = New System.Drawing.Size(128, 27)
        Me.uccUnEmpMent_P.TabIndex = 6
        '
        'uccPension_D
        '
        Me.uccPension_D.BackColor = System.Drawing.Color.Transparent
        Me.uccPension_D.Location = New System.Drawing.Point(589, 291)
        Me.uccPension_D.Name = "uccPension_D"
        Me.uccPension_D.ShowCalc = True
        Me.uccPension_D.ShowHelp = True
        Me.uccPension_D.Size = New System.Drawing.Size(128, 27)
        Me.uccPension_D.TabIndex = 26
        '
        'uccWorkersComp_P
        '
        Me.uccWorkersComp_P.BackColor = System.Drawing.Color.Transparent
        Me.uccWorkersComp_P.Location = New System.Drawing.Point(423, 128)
        Me.uccWorkersComp_P.Name = "uccWorkersComp_P"
        Me.uccWorkersComp_P.ShowCalc = True
        Me.uccWorkersComp_P.ShowHelp = True
        Me.uccWorkersComp_P.Size = New System.Drawing.Size(128, 27)
        Me.uccWorkersComp_P.TabIndex = 4
        '
        'uccFormer_D
        '
        Me.uccFormer_D.BackColor = System.Drawing.Color.Transparent
        Me.uccFormer_D.Location = New System.Drawing.Point(590, 390)
        Me.uccFormer_D.Name = "uccFormer_D"
        Me.uccFormer_D.ShowCalc = True
        Me.uccFormer_D.ShowHelp = True
        Me.uccFormer_D.Size = New System.Drawing.Size(128, 27)
        Me.uccFormer_D.TabIndex = 29
        '
        'uccVeterans_D
        '
        Me.uccVeterans_D.BackColor = System.Drawing.Color.Transparent
        Me.uccVeterans_D.Location = New System.Drawing.Point(590, 260)
        Me.uccVeterans_D.Name = "uccVeterans_D"
        Me.uccVeterans_D.ShowCalc = True
        Me.uccVeterans_D.ShowHelp = True
        Me.uccVeterans_D.Size = New System.Drawing.Size(128, 27)
        Me.uccVeterans_D.TabIndex = 25
        '
        'uccSSBenefit_P
        '
        Me.uccSSBenefit_P.BackColor = System.Drawing.Color.Transparent
        Me.uccSSBenefit_P.Location = New System.Drawing.Point(424, 227)
        Me.uccSSBenefit_P.Name = "uccSSBenefit_P"
        Me.uccSSBenefit_P.ShowCalc = True
        Me.uccSSBenefit_P.ShowHelp = True
        Me.uccSSBenefit_P.Size = New System.Drawing.Size(128, 27)
        Me.uccSSBenefit_P.TabIndex = 7
        '
        'uccDeferredComp_D
        '
        Me.uccDeferredComp_D.BackColor = System.Drawing.Color.Transparent
        Me.uccDeferredComp_D.Location = New System.Drawing.Point(590, 95)
        Me.uccDeferredComp_D.Name = "uccDeferredComp_D"
        Me.uccDeferredComp_D.ShowCalc = True
        Me.uccDeferredComp_D.ShowHelp = True
        Me.uccDeferredComp_D.Size = New System.Drawing.Size(128, 27)
        Me.uccDeferredComp_D.TabIndex = 20
        '
        'uccAnnuity_P
        '
        Me.uccAnnuity_P.BackColor = System.Drawing.Color.Transparent
        Me.uccAnnuity_P.Location = New System.Drawing.Point(424, 357)
        Me.uccAnnuity_P.Name = "uccAnnuity_P"
        Me.uccAnnuity_P.ShowCalc = True
        Me.uccAnnuity_P.ShowHelp = True
        Me.uccAnnuity_P.Size = New System.Drawing.Size(128, 27)
        Me.uccAnnuity_P.TabIndex = 11
        '
        'uccSalaries_D
        '
        Me.uccSalaries_D.BackColor = System.Drawing.Color.Transparent
        Me.uccSalaries_D.Location = New System.Drawing.Point(590, 7)
        Me.uccSalaries_D.Name = "uccSalaries_D"
        Me.uccSalaries_D.ShowCalc = True
        Me.uccSalaries_D.ShowHelp = True
        Me.uccSalaries_D.Size = New System.Drawing.Size(128, 27)
        Me.uccSalaries_D.TabIndex = 17
        '
        'uccInvestment_D
        '
        Me.uccInvestment_D.BackColor = System.Drawing.Color.Transparent
        Me.uccInvestment_D.Location = New System.Drawing.Point(590, 37)
        Me.uccInvestment_D.Name = "uccInvestment_D"
        Me.uccInvestment_D.ShowCalc = True
        Me.uccInvestment_D.ShowHelp = True
        Me.uccInvestment_D.Size = New System.Drawing.Size(128, 27)
        Me.uccInvestment_D.TabIndex = 18
        '
        'uccPension_P
        '
        Me.uccPension_P.BackColor = System.Drawing.Color.Transparent
        Me.uccPension_P.Location = New System.Drawing.Point(423, 291)
        Me.uccPension_P.Name = "uccPension_P"
        Me.uccPension_P.ShowCalc = True
        Me.uccPension_P.ShowHelp = True
        Me.uccPension_P.Size = New System.Drawing.Size(128, 27)
        Me.uccPension_P.TabIndex = 9
        '
        'uccFormer_P
        '
        Me.uccFormer_P.BackColor = System.Drawing.Color.Transparent
        Me.uccFormer_P.Location = New System.Drawing.Point(424, 390)
        Me.uccFormer_P.Name = "uccFormer_P"
        Me.uccFormer_P.ShowCalc = True
        Me.uccFormer_P.ShowHelp = True
        Me.uccFormer_P.Size = New System.Drawing.Size(128, 27)
        Me.uccFormer_P.TabIndex = 12
        '
        'uccVeterans_P
        '
        Me.uccVeterans_P.BackColor = System.Drawing.Color.Transparent
        Me.uccVeterans_P.Location = New System.Drawing.Point(424, 260)
        Me.uccVeterans_P.Name = "uccVeterans_P"
        Me.uccVeterans_P.ShowCalc = True
        Me.uccVeterans_P.ShowHelp = True
        Me.uccVeterans_P.Size = New System.Drawing.Size(128, 27)
        Me.uccVeterans_P.TabIndex = 8
        '
        'uccDeferredComp_P
        '
        Me.uccDeferredComp_P.BackColor = System.Drawing.Color.Transparent
        Me.uccDeferredComp_P.Location = New System.Drawing.Point(424, 95)
        Me.uccDeferredComp_P.Name = "uccDeferredComp_P"
        Me.uccDeferredComp_P.ShowCalc = True
        Me.uccDeferredComp_P.ShowHelp = True
        Me.uccDeferredComp_P.Size = New System.Drawing.Size(128, 27)
        Me.uccDeferredComp_P.TabIndex = 3
        '
        'uccSalaries_P
        '
        Me.uccSalaries_P.BackColor = System.Drawing.Color.Transparent
        Me.uccSalaries_P.Location = New System.Drawing.Point(424, 7)
        Me.uccSalaries_P.Name = "uccSalaries_P"
        Me.uccSalaries_P.ShowCalc = True
        Me.uccSalaries_P.ShowHelp = True
        Me.uccSalaries_P.Size = New System.Drawing.Size(128, 27)
        Me.uccSalaries_P.TabIndex = 0
        '
        'uccInvestment_P
        '
        Me.uccInvestment_P.BackColor = System.Drawing.Color.Transparent
        Me.uccInvestment_P.Location = New System.Drawing.Point(424, 37)
        Me.uccInvestment_P.Name = "uccInvestment_P"
        Me.uccInvestment_P.ShowCalc = True
        Me.uccInvestment_P.ShowHelp = True
        Me.uccInvestment_P.Size = New System.Drawing.Size(128, 27)
        Me.uccInvestment_P.TabIndex = 1
        '
        'lblNotes
        '
        Me.lblNotes.AutoSize = True
        Me.lblNotes.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblNotes.Location = New System.Drawing.Point(9, 903)
        Me.lblNotes.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.lblNotes.Name = "lblNotes"
        Me.lblNotes.Size = New System.Drawing.Size(372, 15)
        Me.lblNotes.TabIndex = 8
        Me.lblNotes.Text = "Notes (for internal use only - will not be printed with Worksheet) :"
        Me.lblNotes.TextAlign = System.Drawing.ContentAlignment.TopCenter
        '
        'txtNotes
        '
        Me.txtNotes.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.txtNotes.Font = New System.Drawing.Font("Courier New", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtNotes.Location = New System.Drawing.Point(8, 919)
        Me.txtNotes.Multiline = True
        Me.txtNotes.Name = "txtNotes"
        Me.txtNotes.ScrollBars = System.Windows.Forms.ScrollBars.Vertical
        Me.txtNotes.Size = New System.Drawing.Size(734, 78)
        Me.txtNotes.TabIndex = 9
        '
        'uneIncome_Total_D
        '
        Appearance12.BackColor = System.Drawing.Color.Red
        Appearance12.BackColorDisabled = System.Drawing.Color.Red
        Appearance12.FontData.BoldAsString = "False"
        Appearance12.FontData.Name = "Courier New"
        Appearance12.ForeColorDisabled = System.Drawing.Color.White
        Me.uneIncome_Total_D.Appearance = Appearance12
        Me.uneIncome_Total_D.BackColor = System.Drawing.Color.Red
        Me.uneIncome_Total_D.Enabled = False
        Me.uneIncome_Total_D.Font = New System.Drawing.Font("Courier New", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.uneIncome_Total_D.FormatString = "#,##0;-#,##0"
        Me.uneIncome_Total_D.Location = New System.Drawing.Point(615, 870)
        Me.uneIncome_Total_D.MaskInput = "-nnn,nnn,nnn"
        Me.uneIncome_Total_D.Name = "uneIncome_Total_D"
        Me.uneIncome_Total_D.Nullable = True
        Me.uneIncome_Total_D.PromptChar = Global.Microsoft.VisualBasic.ChrW(32)
        Me.uneIncome_Total_D.Size = New System.Drawing.Size(80, 23)
        Me.uneIncome_Total_D.SpinButtonAlignment = Infragistics.Win.ButtonAlignment.Left
        Me.uneIncome_Total_D.TabIndex = 7
        Me.uneIncome_Total_D.TabNavigation = Infragistics.Win.UltraWinMaskedEdit.MaskedEditTabNavigation.NextControl
        Me.uneIncome_Total_D.TabStop = False
        Me.uneIncome_Total_D.Value = Nothing
        '
        'uneIncome_Total_P
        '
        Appearance11.BackColor = System.Drawing.Color.Red
        Appearance11.BackColorDisabled = System.Drawing.Color.Red
        Appearance11.FontData.BoldAsString = "False"
        Appearance11.FontData.Name = "Courier New"
        Appearance11.ForeColorDisabled = System.Drawing.Color.White
        Me.uneIncome_Total_P.Appearance = Appearance11
        Me.uneIncome_Total_P.BackColor = System.Drawing.Color.Red
        Me.uneIncome_Total_P.Enabled = False
        Me.uneIncome_Total_P.Font = New System.Drawing.Font("Courier New", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.uneIncome_Total_P.FormatString = "#,##0;-#,##0"
        Me.uneIncome_Total_P.Location = New System.Drawing.Point(450, 869)
        Me.uneIncome_Total_P.MaskInput = "-nnn,nnn,nnn"
        Me.uneIncome_Total_P.Name = "uneIncome_Total_P"
        Me.uneIncome_Total_P.Nullable = True
        Me.uneIncome_Total_P.PromptChar = Global.Microsoft.VisualBasic.ChrW(32)
        Me.uneIncome_Total_P.Size = New System.Drawing.Size(80, 23)
        Me.uneIncome_Total_P.SpinButtonAlignment = Infragistics.Win.ButtonAlignment.Left
        Me.uneIncome_Total_P.TabIndex = 5
        Me.uneIncome_Total_P.TabNavigation = Infragistics.Win.UltraWinMaskedEdit.MaskedEditTabNavigation.NextControl
        Me.uneIncome_Total_P.TabStop = False
        Me.uneIncome_Total_P.Value = Nothing
        '
        'Label33
        '
        Me.Label33.AutoSize = True
        Me.Label33.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label33.Location = New System.Drawing.Point(9, 873)
        Me.Label33.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label33.Name = "Label33"
        Me.Label33.Size = New System.Drawing.Size(244, 15)
        Me.Label33.TabIndex = 4
        Me.Label33.Text = "NET INCOME (Gross Income – Deductions)"
        '
        'uneGrossIncome_D
        '
        Appearance9.BackColor = System.Drawing.Color.Red
        Appearance9.BackColorDisabled = System.Drawing.Color.Red
        Appearance9.FontData.BoldAsString = "False"
        Appearance9.FontData.Name = "Courier New"
        Appearance9.ForeColorDisabled = System.Drawing.Color.White
        Me.uneGrossIncome_D.Appearance = Appearance9
        Me.uneGrossIncome_D.BackColor = System.Drawing.Color.Red
        Me.uneGrossIncome_D.Enabled = False
        Me.uneGrossIncome_D.Font = New System.Drawing.Font("Courier New", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.uneGrossIncome_D.FormatString = "#,##0;-#,##0"
        Me.uneGrossIncome_D.Location = New System.Drawing.Point(615, 840)
        Me.uneGrossIncome_D.MaskInput = "-nnn,nnn,nnn"
        Me.uneGrossIncome_D.Name = "uneGrossIncome_D"
        Me.uneGrossIncome_D.Nullable = True
        Me.uneGrossIncome_D.PromptChar = Global.Microsoft.VisualBasic.ChrW(32)
        Me.uneGrossIncome_D.Size = New System.Drawing.Size(80, 23)
        Me.uneGrossIncome_D.SpinButtonAlignment = Infragistics.Win.ButtonAlignment.Left
        Me.uneGrossIncome_D.TabIndex = 6
        Me.uneGrossIncome_D.TabNavigation = Infragistics.Win.UltraWinMaskedEdit.MaskedEditTabNavigation.NextControl
        Me.uneGrossIncome_D.TabStop = False
        Me.uneGrossIncome_D.Value = Nothing
        '
        'uneGrossIncome_P
        '
        Appearance6.BackColor = System.Drawing.Color.Red
        Appearance6.BackColorDisabled = System.Drawing.Color.Red
        Appearance6.FontData.BoldAsString = "False"
        Appearance6.FontData.Name = "Courier New"
        Appearance6.ForeColorDisabled = System.Drawing.Color.White
        Me.uneGrossIncome_P.Appearance = Appearance6
        Me.uneGrossIncome_P.BackColor = System.Drawing.Color.Red
        Me.uneGrossIncome_P.Enabled = False
        Me.uneGrossIncome_P.Font = New System.Drawing.Font("Courier New", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.uneGrossIncome_P.FormatString = "#,##0;-#,##0"
        Me.uneGrossIncome_P.Location = New System.Drawing.Point(450, 840)
        Me.uneGrossIncome_P.MaskInput = "-nnn,nnn,nnn"
        Me.uneGrossIncome_P.Name = "uneGrossIncome_P"
        Me.uneGrossIncome_P.Nullable = True
        Me.uneGrossIncome_P.PromptChar = Global.Microsoft.VisualBasic.ChrW(32)
        Me.uneGrossIncome_P.Size = New System.Drawing.Size(80, 23)
        Me.uneGrossIncome_P.SpinButtonAlignment = Infragistics.Win.ButtonAlignment.Left
        Me.uneGrossIncome_P.TabIndex = 3
        Me.uneGrossIncome_P.TabNavigation = Infragistics.Win.UltraWinMaskedEdit.MaskedEditTabNavigation.NextControl
        Me.uneGrossIncome_P.TabStop = False
        Me.uneGrossIncome_P.Value = Nothing
        '
        'Label7
        '
        Me.Label7.AutoSize = True
        Me.Label7.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Bold)
        Me.Label7.Location = New System.Drawing.Point(9, 844)
        Me.Label7.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label7.Name = "Label7"
        Me.Label7.Size = New System.Drawing.Size(166, 15)
        Me.Label7.TabIndex = 2
        Me.Label7.Text = "10. GROSS ANNUAL INCOME"
        '
        'pnlHeading
        '
        Me.pnlHeading.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.pnlHeading.Controls.Add(Me.Label5)
        Me.pnlHeading.Controls.Add(Me.Label4)
        Me.pnlHeading.Controls.Add(Me.lblCustodialSep)
        Me.pnlHeading.Controls.Add(Me.lblNonCustodialSep)
        Me.pnlHeading.Controls.Add(Me.Label19)
        Me.pnlHeading.Controls.Add(Me.lblAllAmountsMustbeWeekly)
        Me.pnlHeading.Location = New System.Drawing.Point(0, 3)
        Me.pnlHeading.Name = "pnlHeading"
        Me.pnlHeading.Size = New System.Drawing.Size(749, 40)
        Me.pnlHeading.TabIndex = 0
        '
        'lblCustodialSep
        '
        Me.lblCustodialSep.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.lblCustodialSep.Location = New System.Drawing.Point(381, 0)
        Me.lblCustodialSep.Name = "lblCustodialSep"
        Me.lblCustodialSep.Size = New System.Drawing.Size(1, 46)
        Me.lblCustodialSep.TabIndex = 2
        Me.lblCustodialSep.Text = "Label9"
        '
        'lblNonCustodialSep
        '
        Me.lblNonCustodialSep.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.lblNonCustodialSep.Location = New System.Drawing.Point(568, 0)
        Me.lblNonCustodialSep.Name = "lblNonCustodialSep"
        Me.lblNonCustodialSep.Size = New System.Drawing.Size(1, 47)
        Me.lblNonCustodialSep.TabIndex = 4
        Me.lblNonCustodialSep.Text = "Label7"
        '
        'Label19
        '
        Me.Label19.AutoSize = True
        Me.Label19.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label19.ForeColor = System.Drawing.Color.Red
        Me.Label19.Location = New System.Drawing.Point(3, 20)
        Me.Label19.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label19.Name = "Label19"
        Me.Label19.Size = New System.Drawing.Size(329, 13)
        Me.Label19.TabIndex = 1
        Me.Label19.Text = "(Use ""Calc"" button to convert values to annual amounts)"
        '
        'lblAllAmountsMustbeWeekly
        '
        Me.lblAllAmountsMustbeWeekly.AutoSize = True
        Me.lblAllAmountsMustbeWeekly.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblAllAmountsMustbeWeekly.ForeColor = System.Drawing.Color.Red
        Me.lblAllAmountsMustbeWeekly.Location = New System.Drawing.Point(4, 4)
        Me.lblAllAmountsMustbeWeekly.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.lblAllAmountsMustbeWeekly.Name = "lblAllAmountsMustbeWeekly"
        Me.lblAllAmountsMustbeWeekly.Size = New System.Drawing.Size(222, 13)
        Me.lblAllAmountsMustbeWeekly.TabIndex = 0
        Me.lblAllAmountsMustbeWeekly.Text = "ALL AMOUNTS MUST BE ANNUALLY"
        '
        'grpMandatoryIncome
        '
        Me.grpMandatoryIncome.Controls.Add(Me.Panel1)
        Me.grpMandatoryIncome.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.grpMandatoryIncome.Location = New System.Drawing.Point(0, 47)
        Me.grpMandatoryIncome.Name = "grpMandatoryIncome"
        Me.grpMandatoryIncome.Size = New System.Drawing.Size(750, 594)
        Me.grpMandatoryIncome.TabIndex = 0
        Me.grpMandatoryIncome.TabStop = False
        Me.grpMandatoryIncome.Text = "Mandatory Parental Income (Annual)"
        '
        'grpNonMandatoryIncome
        '
        Me.grpNonMandatoryIncome.Controls.Add(Me.uneTotNonMand_P)
        Me.grpNonMandatoryIncome.Controls.Add(Me.uneTotNonMand_D)
        Me.grpNonMandatoryIncome.Controls.Add(Me.Label29)
        Me.grpNonMandatoryIncome.Controls.Add(Me.uccFriendMoney_P)
        Me.grpNonMandatoryIncome.Controls.Add(Me.uccFriendMoney_D)
        Me.grpNonMandatoryIncome.Controls.Add(Me.Label27)
        Me.grpNonMandatoryIncome.Controls.Add(Me.uccFringeBenefit_P)
        Me.grpNonMandatoryIncome.Controls.Add(Me.uccFringeBenefit_D)
        Me.grpNonMandatoryIncome.Controls.Add(Me.Label26)
        Me.grpNonMandatoryIncome.Controls.Add(Me.Label8)
        Me.grpNonMandatoryIncome.Controls.Add(Me.uccEmpBenefit_P)
        Me.grpNonMandatoryIncome.Controls.Add(Me.uccEmpBenefit_D)
        Me.grpNonMandatoryIncome.Controls.Add(Me.Label6)
        Me.grpNonMandatoryIncome.Controls.Add(Me.uccNIPA_P)
        Me.grpNonMandatoryIncome.Controls.Add(Me.uccNIPA_D)
        Me.grpNonMandatoryIncome.Controls.Add(Me.Label25)
        Me.grpNonMandatoryIncome.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Bold)
        Me.grpNonMandatoryIncome.Location = New System.Drawing.Point(0, 647)
        Me.grpNonMandatoryIncome.Name = "grpNonMandatoryIncome"
        Me.grpNonMandatoryIncome.Size = New System.Drawing.Size(750, 187)
        Me.grpNonMandatoryIncome.TabIndex = 1
        Me.grpNonMandatoryIncome.TabStop = False
        Me.grpNonMandatoryIncome.Text = "Non-Mandatory Parental Income (Annual) (not already listed above)"
        '
        'uneTotNonMand_P
        '
        Appearance8.BackColor = System.Drawing.Color.Red
        Appearance8.BackColorDisabled = System.Drawing.Color.Red
        Appearance8.FontData.BoldAsString = "False"
        Appearance8.FontData.Name = "Courier New"
        Appearance8.ForeColorDisabled = System.Drawing.Color.White
        Me.uneTotNonMand_P.Appearance = Appearance8
        Me.uneTotNonMand_P.BackColor = System.Drawing.Color.Red
        Me.uneTotNonMand_P.Enabled = False
        Me.uneTotNonMand_P.Font = New System.Drawing.Font("Courier New", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.uneTotNonMand_P.FormatString = "#,##0;-#,##0"
        Me.uneTotNonMand_P.Location = New System.Drawing.Point(450, 157)
        Me.uneTotNonMand_P.MaskInput = "-nnn,nnn,nnn"
        Me.uneTotNonMand_P.Name = "uneTotNonMand_P"
        Me.uneTotNonMand_P.Nullable = True
        Me.uneTotNonMand_P.PromptChar = Global.Microsoft.VisualBasic.ChrW(32)
        Me.uneTotNonMand_P.Size = New System.Drawing.Size(80, 23)
        Me.uneTotNonMand_P.SpinButtonAlignment = Infragistics.Win.ButtonAlignment.Left
        Me.uneTotNonMand_P.TabIndex = 4
        Me.uneTotNonMand_P.TabNavigation = Infragistics.Win.UltraWinMaskedEdit.MaskedEditTabNavigation.NextControl
        Me.uneTotNonMand_P.TabStop = False
        Me.uneTotNonMand_P.Value = Nothing
        '
        'uneTotNonMand_D
        '
        Appearance7.BackColor = System.Drawing.Color.Red
        Appearance7.BackColorDisabled = System.Drawing.Color.Red
        Appearance7.FontData.BoldAsString = "False"
        Appearance7.FontData.Name = "Courier New"
        Appearance7.ForeColorDisabled = System.Drawing.Color.White
        Me.uneTotNonMand_D.Appearance = Appearance7
        Me.uneTotNonMand_D.BackColor = System.Drawing.Color.Red
        Me.uneTotNonMand_D.Enabled = False
        Me.uneTotNonMand_D.Font = New System.Drawing.Font("Courier New", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.uneTotNonMand_D.FormatString = "#,##0;-#,##0"
        Me.uneTotNonMand_D.Location = New System.Drawing.Point(615, 157)
        Me.uneTotNonMand_D.MaskInput = "-nnn,nnn,nnn"
        Me.uneTotNonMand_D.Name = "uneTotNonMand_D"
        Me.uneTotNonMand_D.Nullable = True
        Me.uneTotNonMand_D.PromptChar = Global.Microsoft.VisualBasic.ChrW(32)
        Me.uneTotNonMand_D.Size = New System.Drawing.Size(80, 23)
        Me.uneTotNonMand_D.SpinButtonAlignment = Infragistics.Win.ButtonAlignment.Left
        Me.uneTotNonMand_D.TabIndex = 9
        Me.uneTotNonMand_D.TabNavigation = Infragistics.Win.UltraWinMaskedEdit.MaskedEditTabNavigation.NextControl
        Me.uneTotNonMand_D.TabStop = False
        Me.uneTotNonMand_D.Value = Nothing
        '
        'Label29
        '
        Me.Label29.AutoSize = True
        Me.Label29.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Bold)
        Me.Label29.Location = New System.Drawing.Point(9, 165)
        Me.Label29.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label29.Name = "Label29"
        Me.Label29.Size = New System.Drawing.Size(172, 15)
        Me.Label29.TabIndex = 104
        Me.Label29.Text = "Total Non-Mandatory Income "
        '
        'uccFriendMoney_P
        '
        Me.uccFriendMoney_P.BackColor = System.Drawing.Color.Transparent
        Me.uccFriendMoney_P.Location = New System.Drawing.Point(424, 124)
        Me.uccFriendMoney_P.Name = "uccFriendMoney_P"
        Me.uccFriendMoney_P.ShowCalc = True
        Me.uccFriendMoney_P.ShowHelp = True
        Me.uccFriendMoney_P.Size = New System.Drawing.Size(128, 27)
        Me.uccFriendMoney_P.TabIndex = 3
        '
        'uccFriendMoney_D
        '
        Me.uccFriendMoney_D.BackColor = System.Drawing.Color.Transparent
        Me.uccFriendMoney_D.Location = New System.Drawing.Point(590, 124)
        Me.uccFriendMoney_D.Name = "uccFriendMoney_D"
        Me.uccFriendMoney_D.ShowCalc = True
        Me.uccFriendMoney_D.ShowHelp = True
        Me.uccFriendMoney_D.Size = New System.Drawing.Size(128, 27)
        Me.uccFriendMoney_D.TabIndex = 8
        '
        'Label27
        '
        Me.Label27.AutoSize = True
        Me.Label27.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Bold)
        Me.Label27.Location = New System.Drawing.Point(9, 130)
        Me.Label27.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label27.Name = "Label27"
        Me.Label27.Size = New System.Drawing.Size(361, 15)
        Me.Label27.TabIndex = 101
        Me.Label27.Text = "9. Money, goods and services provided by relatives and friends"
        '
        'uccFringeBenefit_P
        '
        Me.uccFringeBenefit_P.BackColor = System.Drawing.Color.Transparent
        Me.uccFringeBenefit_P.Location = New System.Drawing.Point(424, 91)
        Me.uccFringeBenefit_P.Name = "uccFringeBenefit_P"
        Me.uccFringeBenefit_P.ShowCalc = True
        Me.uccFringeBenefit_P.ShowHelp = True
        Me.uccFringeBenefit_P.Size = New System.Drawing.Size(128, 27)
        Me.uccFringeBenefit_P.TabIndex = 2
        '
        'uccFringeBenefit_D
        '
        Me.uccFringeBenefit_D.BackColor = System.Drawing.Color.Transparent
        Me.uccFringeBenefit_D.Location = New System.Drawing.Point(590, 91)
        Me.uccFringeBenefit_D.Name = "uccFringeBenefit_D"
        Me.uccFringeBenefit_D.ShowCalc = True
        Me.uccFringeBenefit_D.ShowHelp = True
        Me.uccFringeBenefit_D.Size = New System.Drawing.Size(128, 27)
        Me.uccFringeBenefit_D.TabIndex = 7
        '
        'Label26
        '
        Me.Label26.AutoSize = True
        Me.Label26.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Bold)
        Me.Label26.Location = New System.Drawing.Point(9, 97)
        Me.Label26.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label26.Name = "Label26"
        Me.Label26.Size = New System.Drawing.Size(191, 15)
        Me.Label26.TabIndex = 98
        Me.Label26.Text = "8. Fringe benefits of employment"
        '
        'Label8
        '
        Me.Label8.AutoSize = True
        Me.Label8.Font = New System.Drawing.Font("Arial", 9.0!)
        Me.Label8.Location = New System.Drawing.Point(24, 74)
        Me.Label8.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label8.Name = "Label8"
        Me.Label8.Size = New System.Drawing.Size(338, 15)
        Me.Label8.TabIndex = 95
        Me.Label8.Text = "(Such as meals, lodging, memberships, automobiles, other)"
        '
        'uccEmpBenefit_P
        '
        Me.uccEmpBenefit_P.BackColor = System.Drawing.Color.Transparent
        Me.uccEmpBenefit_P.Location = New System.Drawing.Point(424, 53)
        Me.uccEmpBenefit_P.Name = "uccEmpBenefit_P"
        Me.uccEmpBenefit_P.ShowCalc = True
        Me.uccEmpBenefit_P.ShowHelp = True
        Me.uccEmpBenefit_P.Size = New System.Drawing.Size(128, 27)
        Me.uccEmpBenefit_P.TabIndex = 1
        '
        'uccEmpBenefit_D
        '
        Me.uccEmpBenefit_D.BackColor = System.Drawing.Color.Transparent
        Me.uccEmpBenefit_D.Location = New System.Drawing.Point(590, 53)
        Me.uccEmpBenefit_D.Name = "uccEmpBenefit_D"
        Me.uccEmpBenefit_D.ShowCalc = True
        Me.uccEmpBenefit_D.ShowHelp = True
        Me.uccEmpBenefit_D.Size = New System.Drawing.Size(128, 27)
        Me.uccEmpBenefit_D.TabIndex = 6
        '
        'Label6
        '
        Me.Label6.AutoSize = True
        Me.Label6.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Bold)
        Me.Label6.Location = New System.Drawing.Point(9, 59)
        Me.Label6.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label6.Name = "Label6"
        Me.Label6.Size = New System.Drawing.Size(365, 15)
        Me.Label6.TabIndex = 83
        Me.Label6.Text = "7. Employment benefits that confer personal economic benefits"
        '
        'uccNIPA_P
        '
        Me.uccNIPA_P.BackColor = System.Drawing.Color.Transparent
        Me.uccNIPA_P.Location = New System.Drawing.Point(424, 20)
        Me.uccNIPA_P.Name = "uccNIPA_P"
        Me.uccNIPA_P.ShowCalc = True
        Me.uccNIPA_P.ShowHelp = True
        Me.uccNIPA_P.Size = New System.Drawing.Size(128, 27)
        Me.uccNIPA_P.TabIndex = 0
        '
        'uccNIPA_D
        '
        Me.uccNIPA_D.BackColor = System.Drawing.Color.Transparent
        Me.uccNIPA_D.Location = New System.Drawing.Point(590, 20)
        Me.uccNIPA_D.Name = "uccNIPA_D"
        Me.uccNIPA_D.ShowCalc = True
        Me.uccNIPA_D.ShowHelp = True
        Me.uccNIPA_D.Size = New System.Drawing.Size(128, 27)
        Me.uccNIPA_D.TabIndex = 5
        '
        'ucWsIncome
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(96.0!, 96.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Dpi
        Me.AutoScroll = True
        Me.BackColor = System.Drawing.Color.Transparent
        Me.Controls.Add(Me.grpNonMandatoryIncome)
        Me.Controls.Add(Me.grpMandatoryIncome)
        Me.Controls.Add(Me.txtNotes)
        Me.Controls.Add(Me.uneIncome_Total_D)
        Me.Controls.Add(Me.pnlHeading)
        Me.Controls.Add(Me.uneIncome_Total_P)
        Me.Controls.Add(Me.uneGrossIncome_P)
        Me.Controls.Add(Me.lblNotes)
        Me.Controls.Add(Me.uneGrossIncome_D)
        Me.Controls.Add(Me.Label33)
        Me.Controls.Add(Me.Label7)
        Me.Name = "ucWsIncome"
        Me.Size = New System.Drawing.Size(750, 1012)
        CType(Me.uneOtherSource_P, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.uneOtherSource_D, System.ComponentModel.ISupportInitialize).EndInit()
        Me.Panel1.ResumeLayout(False)
        Me.Panel1.PerformLayout()
        CType(Me.uneTotMand_P, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.uneTotMand_D, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.uneSelfEmp_D, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.uneSelfEmp_P, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.uneIncome_Total_D, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.uneIncome_Total_P, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.uneGrossIncome_D, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.uneGrossIncome_P, System.ComponentModel.ISupportInitialize).EndInit()
        Me.pnlHeading.ResumeLayout(False)
        Me.pnlHeading.PerformLayout()
        Me.grpMandatoryIncome.ResumeLayout(False)
        Me.grpNonMandatoryIncome.ResumeLayout(False)
        Me.grpNonMandatoryIncome.PerformLayout()
        CType(Me.uneTotNonMand_P, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.uneTotNonMand_D, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents Label4 As System.Windows.Forms.Label
    Friend WithEvents Label5 As System.Windows.Forms.Label
    Friend WithEvents Label13 As System.Windows.Forms.Label
    Friend WithEvents Label14 As System.Windows.Forms.Label
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents Label12 As System.Windows.Forms.Label
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents Label15 As System.Windows.Forms.Label
    Friend WithEvents Label20 As System.Windows.Forms.Label
    Friend WithEvents Label11 As System.Windows.Forms.Label
    Friend WithEvents Label16 As System.Windows.Forms.Label
    Friend WithEvents uccInvestment_P As ucCalcAmount
    Friend WithEvents Label21 As System.Windows.Forms.Label
    Friend WithEvents uccSalaries_P As ucCalcAmount
    Friend WithEvents uccDeferredComp_P As ucCalcAmount
    Friend WithEvents Label22 As System.Windows.Forms.Label
    Friend WithEvents uccVeterans_P As ucCalcAmount
    Friend WithEvents uccFormer_P As ucCalcAmount
    Friend WithEvents Label23 As System.Windows.Forms.Label
    Friend WithEvents uccPension_P As ucCalcAmount
    Friend WithEvents uccInvestment_D As ucCalcAmount
    Friend WithEvents uccSalaries_D As ucCalcAmount
    Friend WithEvents uccAnnuity_P As ucCalcAmount
    Friend WithEvents uccDeferredComp_D As ucCalcAmount
    Friend WithEvents uccSSBenefit_P As ucCalcAmount
    Friend WithEvents uccVeterans_D As ucCalcAmount
    Friend WithEvents uccFormer_D As ucCalcAmount
    Friend WithEvents uccWorkersComp_P As ucCalcAmount
    Friend WithEvents uccPension_D As ucCalcAmount
    Friend WithEvents uccUnEmpMent_P As ucCalcAmount
    Friend WithEvents uccAnnuity_D As ucCalcAmount
    Friend WithEvents uccDisabilityIns_P As ucCalcAmount
    Friend WithEvents uccSSBenefit_D As ucCalcAmount
    Friend WithEvents uccFellowship_P As ucCalcAmount
    Friend WithEvents uccWorkersComp_D As ucCalcAmount
    Friend WithEvents uccDepreciation_P As ucCalcAmount
    Friend WithEvents uccUnEmpMent_D As ucCalcAmount
    Friend WithEvents uccEnterainment_P As ucCalcAmount
    Friend WithEvents uccDisabilityIns_D As ucCalcAmount
    Friend WithEvents uccNIPA_P As ucCalcAmount
    Friend WithEvents uccFellowship_D As ucCalcAmount
    Friend WithEvents uccDepreciation_D As ucCalcAmount
    Friend WithEvents uccEnterainment_D As ucCalcAmount
    Friend WithEvents uccNIPA_D As ucCalcAmount
    Friend WithEvents Label9 As System.Windows.Forms.Label
    Friend WithEvents Label24 As System.Windows.Forms.Label
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents Label18 As System.Windows.Forms.Label
    Friend WithEvents Label25 As System.Windows.Forms.Label
    Private WithEvents uneOtherSource_P As Infragistics.Win.UltraWinEditors.UltraNumericEditor
    Private WithEvents uneOtherSource_D As Infragistics.Win.UltraWinEditors.UltraNumericEditor
    Friend WithEvents Panel1 As System.Windows.Forms.Panel
    Private WithEvents uneSelfEmp_D As Infragistics.Win.UltraWinEditors.UltraNumericEditor
    Private WithEvents uneSelfEmp_P As Infragistics.Win.UltraWinEditors.UltraNumericEditor
    Private WithEvents uneGrossIncome_D As Infragistics.Win.UltraWinEditors.UltraNumericEditor
    Private WithEvents uneGrossIncome_P As Infragistics.Win.UltraWinEditors.UltraNumericEditor
    Friend WithEvents Label7 As System.Windows.Forms.Label
    Private WithEvents uneIncome_Total_D As Infragistics.Win.UltraWinEditors.UltraNumericEditor
    Private WithEvents uneIncome_Total_P As Infragistics.Win.UltraWinEditors.UltraNumericEditor
    Friend WithEvents Label33 As System.Windows.Forms.Label
    Friend WithEvents lblNotes As System.Windows.Forms.Label
    Friend WithEvents txtNotes As System.Windows.Forms.TextBox
    Friend WithEvents pnlHeading As System.Windows.Forms.Panel
    Friend WithEvents lblCustodialSep As System.Windows.Forms.Label
    Friend WithEvents lblNonCustodialSep As System.Windows.Forms.Label
    Friend WithEvents Label19 As System.Windows.Forms.Label
    Friend WithEvents lblAllAmountsMustbeWeekly As System.Windows.Forms.Label
    Friend WithEvents grpMandatoryIncome As System.Windows.Forms.GroupBox
    Friend WithEvents Label10 As System.Windows.Forms.Label
    Friend WithEvents Label17 As System.Windows.Forms.Label
    Friend WithEvents grpNonMandatoryIncome As System.Windows.Forms.GroupBox
    Friend WithEvents Label8 As System.Windows.Forms.Label
    Friend WithEvents uccEmpBenefit_P As ucCalcAmount
    Friend WithEvents uccEmpBenefit_D As ucCalcAmount
    Friend WithEvents Label6 As System.Windows.Forms.Label
    Friend WithEvents uccFriendMoney_P As ucCalcAmount
    Friend WithEvents uccFriendMoney_D As ucCalcAmount
    Friend WithEvents Label27 As System.Windows.Forms.Label
    Friend WithEvents uccFringeBenefit_P As ucCalcAmount
    Friend WithEvents uccFringeBenefit_D As ucCalcAmount
    Friend WithEvents Label26 As System.Windows.Forms.Label
    Private WithEvents uneTotMand_P As Infragistics.Win.UltraWinEditors.UltraNumericEditor
    Private WithEvents uneTotMand_D As Infragistics.Win.UltraWinEditors.UltraNumericEditor
    Friend WithEvents Label28 As System.Windows.Forms.Label
    Private WithEvents uneTotNonMand_P As Infragistics.Win.UltraWinEditors.UltraNumericEditor
    Private WithEvents uneTotNonMand_D As Infragistics.Win.UltraWinEditors.UltraNumericEditor
    Friend WithEvents Label29 As System.Windows.Forms.Label

End Class
End Namespace
