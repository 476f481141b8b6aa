Partial Class ucTaxAllocation
    Inherits System.Windows.Forms.UserControl

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  Do not modify it
    'using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Dim Appearance41 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim Appearance2 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim Appearance62 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim Appearance60 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim Appearance57 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim Appearance58 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim Appearance59 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim Appearance52 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim Appearance53 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim Appearance54 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim Appearance55 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim Appearance56 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim Appearance3 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim Appearance4 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim Appearance5 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim Appearance6 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim Appearance7 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim Appearance8 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim Appearance61 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim Appearance1 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim Appearance10 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim Appearance9 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim Appearance11 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim Appearance12 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim Appearance13 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim Appearance14 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim Appearance15 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim Appearance16 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim Appearance17 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Me.grpTaxReturnInfo = New System.Windows.Forms.GroupBox()
        Me.unePerTotalTaxableInc_S = New Infragistics.Win.UltraWinEditors.UltraCurrencyEditor()
        Me.unePerTotalTaxableInc_Y = New Infragistics.Win.UltraWinEditors.UltraCurrencyEditor()
        Me.uneTotaIncTax_J = New Infragistics.Win.UltraWinEditors.UltraNumericEditor()
        Me.uneTotaIncTax_Y = New Infragistics.Win.UltraWinEditors.UltraNumericEditor()
        Me.uneTotalDirectTaxDed_J = New Infragistics.Win.UltraWinEditors.UltraNumericEditor()
        Me.uneTotalDirectTaxDed_Y = New Infragistics.Win.UltraWinEditors.UltraNumericEditor()
        Me.uneTotalIncTaxAllocation_J = New Infragistics.Win.UltraWinEditors.UltraNumericEditor()
        Me.uneTotalIncTaxAllocation_Y = New Infragistics.Win.UltraWinEditors.UltraNumericEditor()
        Me.GroupBox4 = New System.Windows.Forms.GroupBox()
        Me.Label35 = New System.Windows.Forms.Label()
        Me.Label33 = New System.Windows.Forms.Label()
        Me.uneOtherStWithdrawal_J = New Infragistics.Win.UltraWinEditors.UltraNumericEditor()
        Me.uneMedicareDeduction_J = New Infragistics.Win.UltraWinEditors.UltraNumericEditor()
        Me.Label34 = New System.Windows.Forms.Label()
        Me.ucaOtherStWithdrawal_S = New CISAmountCtl.ucAmount()
        Me.uneSSDeduction_J = New Infragistics.Win.UltraWinEditors.UltraNumericEditor()
        Me.ucaOtherStWithdrawal_Y = New CISAmountCtl.ucAmount()
        Me.ucaMedicareDeduction_S = New CISAmountCtl.ucAmount()
        Me.ucaMedicareDeduction_Y = New CISAmountCtl.ucAmount()
        Me.ucaSSDeduction_S = New CISAmountCtl.ucAmount()
        Me.ucaSSDeduction_Y = New CISAmountCtl.ucAmount()
        Me.GroupBox3 = New System.Windows.Forms.GroupBox()
        Me.uneStateIncTax_Y = New Infragistics.Win.UltraWinEditors.UltraNumericEditor()
        Me.Label31 = New System.Windows.Forms.Label()
        Me.uneFedIncTax_Y = New Infragistics.Win.UltraWinEditors.UltraNumericEditor()
        Me.uneStateIncTax_S = New Infragistics.Win.UltraWinEditors.UltraNumericEditor()
        Me.Label30 = New System.Windows.Forms.Label()
        Me.uneFedIncTax_S = New Infragistics.Win.UltraWinEditors.UltraNumericEditor()
        Me.ucaStateIncTax_J = New CISAmountCtl.ucAmount()
        Me.ucaFedIncTax_J = New CISAmountCtl.ucAmount()
        Me.Label37 = New System.Windows.Forms.Label()
        Me.uneTotalTaxableInc_Y = New Infragistics.Win.UltraWinEditors.UltraNumericEditor()
        Me.uneTotalIncome_Y = New Infragistics.Win.UltraWinEditors.UltraNumericEditor()
        Me.Label36 = New System.Windows.Forms.Label()
        Me.Label32 = New System.Windows.Forms.Label()
        Me.uneTotalTaxableInc_J = New Infragistics.Win.UltraWinEditors.UltraNumericEditor()
        Me.uneTotalIncome_J = New Infragistics.Win.UltraWinEditors.UltraNumericEditor()
        Me.uneTotalTaxableInc_S = New Infragistics.Win.UltraWinEditors.UltraNumericEditor()
        Me.uneTotaIncTax_S = New Infragistics.Win.UltraWinEditors.UltraNumericEditor()
        Me.uneTotalIncome_S = New Infragistics.Win.UltraWinEditors.UltraNumericEditor()
        Me.uneTotalDirectTaxDed_S = New Infragistics.Win.UltraWinEditors.UltraNumericEditor()
        Me.Label29 = New System.Windows.Forms.Label()
        Me.uneTotalIncTaxAllocation_S = New Infragistics.Win.UltraWinEditors.UltraNumericEditor()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.uneGrossEarnedInc_Y = New Infragistics.Win.UltraWinEditors.UltraNumericEditor()
        Me.uneGrossEarnedInc_S = New Infragistics.Win.UltraWinEditors.UltraNumericEditor()
        Me.uneGrossEarnedInc_J = New Infragistics.Win.UltraWinEditors.UltraNumericEditor()
        Me.GroupBox2 = New System.Windows.Forms.GroupBox()
        Me.ucaTaxableInt_J = New CISAmountCtl.ucAmount()
        Me.ucaTaxableInt_S = New CISAmountCtl.ucAmount()
        Me.ucaTaxableInt_Y = New CISAmountCtl.ucAmount()
        Me.Label18 = New System.Windows.Forms.Label()
        Me.ucaTaxExemptInt_J = New CISAmountCtl.ucAmount()
        Me.ucaTaxExemptInt_S = New CISAmountCtl.ucAmount()
        Me.ucaTaxExemptInt_Y = New CISAmountCtl.ucAmount()
        Me.ucaOtherIncome_J = New CISAmountCtl.ucAmount()
        Me.ucaTaxableSSBenefits_J = New CISAmountCtl.ucAmount()
        Me.Label3 = New System.Windows.Forms.Label()
        Me.ucaSSBenefits_J = New CISAmountCtl.ucAmount()
        Me.Label38 = New System.Windows.Forms.Label()
        Me.ucaIRADistrib_J = New CISAmountCtl.ucAmount()
        Me.Label26 = New System.Windows.Forms.Label()
        Me.ucaOrdinaryDiv_Y = New CISAmountCtl.ucAmount()
        Me.ucaUnEmpComp_J = New CISAmountCtl.ucAmount()
        Me.ucaOrdinaryDiv_S = New CISAmountCtl.ucAmount()
        Me.Label25 = New System.Windows.Forms.Label()
        Me.ucaOtherGainOrLoss_J = New CISAmountCtl.ucAmount()
        Me.ucaFarmIncLoss_J = New CISAmountCtl.ucAmount()
        Me.ucaQualifiedDiv_S = New CISAmountCtl.ucAmount()
        Me.Label24 = New System.Windows.Forms.Label()
        Me.ucaTaxableRefunds_S = New CISAmountCtl.ucAmount()
        Me.Label23 = New System.Windows.Forms.Label()
        Me.Label10 = New System.Windows.Forms.Label()
        Me.ucaOtherIncome_Y = New CISAmountCtl.ucAmount()
        Me.ucaRentalIncome_J = New CISAmountCtl.ucAmount()
        Me.ucaTaxableSSBenefits_Y = New CISAmountCtl.ucAmount()
        Me.ucaQualifiedDiv_Y = New CISAmountCtl.ucAmount()
        Me.ucaSSBenefits_Y = New CISAmountCtl.ucAmount()
        Me.ucaTaxableRefunds_Y = New CISAmountCtl.ucAmount()
        Me.ucaUnEmpComp_Y = New CISAmountCtl.ucAmount()
        Me.ucaCapGainOrLoss_J = New CISAmountCtl.ucAmount()
        Me.ucaFarmIncLoss_Y = New CISAmountCtl.ucAmount()
        Me.ucaTaxablePensions_J = New CISAmountCtl.ucAmount()
        Me.ucaOtherIncome_S = New CISAmountCtl.ucAmount()
        Me.Label4 = New System.Windows.Forms.Label()
        Me.ucaTaxableSSBenefits_S = New CISAmountCtl.ucAmount()
        Me.Label5 = New System.Windows.Forms.Label()
        Me.ucaSSBenefits_S = New CISAmountCtl.ucAmount()
        Me.Label22 = New System.Windows.Forms.Label()
        Me.ucaUnEmpComp_S = New CISAmountCtl.ucAmount()
        Me.Label9 = New System.Windows.Forms.Label()
        Me.ucaFarmIncLoss_S = New CISAmountCtl.ucAmount()
        Me.ucaOrdinaryDiv_J = New CISAmountCtl.ucAmount()
        Me.ucaPensions_J = New CISAmountCtl.ucAmount()
        Me.Label6 = New System.Windows.Forms.Label()
        Me.ucaAlimonyRecd_J = New CISAmountCtl.ucAmount()
        Me.Label21 = New System.Windows.Forms.Label()
        Me.ucaQualifiedDiv_J = New CISAmountCtl.ucAmount()
        Me.ucaTaxableRefunds_J = New CISAmountCtl.ucAmount()
        Me.ucaTaxableIRADistrib_J = New CISAmountCtl.ucAmount()
        Me.ucaRentalIncome_Y = New CISAmountCtl.ucAmount()
        Me.Label8 = New System.Windows.Forms.Label()
        Me.ucaAlimonyRecd_Y = New CISAmountCtl.ucAmount()
        Me.Label20 = New System.Windows.Forms.Label()
        Me.ucaAlimonyRecd_S = New CISAmountCtl.ucAmount()
        Me.ucaCapGainOrLoss_S = New CISAmountCtl.ucAmount()
        Me.ucaTaxablePensions_Y = New CISAmountCtl.ucAmount()
        Me.Label7 = New System.Windows.Forms.Label()
        Me.ucaOtherGainOrLoss_S = New CISAmountCtl.ucAmount()
        Me.ucaIRADistrib_S = New CISAmountCtl.ucAmount()
        Me.ucaPensions_Y = New CISAmountCtl.ucAmount()
        Me.ucaCapGainOrLoss_Y = New CISAmountCtl.ucAmount()
        Me.ucaOtherGainOrLoss_Y = New CISAmountCtl.ucAmount()
        Me.Label11 = New System.Windows.Forms.Label()
        Me.ucaIRADistrib_Y = New CISAmountCtl.ucAmount()
        Me.ucaRentalIncome_S = New CISAmountCtl.ucAmount()
        Me.ucaTaxableIRADistrib_S = New CISAmountCtl.ucAmount()
        Me.ucaTaxableIRADistrib_Y = New CISAmountCtl.ucAmount()
        Me.ucaPensions_S = New CISAmountCtl.ucAmount()
        Me.ucaTaxablePensions_S = New CISAmountCtl.ucAmount()
        Me.GroupBox1 = New System.Windows.Forms.GroupBox()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.uneSelfEmpInc_J = New Infragistics.Win.UltraWinEditors.UltraNumericEditor()
        Me.uneMedicareWages_J = New Infragistics.Win.UltraWinEditors.UltraNumericEditor()
        Me.ucaMedicareWages_S = New CISAmountCtl.ucAmount()
        Me.ucaMedicareWages_Y = New CISAmountCtl.ucAmount()
        Me.Label16 = New System.Windows.Forms.Label()
        Me.ucaSelfEmpInc_S = New CISAmountCtl.ucAmount()
        Me.ucaSelfEmpInc_Y = New CISAmountCtl.ucAmount()
        Me.Label17 = New System.Windows.Forms.Label()
        Me.Label14 = New System.Windows.Forms.Label()
        Me.Label15 = New System.Windows.Forms.Label()
        Me.Label13 = New System.Windows.Forms.Label()
        Me.Label28 = New System.Windows.Forms.Label()
        Me.Label27 = New System.Windows.Forms.Label()
        Me.Label19 = New System.Windows.Forms.Label()
        Me.grpTaxReturnInfo.SuspendLayout()
        CType(Me.unePerTotalTaxableInc_S, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.unePerTotalTaxableInc_Y, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.uneTotaIncTax_J, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.uneTotaIncTax_Y, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.uneTotalDirectTaxDed_J, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.uneTotalDirectTaxDed_Y, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.uneTotalIncTaxAllocation_J, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.uneTotalIncTaxAllocation_Y, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.GroupBox4.SuspendLayout()
        CType(Me.uneOtherStWithdrawal_J, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.uneMedicareDeduction_J, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.uneSSDeduction_J, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.GroupBox3.SuspendLayout()
        CType(Me.uneStateIncTax_Y, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.uneFedIncTax_Y, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.uneStateIncTax_S, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.uneFedIncTax_S, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.uneTotalTaxableInc_Y, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.uneTotalIncome_Y, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.uneTotalTaxableInc_J, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.uneTotalIncome_J, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.uneTotalTaxableInc_S, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.uneTotaIncTax_S, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.uneTotalIncome_S, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.uneTotalDirectTaxDed_S, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.uneTotalIncTaxAllocation_S, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.uneGrossEarnedInc_Y, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.uneGrossEarnedInc_S, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.uneGrossEarnedInc_J, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.GroupBox2.SuspendLayout()
        Me.GroupBox1.SuspendLayout()
        CType(Me.uneSelfEmpInc_J, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.uneMedicareWages_J, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'grpTaxReturnInfo
        '
        Me.grpTaxReturnInfo.Controls.Add(Me.unePerTotalTaxableInc_S)
        Me.grpTaxReturnInfo.Controls.Add(Me.unePerTotalTaxableInc_Y)
        Me.grpTaxReturnInfo.Controls.Add(Me.uneTotaIncTax_J)
        Me.grpTaxReturnInfo.Controls.Add(Me.uneTotaIncTax_Y)
        Me.grpTaxReturnInfo.Controls.Add(Me.uneTotalDirectTaxDed_J)
        Me.grpTaxReturnInfo.Controls.Add(Me.uneTotalDirectTaxDed_Y)
        Me.grpTaxReturnInfo.Controls.Add(Me.uneTotalIncTaxAllocation_J)
        Me.grpTaxReturnInfo.Controls.Add(Me.uneTotalIncTaxAllocation_Y)
        Me.grpTaxReturnInfo.Controls.Add(Me.GroupBox4)
        Me.grpTaxReturnInfo.Controls.Add(Me.GroupBox3)
        Me.grpTaxReturnInfo.Controls.Add(Me.Label37)
        Me.grpTaxReturnInfo.Controls.Add(Me.uneTotalTaxableInc_Y)
        Me.grpTaxReturnInfo.Controls.Add(Me.uneTotalIncome_Y)
        Me.grpTaxReturnInfo.Controls.Add(Me.Label36)
        Me.grpTaxReturnInfo.Controls.Add(Me.Label32)
        Me.grpTaxReturnInfo.Controls.Add(Me.uneTotalTaxableInc_J)
        Me.grpTaxReturnInfo.Controls.Add(Me.uneTotalIncome_J)
        Me.grpTaxReturnInfo.Controls.Add(Me.uneTotalTaxableInc_S)
        Me.grpTaxReturnInfo.Controls.Add(Me.uneTotaIncTax_S)
        Me.grpTaxReturnInfo.Controls.Add(Me.uneTotalIncome_S)
        Me.grpTaxReturnInfo.Controls.Add(Me.uneTotalDirectTaxDed_S)
        Me.grpTaxReturnInfo.Controls.Add(Me.Label29)
        Me.grpTaxReturnInfo.Controls.Add(Me.uneTotalIncTaxAllocation_S)
        Me.grpTaxReturnInfo.Controls.Add(Me.Label2)
        Me.grpTaxReturnInfo.Controls.Add(Me.uneGrossEarnedInc_Y)
        Me.grpTaxReturnInfo.Controls.Add(Me.uneGrossEarnedInc_S)
        Me.grpTaxReturnInfo.Controls.Add(Me.uneGrossEarnedInc_J)
        Me.grpTaxReturnInfo.Controls.Add(Me.GroupBox2)
        Me.grpTaxReturnInfo.Controls.Add(Me.GroupBox1)
        Me.grpTaxReturnInfo.Controls.Add(Me.Label14)
        Me.grpTaxReturnInfo.Controls.Add(Me.Label15)
        Me.grpTaxReturnInfo.Controls.Add(Me.Label13)
        Me.grpTaxReturnInfo.Controls.Add(Me.Label28)
        Me.grpTaxReturnInfo.Controls.Add(Me.Label27)
        Me.grpTaxReturnInfo.Controls.Add(Me.Label19)
        Me.grpTaxReturnInfo.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.grpTaxReturnInfo.Location = New System.Drawing.Point(6, 0)
        Me.grpTaxReturnInfo.Name = "grpTaxReturnInfo"
        Me.grpTaxReturnInfo.Size = New System.Drawing.Size(704, 976)
        Me.grpTaxReturnInfo.TabIndex = 0
        Me.grpTaxReturnInfo.TabStop = False
        Me.grpTaxReturnInfo.Text = "Last Year’s Values"
        '
        'unePerTotalTaxableInc_S
        '
        Appearance41.BackColor = System.Drawing.Color.Red
        Appearance41.BackColorDisabled = System.Drawing.Color.Red
        Appearance41.FontData.BoldAsString = "False"
        Appearance41.FontData.Name = "Courier New"
        Appearance41.ForeColorDisabled = System.Drawing.Color.White
        Me.unePerTotalTaxableInc_S.Appearance = Appearance41
        Me.unePerTotalTaxableInc_S.BackColor = System.Drawing.Color.Red
        Me.unePerTotalTaxableInc_S.Enabled = False
        Me.unePerTotalTaxableInc_S.Font = New System.Drawing.Font("Courier New", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.unePerTotalTaxableInc_S.FormatString = "#,##0.00;-#,##0.00"
        Me.unePerTotalTaxableInc_S.Location = New System.Drawing.Point(488, 671)
        Me.unePerTotalTaxableInc_S.MaskInput = "-nnn,nnn,nnn.nn"
        Me.unePerTotalTaxableInc_S.Name = "unePerTotalTaxableInc_S"
        Me.unePerTotalTaxableInc_S.PromptChar = Global.Microsoft.VisualBasic.ChrW(32)
        Me.unePerTotalTaxableInc_S.Size = New System.Drawing.Size(58, 23)
        Me.unePerTotalTaxableInc_S.TabIndex = 51
        Me.unePerTotalTaxableInc_S.TabNavigation = Infragistics.Win.UltraWinMaskedEdit.MaskedEditTabNavigation.NextControl
        Me.unePerTotalTaxableInc_S.TabStop = False
        '
        'unePerTotalTaxableInc_Y
        '
        Appearance2.BackColor = System.Drawing.Color.Red
        Appearance2.BackColorDisabled = System.Drawing.Color.Red
        Appearance2.FontData.BoldAsString = "False"
        Appearance2.FontData.Name = "Courier New"
        Appearance2.ForeColorDisabled = System.Drawing.Color.White
        Me.unePerTotalTaxableInc_Y.Appearance = Appearance2
        Me.unePerTotalTaxableInc_Y.BackColor = System.Drawing.Color.Red
        Me.unePerTotalTaxableInc_Y.Enabled = False
        Me.unePerTotalTaxableInc_Y.Font = New System.Drawing.Font("Courier New", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.unePerTotalTaxableInc_Y.FormatString = "#,##0.00;-#,##0.00"
        Me.unePerTotalTaxableInc_Y.Location = New System.Drawing.Point(358, 671)
        Me.unePerTotalTaxableInc_Y.MaskInput = "-nnn,nnn,nnn.nn"
        Me.unePerTotalTaxableInc_Y.Name = "unePerTotalTaxableInc_Y"
        Me.unePerTotalTaxableInc_Y.PromptChar = Global.Microsoft.VisualBasic.ChrW(32)
        Me.unePerTotalTaxableInc_Y.Size = New System.Drawing.Size(58, 23)
        Me.unePerTotalTaxableInc_Y.TabIndex = 51
        Me.unePerTotalTaxableInc_Y.TabNavigation = Infragistics.Win.UltraWinMaskedEdit.MaskedEditTabNavigation.NextControl
        Me.unePerTotalTaxableInc_Y.TabStop = False
        '
        'uneTotaIncTax_J
        '
        Appearance62.BackColor = System.Drawing.Color.Red
        Appearance62.BackColorDisabled = System.Drawing.Color.Red
        Appearance62.FontData.BoldAsString = "False"
        Appearance62.FontData.Name = "Courier New"
        Appearance62.ForeColorDisabled = System.Drawing.Color.White
        Me.uneTotaIncTax_J.Appearance = Appearance62
        Me.uneTotaIncTax_J.BackColor = System.Drawing.Color.Red
        Me.uneTotaIncTax_J.Enabled = False
        Me.uneTotaIncTax_J.Font = New System.Drawing.Font("Courier New", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.uneTotaIncTax_J.FormatString = "#,##0;-#,##0"
        Me.uneTotaIncTax_J.Location = New System.Drawing.Point(581, 948)
        Me.uneTotaIncTax_J.MaskInput = "-nnn,nnn,nnn"
        Me.uneTotaIncTax_J.Name = "uneTotaIncTax_J"
        Me.uneTotaIncTax_J.Nullable = True
        Me.uneTotaIncTax_J.PromptChar = Global.Microsoft.VisualBasic.ChrW(32)
        Me.uneTotaIncTax_J.Size = New System.Drawing.Size(92, 23)
        Me.uneTotaIncTax_J.SpinButtonAlignment = Infragistics.Win.ButtonAlignment.Left
        Me.uneTotaIncTax_J.TabIndex = 35
        Me.uneTotaIncTax_J.TabNavigation = Infragistics.Win.UltraWinMaskedEdit.MaskedEditTabNavigation.NextControl
        Me.uneTotaIncTax_J.Value = Nothing
        '
        'uneTotaIncTax_Y
        '
        Appearance60.BackColor = System.Drawing.Color.Red
        Appearance60.BackColorDisabled = System.Drawing.Color.Red
        Appearance60.FontData.BoldAsString = "False"
        Appearance60.FontData.Name = "Courier New"
        Appearance60.ForeColorDisabled = System.Drawing.Color.White
        Me.uneTotaIncTax_Y.Appearance = Appearance60
        Me.uneTotaIncTax_Y.BackColor = System.Drawing.Color.Red
        Me.uneTotaIncTax_Y.Enabled = False
        Me.uneTotaIncTax_Y.Font = New System.Drawing.Font("Courier New", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.uneTotaIncTax_Y.FormatString = "#,##0;-#,##0"
        Me.uneTotaIncTax_Y.Location = New System.Drawing.Point(324, 948)
        Me.uneTotaIncTax_Y.MaskInput = "-nnn,nnn,nnn"
        Me.uneTotaIncTax_Y.Name = "uneTotaIncTax_Y"
        Me.uneTotaIncTax_Y.Nullable = True
        Me.uneTotaIncTax_Y.PromptChar = Global.Microsoft.VisualBasic.ChrW(32)
        Me.uneTotaIncTax_Y.Size = New System.Drawing.Size(92, 23)
        Me.uneTotaIncTax_Y.SpinButtonAlignment = Infragistics.Win.ButtonAlignment.Left
        Me.uneTotaIncTax_Y.TabIndex = 33
        Me.uneTotaIncTax_Y.TabNavigation = Infragistics.Win.UltraWinMaskedEdit.MaskedEditTabNavigation.NextControl
        Me.uneTotaIncTax_Y.Value = Nothing
        '
        'uneTotalDirectTaxDed_J
        '
        Appearance57.BackColor = System.Drawing.Color.Red
        Appearance57.BackColorDisabled = System.Drawing.Color.Red
        Appearance57.FontData.BoldAsString = "False"
        Appearance57.FontData.Name = "Courier New"
        Appearance57.ForeColorDisabled = System.Drawing.Color.White
        Me.uneTotalDirectTaxDed_J.Appearance = Appearance57
        Me.uneTotalDirectTaxDed_J.BackColor = System.Drawing.Color.Red
        Me.uneTotalDirectTaxDed_J.Enabled = False
        Me.uneTotalDirectTaxDed_J.Font = New System.Drawing.Font("Courier New", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.uneTotalDirectTaxDed_J.FormatString = "#,##0;-#,##0"
        Me.uneTotalDirectTaxDed_J.Location = New System.Drawing.Point(581, 922)
        Me.uneTotalDirectTaxDed_J.MaskInput = "-nnn,nnn,nnn"
        Me.uneTotalDirectTaxDed_J.Name = "uneTotalDirectTaxDed_J"
        Me.uneTotalDirectTaxDed_J.Nullable = True
        Me.uneTotalDirectTaxDed_J.PromptChar = Global.Microsoft.VisualBasic.ChrW(32)
        Me.uneTotalDirectTaxDed_J.Size = New System.Drawing.Size(92, 23)
        Me.uneTotalDirectTaxDed_J.SpinButtonAlignment = Infragistics.Win.ButtonAlignment.Left
        Me.uneTotalDirectTaxDed_J.TabIndex = 31
        Me.uneTotalDirectTaxDed_J.TabNavigation = Infragistics.Win.UltraWinMaskedEdit.MaskedEditTabNavigation.NextControl
        Me.uneTotalDirectTaxDed_J.Value = Nothing
        '
        'uneTotalDirectTaxDed_Y
        '
        Appearance58.BackColor = System.Drawing.Color.Red
        Appearance58.BackColorDisabled = System.Drawing.Color.Red
        Appearance58.FontData.BoldAsString = "False"
        Appearance58.FontData.Name = "Courier New"
        Appearance58.ForeColorDisabled = System.Drawing.Color.White
        Me.uneTotalDirectTaxDed_Y.Appearance = Appearance58
        Me.uneTotalDirectTaxDed_Y.BackColor = System.Drawing.Color.Red
        Me.uneTotalDirectTaxDed_Y.Enabled = False
        Me.uneTotalDirectTaxDed_Y.Font = New System.Drawing.Font("Courier New", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.uneTotalDirectTaxDed_Y.FormatString = "#,##0;-#,##0"
        Me.uneTotalDirectTaxDed_Y.Location = New System.Drawing.Point(324, 922)
        Me.uneTotalDirectTaxDed_Y.MaskInput = "-nnn,nnn,nnn"
        Me.uneTotalDirectTaxDed_Y.Name = "uneTotalDirectTaxDed_Y"
        Me.uneTotalDirectTaxDed_Y.Nullable = True
        Me.uneTotalDirectTaxDed_Y.PromptChar = Global.Microsoft.VisualBasic.ChrW(32)
        Me.uneTotalDirectTaxDed_Y.Size = New System.Drawing.Size(92, 23)
        Me.uneTotalDirectTaxDed_Y.SpinButtonAlignment = Infragistics.Win.ButtonAlignment.Left
        Me.uneTotalDirectTaxDed_Y.TabIndex = 29
        Me.uneTotalDirectTaxDed_Y.TabNavigation = Infragistics.Win.UltraWinMaskedEdit.MaskedEditTabNavigation.NextControl
        Me.uneTotalDirectTaxDed_Y.Value = Nothing
        '
        'uneTotalIncTaxAllocation_J
        '
        Appearance59.BackColor = System.Drawing.Color.Red
        Appearance59.BackColorDisabled = System.Drawing.Color.Red
        Appearance59.FontData.BoldAsString = "False"
        Appearance59.FontData.Name = "Courier New"
        Appearance59.ForeColorDisabled = System.Drawing.Color.White
        Me.uneTotalIncTaxAllocation_J.Appearance = Appearance59
        Me.uneTotalIncTaxAllocation_J.BackColor = System.Drawing.Color.Red
        Me.uneTotalIncTaxAllocation_J.Enabled = False
        Me.uneTotalIncTaxAllocation_J.Font = New System.Drawing.Font("Courier New", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.uneTotalIncTaxAllocation_J.FormatString = "#,##0;-#,##0"
        Me.uneTotalIncTaxAllocation_J.Location = New System.Drawing.Point(581, 795)
        Me.uneTotalIncTaxAllocation_J.MaskInput = "-nnn,nnn,nnn"
        Me.uneTotalIncTaxAllocation_J.Name = "uneTotalIncTaxAllocation_J"
        Me.uneTotalIncTaxAllocation_J.Nullable = True
        Me.uneTotalIncTaxAllocation_J.PromptChar = Global.Microsoft.VisualBasic.ChrW(32)
        Me.uneTotalIncTaxAllocation_J.Size = New System.Drawing.Size(92, 23)
        Me.uneTotalIncTaxAllocation_J.SpinButtonAlignment = Infragistics.Win.ButtonAlignment.Left
        Me.uneTotalIncTaxAllocation_J.TabIndex = 26
        Me.uneTotalIncTaxAllocation_J.TabNavigation = Infragistics.Win.UltraWinMaskedEdit.MaskedEditTabNavigation.NextControl
        Me.uneTotalIncTaxAllocation_J.Value = Nothing
        '
        'uneTotalIncTaxAllocation_Y
        '
        Appearance52.BackColor = System.Drawing.Color.Red
        Appearance52.BackColorDisabled = System.Drawing.Color.Red
        Appearance52.FontData.BoldAsString = "False"
        Appearance52.FontData.Name = "Courier New"
        Appearance52.ForeColorDisabled = System.Drawing.Color.White
        Me.uneTotalIncTaxAllocation_Y.Appearance = Appearance52
        Me.uneTotalIncTaxAllocation_Y.BackColor = System.Drawing.Color.Red
        Me.uneTotalIncTaxAllocation_Y.Enabled = False
        Me.uneTotalIncTaxAllocation_Y.Font = New System.Drawing.Font("Courier New", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.uneTotalIncTaxAllocation_Y.FormatString = "#,##0;-#,##0"
        Me.uneTotalIncTaxAllocation_Y.Location = New System.Drawing.Point(324, 795)
        Me.uneTotalIncTaxAllocation_Y.MaskInput = "-nnn,nnn,nnn"
        Me.uneTotalIncTaxAllocation_Y.Name = "uneTotalIncTaxAllocation_Y"
        Me.uneTotalIncTaxAllocation_Y.Nullable = True
        Me.uneTotalIncTaxAllocation_Y.PromptChar = Global.Microsoft.VisualBasic.ChrW(32)
        Me.uneTotalIncTaxAllocation_Y.Size = New System.Drawing.Size(92, 23)
        Me.uneTotalIncTaxAllocation_Y.SpinButtonAlignment = Infragistics.Win.ButtonAlignment.Left
        Me.uneTotalIncTaxAllocation_Y.TabIndex = 24
        Me.uneTotalIncTaxAllocation_Y.TabNavigation = Infragistics.Win.UltraWinMaskedEdit.MaskedEditTabNavigation.NextControl
        Me.uneTotalIncTaxAllocation_Y.Value = Nothing
        '
        'GroupBox4
        '
        Me.GroupBox4.Controls.Add(Me.Label35)
        Me.GroupBox4.Controls.Add(Me.Label33)
        Me.GroupBox4.Controls.Add(Me.uneOtherStWithdrawal_J)
        Me.GroupBox4.Controls.Add(Me.uneMedicareDeduction_J)
        Me.GroupBox4.Controls.Add(Me.Label34)
        Me.GroupBox4.Controls.Add(Me.ucaOtherStWithdrawal_S)
        Me.GroupBox4.Controls.Add(Me.uneSSDeduction_J)
        Me.GroupBox4.Controls.Add(Me.ucaOtherStWithdrawal_Y)
        Me.GroupBox4.Controls.Add(Me.ucaMedicareDeduction_S)
        Me.GroupBox4.Controls.Add(Me.ucaMedicareDeduction_Y)
        Me.GroupBox4.Controls.Add(Me.ucaSSDeduction_S)
        Me.GroupBox4.Controls.Add(Me.ucaSSDeduction_Y)
        Me.GroupBox4.Location = New System.Drawing.Point(6, 818)
        Me.GroupBox4.Name = "GroupBox4"
        Me.GroupBox4.Size = New System.Drawing.Size(694, 101)
        Me.GroupBox4.TabIndex = 27
        Me.GroupBox4.TabStop = False
        Me.GroupBox4.Text = "Direct Tax Deductions"
        '
        'Label35
        '
        Me.Label35.AutoSize = True
        Me.Label35.Location = New System.Drawing.Point(6, 69)
        Me.Label35.Name = "Label35"
        Me.Label35.Size = New System.Drawing.Size(257, 15)
        Me.Label35.TabIndex = 8
        Me.Label35.Text = "30. Other State Withdrawals (Box 14 of W-2)"
        '
        'Label33
        '
        Me.Label33.AutoSize = True
        Me.Label33.Location = New System.Drawing.Point(5, 42)
        Me.Label33.Name = "Label33"
        Me.Label33.Size = New System.Drawing.Size(163, 15)
        Me.Label33.TabIndex = 4
        Me.Label33.Text = "29. Medicare (Box 6 of W-2)"
        '
        'uneOtherStWithdrawal_J
        '
        Appearance53.BackColor = System.Drawing.Color.Red
        Appearance53.BackColorDisabled = System.Drawing.Color.Red
        Appearance53.FontData.BoldAsString = "False"
        Appearance53.FontData.Name = "Courier New"
        Appearance53.ForeColorDisabled = System.Drawing.Color.White
        Me.uneOtherStWithdrawal_J.Appearance = Appearance53
        Me.uneOtherStWithdrawal_J.BackColor = System.Drawing.Color.Red
        Me.uneOtherStWithdrawal_J.Enabled = False
        Me.uneOtherStWithdrawal_J.Font = New System.Drawing.Font("Courier New", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.uneOtherStWithdrawal_J.FormatString = "#,##0;-#,##0"
        Me.uneOtherStWithdrawal_J.Location = New System.Drawing.Point(575, 67)
        Me.uneOtherStWithdrawal_J.MaskInput = "-nnn,nnn,nnn"
        Me.uneOtherStWithdrawal_J.Name = "uneOtherStWithdrawal_J"
        Me.uneOtherStWithdrawal_J.Nullable = True
        Me.uneOtherStWithdrawal_J.PromptChar = Global.Microsoft.VisualBasic.ChrW(32)
        Me.uneOtherStWithdrawal_J.Size = New System.Drawing.Size(92, 23)
        Me.uneOtherStWithdrawal_J.SpinButtonAlignment = Infragistics.Win.ButtonAlignment.Left
        Me.uneOtherStWithdrawal_J.TabIndex = 11
        Me.uneOtherStWithdrawal_J.TabNavigation = Infragistics.Win.UltraWinMaskedEdit.MaskedEditTabNavigation.NextControl
        Me.uneOtherStWithdrawal_J.Value = Nothing
        '
        'uneMedicareDeduction_J
        '
        Appearance54.BackColor = System.Drawing.Color.Red
        Appearance54.BackColorDisabled = System.Drawing.Color.Red
        Appearance54.FontData.BoldAsString = "False"
        Appearance54.FontData.Name = "Courier New"
        Appearance54.ForeColorDisabled = System.Drawing.Color.White
        Me.uneMedicareDeduction_J.Appearance = Appearance54
        Me.uneMedicareDeduction_J.BackColor = System.Drawing.Color.Red
        Me.uneMedicareDeduction_J.Enabled = False
        Me.uneMedicareDeduction_J.Font = New System.Drawing.Font("Courier New", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.uneMedicareDeduction_J.FormatString = "#,##0;-#,##0"
        Me.uneMedicareDeduction_J.Location = New System.Drawing.Point(575, 40)
        Me.uneMedicareDeduction_J.MaskInput = "-nnn,nnn,nnn"
        Me.uneMedicareDeduction_J.Name = "uneMedicareDeduction_J"
        Me.uneMedicareDeduction_J.Nullable = True
        Me.uneMedicareDeduction_J.PromptChar = Global.Microsoft.VisualBasic.ChrW(32)
        Me.uneMedicareDeduction_J.Size = New System.Drawing.Size(92, 23)
        Me.uneMedicareDeduction_J.SpinButtonAlignment = Infragistics.Win.ButtonAlignment.Left
        Me.uneMedicareDeduction_J.TabIndex = 7
        Me.uneMedicareDeduction_J.TabNavigation = Infragistics.Win.UltraWinMaskedEdit.MaskedEditTabNavigation.NextControl
        Me.uneMedicareDeduction_J.Value = Nothing
        '
        'Label34
        '
        Me.Label34.AutoSize = True
        Me.Label34.Location = New System.Drawing.Point(5, 17)
        Me.Label34.Name = "Label34"
        Me.Label34.Size = New System.Drawing.Size(195, 15)
        Me.Label34.TabIndex = 0
        Me.Label34.Text = "28. Social Security (Box 4 of W-2)"
        '
        'ucaOtherStWithdrawal_S
        '
        Me.ucaOtherStWithdrawal_S.BackColor = System.Drawing.Color.Transparent
        Me.ucaOtherStWithdrawal_S.Font = New System.Drawing.Font("Courier New", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ucaOtherStWithdrawal_S.Location = New System.Drawing.Point(444, 65)
        Me.ucaOtherStWithdrawal_S.Name = "ucaOtherStWithdrawal_S"
        Me.ucaOtherStWithdrawal_S.ShowCalc = True
        Me.ucaOtherStWithdrawal_S.ShowHelp = True
        Me.ucaOtherStWithdrawal_S.Size = New System.Drawing.Size(114, 28)
        Me.ucaOtherStWithdrawal_S.TabIndex = 5
        '
        'uneSSDeduction_J
        '
        Appearance55.BackColor = System.Drawing.Color.Red
        Appearance55.BackColorDisabled = System.Drawing.Color.Red
        Appearance55.FontData.BoldAsString = "False"
        Appearance55.FontData.Name = "Courier New"
        Appearance55.ForeColorDisabled = System.Drawing.Color.White
        Me.uneSSDeduction_J.Appearance = Appearance55
        Me.uneSSDeduction_J.BackColor = System.Drawing.Color.Red
        Me.uneSSDeduction_J.Enabled = False
        Me.uneSSDeduction_J.Font = New System.Drawing.Font("Courier New", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.uneSSDeduction_J.FormatString = "#,##0;-#,##0"
        Me.uneSSDeduction_J.Location = New System.Drawing.Point(575, 13)
        Me.uneSSDeduction_J.MaskInput = "-nnn,nnn,nnn"
        Me.uneSSDeduction_J.Name = "uneSSDeduction_J"
        Me.uneSSDeduction_J.Nullable = True
        Me.uneSSDeduction_J.PromptChar = Global.Microsoft.VisualBasic.ChrW(32)
        Me.uneSSDeduction_J.Size = New System.Drawing.Size(92, 23)
        Me.uneSSDeduction_J.SpinButtonAlignment = Infragistics.Win.ButtonAlignment.Left
        Me.uneSSDeduction_J.TabIndex = 3
        Me.uneSSDeduction_J.TabNavigation = Infragistics.Win.UltraWinMaskedEdit.MaskedEditTabNavigation.NextControl
        Me.uneSSDeduction_J.Value = Nothing
        '
        'ucaOtherStWithdrawal_Y
        '
        Me.ucaOtherStWithdrawal_Y.BackColor = System.Drawing.Color.Transparent
        Me.ucaOtherStWithdrawal_Y.Font = New System.Drawing.Font("Courier New", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ucaOtherStWithdrawal_Y.Location = New System.Drawing.Point(315, 65)
        Me.ucaOtherStWithdrawal_Y.Name = "ucaOtherStWithdrawal_Y"
        Me.ucaOtherStWithdrawal_Y.ShowCalc = True
        Me.ucaOtherStWithdrawal_Y.ShowHelp = True
        Me.ucaOtherStWithdrawal_Y.Size = New System.Drawing.Size(114, 28)
        Me.ucaOtherStWithdrawal_Y.TabIndex = 2
        '
        'ucaMedicareDeduction_S
        '
        Me.ucaMedicareDeduction_S.BackColor = System.Drawing.Color.Transparent
        Me.ucaMedicareDeduction_S.Font = New System.Drawing.Font("Courier New", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ucaMedicareDeduction_S.Location = New System.Drawing.Point(444, 38)
        Me.ucaMedicareDeduction_S.Name = "ucaMedicareDeduction_S"
        Me.ucaMedicareDeduction_S.ShowCalc = True
        Me.ucaMedicareDeduction_S.ShowHelp = True
        Me.ucaMedicareDeduction_S.Size = New System.Drawing.Size(114, 28)
        Me.ucaMedicareDeduction_S.TabIndex = 4
        '
        'ucaMedicareDeduction_Y
        '
        Me.ucaMedicareDeduction_Y.BackColor = System.Drawing.Color.Transparent
        Me.ucaMedicareDeduction_Y.Font = New System.Drawing.Font("Courier New", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ucaMedicareDeduction_Y.Location = New System.Drawing.Point(315, 38)
        Me.ucaMedicareDeduction_Y.Name = "ucaMedicareDeduction_Y"
        Me.ucaMedicareDeduction_Y.ShowCalc = True
        Me.ucaMedicareDeduction_Y.ShowHelp = True
        Me.ucaMedicareDeduction_Y.Size = New System.Drawing.Size(114, 28)
        Me.ucaMedicareDeduction_Y.TabIndex = 1
        '
        'ucaSSDeduction_S
        '
        Me.ucaSSDeduction_S.BackColor = System.Drawing.Color.Transparent
        Me.ucaSSDeduction_S.Font = New System.Drawing.Font("Courier New", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ucaSSDeduction_S.Location = New System.Drawing.Point(444, 11)
        Me.ucaSSDeduction_S.Name = "ucaSSDeduction_S"
        Me.ucaSSDeduction_S.ShowCalc = True
        Me.ucaSSDeduction_S.ShowHelp = True
        Me.ucaSSDeduction_S.Size = New System.Drawing.Size(114, 28)
        Me.ucaSSDeduction_S.TabIndex = 3
        '
        'ucaSSDeduction_Y
        '
        Me.ucaSSDeduction_Y.BackColor = System.Drawing.Color.Transparent
        Me.ucaSSDeduction_Y.Font = New System.Drawing.Font("Courier New", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ucaSSDeduction_Y.Location = New System.Drawing.Point(315, 11)
        Me.ucaSSDeduction_Y.Name = "ucaSSDeduction_Y"
        Me.ucaSSDeduction_Y.ShowCalc = True
        Me.ucaSSDeduction_Y.ShowHelp = True
        Me.ucaSSDeduction_Y.Size = New System.Drawing.Size(114, 28)
        Me.ucaSSDeduction_Y.TabIndex = 0
        '
        'GroupBox3
        '
        Me.GroupBox3.Controls.Add(Me.uneStateIncTax_Y)
        Me.GroupBox3.Controls.Add(Me.Label31)
        Me.GroupBox3.Controls.Add(Me.uneFedIncTax_Y)
        Me.GroupBox3.Controls.Add(Me.uneStateIncTax_S)
        Me.GroupBox3.Controls.Add(Me.Label30)
        Me.GroupBox3.Controls.Add(Me.uneFedIncTax_S)
        Me.GroupBox3.Controls.Add(Me.ucaStateIncTax_J)
        Me.GroupBox3.Controls.Add(Me.ucaFedIncTax_J)
        Me.GroupBox3.Location = New System.Drawing.Point(6, 721)
        Me.GroupBox3.Name = "GroupBox3"
        Me.GroupBox3.Size = New System.Drawing.Size(694, 69)
        Me.GroupBox3.TabIndex = 22
        Me.GroupBox3.TabStop = False
        Me.GroupBox3.Text = "Allocation of Taxes."
        '
        'uneStateIncTax_Y
        '
        Appearance56.BackColor = System.Drawing.Color.Red
        Appearance56.BackColorDisabled = System.Drawing.Color.Red
        Appearance56.FontData.BoldAsString = "False"
        Appearance56.FontData.Name = "Courier New"
        Appearance56.ForeColorDisabled = System.Drawing.Color.White
        Me.uneStateIncTax_Y.Appearance = Appearance56
        Me.uneStateIncTax_Y.BackColor = System.Drawing.Color.Red
        Me.uneStateIncTax_Y.Enabled = False
        Me.uneStateIncTax_Y.Font = New System.Drawing.Font("Courier New", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.uneStateIncTax_Y.FormatString = "#,##0;-#,##0"
        Me.uneStateIncTax_Y.Location = New System.Drawing.Point(318, 40)
        Me.uneStateIncTax_Y.MaskInput = "-nnn,nnn,nnn"
        Me.uneStateIncTax_Y.Name = "uneStateIncTax_Y"
        Me.uneStateIncTax_Y.Nullable = True
        Me.uneStateIncTax_Y.PromptChar = Global.Microsoft.VisualBasic.ChrW(32)
        Me.uneStateIncTax_Y.Size = New System.Drawing.Size(92, 23)
        Me.uneStateIncTax_Y.SpinButtonAlignment = Infragistics.Win.ButtonAlignment.Left
        Me.uneStateIncTax_Y.TabIndex = 5
        Me.uneStateIncTax_Y.TabNavigation = Infragistics.Win.UltraWinMaskedEdit.MaskedEditTabNavigation.NextControl
        Me.uneStateIncTax_Y.Value = Nothing
        '
        'Label31
        '
        Me.Label31.AutoSize = True
        Me.Label31.Location = New System.Drawing.Point(5, 43)
        Me.Label31.Name = "Label31"
        Me.Label31.Size = New System.Drawing.Size(238, 15)
        Me.Label31.TabIndex = 4
        Me.Label31.Text = "26. State Income Tax (Line 38 of NJ1040)"
        '
        'uneFedIncTax_Y
        '
        Appearance3.BackColor = System.Drawing.Color.Red
        Appearance3.BackColorDisabled = System.Drawing.Color.Red
        Appearance3.FontData.BoldAsString = "False"
        Appearance3.FontData.Name = "Courier New"
        Appearance3.ForeColorDisabled = System.Drawing.Color.White
        Me.uneFedIncTax_Y.Appearance = Appearance3
        Me.uneFedIncTax_Y.BackColor = System.Drawing.Color.Red
        Me.uneFedIncTax_Y.Enabled = False
        Me.uneFedIncTax_Y.Font = New System.Drawing.Font("Courier New", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.uneFedIncTax_Y.FormatString = "#,##0;-#,##0"
        Me.uneFedIncTax_Y.Location = New System.Drawing.Point(318, 13)
        Me.uneFedIncTax_Y.MaskInput = "-nnn,nnn,nnn"
        Me.uneFedIncTax_Y.Name = "uneFedIncTax_Y"
        Me.uneFedIncTax_Y.Nullable = True
        Me.uneFedIncTax_Y.PromptChar = Global.Microsoft.VisualBasic.ChrW(32)
        Me.uneFedIncTax_Y.Size = New System.Drawing.Size(92, 23)
        Me.uneFedIncTax_Y.SpinButtonAlignment = Infragistics.Win.ButtonAlignment.Left
        Me.uneFedIncTax_Y.TabIndex = 1
        Me.uneFedIncTax_Y.TabNavigation = Infragistics.Win.UltraWinMaskedEdit.MaskedEditTabNavigation.NextControl
        Me.uneFedIncTax_Y.Value = Nothing
        '
        'uneStateIncTax_S
        '
        Appearance4.BackColor = System.Drawing.Color.Red
        Appearance4.BackColorDisabled = System.Drawing.Color.Red
        Appearance4.FontData.BoldAsString = "False"
        Appearance4.FontData.Name = "Courier New"
        Appearance4.ForeColorDisabled = System.Drawing.Color.White
        Me.uneStateIncTax_S.Appearance = Appearance4
        Me.uneStateIncTax_S.BackColor = System.Drawing.Color.Red
        Me.uneStateIncTax_S.Enabled = False
        Me.uneStateIncTax_S.Font = New System.Drawing.Font("Courier New", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.uneStateIncTax_S.FormatString = "#,##0;-#,##0"
        Me.uneStateIncTax_S.Location = New System.Drawing.Point(448, 40)
        Me.uneStateIncTax_S.MaskInput = "-nnn,nnn,nnn"
        Me.uneStateIncTax_S.Name = "uneStateIncTax_S"
        Me.uneStateIncTax_S.Nullable = True
        Me.uneStateIncTax_S.PromptChar = Global.Microsoft.VisualBasic.ChrW(32)
        Me.uneStateIncTax_S.Size = New System.Drawing.Size(92, 23)
        Me.uneStateIncTax_S.SpinButtonAlignment = Infragistics.Win.ButtonAlignment.Left
        Me.uneStateIncTax_S.TabIndex = 6
        Me.uneStateIncTax_S.TabNavigation = Infragistics.Win.UltraWinMaskedEdit.MaskedEditTabNavigation.NextControl
        Me.uneStateIncTax_S.Value = Nothing
        '
        'Label30
        '
        Me.Label30.AutoSize = True
        Me.Label30.Location = New System.Drawing.Point(5, 16)
        Me.Label30.Name = "Label30"
        Me.Label30.Size = New System.Drawing.Size(235, 15)
        Me.Label30.TabIndex = 0
        Me.Label30.Text = "25. Federal Income Tax (Line 60 of 1040)"
        '
        'uneFedIncTax_S
        '
        Appearance5.BackColor = System.Drawing.Color.Red
        Appearance5.BackColorDisabled = System.Drawing.Color.Red
        Appearance5.FontData.BoldAsString = "False"
        Appearance5.FontData.Name = "Courier New"
        Appearance5.ForeColorDisabled = System.Drawing.Color.White
        Me.uneFedIncTax_S.Appearance = Appearance5
        Me.uneFedIncTax_S.BackColor = System.Drawing.Color.Red
        Me.uneFedIncTax_S.Enabled = False
        Me.uneFedIncTax_S.Font = New System.Drawing.Font("Courier New", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.uneFedIncTax_S.FormatString = "#,##0;-#,##0"
        Me.uneFedIncTax_S.Location = New System.Drawing.Point(448, 13)
        Me.uneFedIncTax_S.MaskInput = "-nnn,nnn,nnn"
        Me.uneFedIncTax_S.Name = "uneFedIncTax_S"
        Me.uneFedIncTax_S.Nullable = True
        Me.uneFedIncTax_S.PromptChar = Global.Microsoft.VisualBasic.ChrW(32)
        Me.uneFedIncTax_S.Size = New System.Drawing.Size(92, 23)
        Me.uneFedIncTax_S.SpinButtonAlignment = Infragistics.Win.ButtonAlignment.Left
        Me.uneFedIncTax_S.TabIndex = 2
        Me.uneFedIncTax_S.TabNavigation = Infragistics.Win.UltraWinMaskedEdit.MaskedEditTabNavigation.NextControl
        Me.uneFedIncTax_S.Value = Nothing
        '
        'ucaStateIncTax_J
        '
        Me.ucaStateIncTax_J.BackColor = System.Drawing.Color.Transparent
        Me.ucaStateIncTax_J.Font = New System.Drawing.Font("Courier New", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ucaStateIncTax_J.Location = New System.Drawing.Point(572, 37)
        Me.ucaStateIncTax_J.Name = "ucaStateIncTax_J"
        Me.ucaStateIncTax_J.ShowCalc = True
        Me.ucaStateIncTax_J.ShowHelp = True
        Me.ucaStateIncTax_J.Size = New System.Drawing.Size(114, 28)
        Me.ucaStateIncTax_J.TabIndex = 1
        '
        'ucaFedIncTax_J
        '
        Me.ucaFedIncTax_J.BackColor = System.Drawing.Color.Transparent
        Me.ucaFedIncTax_J.Font = New System.Drawing.Font("Courier New", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ucaFedIncTax_J.Location = New System.Drawing.Point(572, 10)
        Me.ucaFedIncTax_J.Name = "ucaFedIncTax_J"
        Me.ucaFedIncTax_J.ShowCalc = True
        Me.ucaFedIncTax_J.ShowHelp = True
        Me.ucaFedIncTax_J.Size = New System.Drawing.Size(114, 28)
        Me.ucaFedIncTax_J.TabIndex = 0
        '
        'Label37
        '
        Me.Label37.AutoSize = True
        Me.Label37.Location = New System.Drawing.Point(11, 951)
        Me.Label37.Name = "Label37"
        Me.Label37.Size = New System.Drawing.Size(124, 15)
        Me.Label37.TabIndex = 32
        Me.Label37.Text = "32. Total Income Tax"
        '
        'uneTotalTaxableInc_Y
        '
        Appearance6.BackColor = System.Drawing.Color.Red
        Appearance6.BackColorDisabled = System.Drawing.Color.Red
        Appearance6.FontData.BoldAsString = "False"
        Appearance6.FontData.Name = "Courier New"
        Appearance6.ForeColorDisabled = System.Drawing.Color.White
        Me.uneTotalTaxableInc_Y.Appearance = Appearance6
        Me.uneTotalTaxableInc_Y.BackColor = System.Drawing.Color.Red
        Me.uneTotalTaxableInc_Y.Enabled = False
        Me.uneTotalTaxableInc_Y.Font = New System.Drawing.Font("Courier New", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.uneTotalTaxableInc_Y.FormatString = "#,##0;-#,##0"
        Me.uneTotalTaxableInc_Y.Location = New System.Drawing.Point(324, 644)
        Me.uneTotalTaxableInc_Y.MaskInput = "-nnn,nnn,nnn"
        Me.uneTotalTaxableInc_Y.Name = "uneTotalTaxableInc_Y"
        Me.uneTotalTaxableInc_Y.Nullable = True
        Me.uneTotalTaxableInc_Y.PromptChar = Global.Microsoft.VisualBasic.ChrW(32)
        Me.uneTotalTaxableInc_Y.Size = New System.Drawing.Size(92, 23)
        Me.uneTotalTaxableInc_Y.SpinButtonAlignment = Infragistics.Win.ButtonAlignment.Left
        Me.uneTotalTaxableInc_Y.TabIndex = 11
        Me.uneTotalTaxableInc_Y.TabNavigation = Infragistics.Win.UltraWinMaskedEdit.MaskedEditTabNavigation.NextControl
        Me.uneTotalTaxableInc_Y.Value = Nothing
        '
        'uneTotalIncome_Y
        '
        Appearance7.BackColor = System.Drawing.Color.Red
        Appearance7.BackColorDisabled = System.Drawing.Color.Red
        Appearance7.FontData.BoldAsString = "False"
        Appearance7.FontData.Name = "Courier New"
        Appearance7.ForeColorDisabled = System.Drawing.Color.White
        Me.uneTotalIncome_Y.Appearance = Appearance7
        Me.uneTotalIncome_Y.BackColor = System.Drawing.Color.Red
        Me.uneTotalIncome_Y.Enabled = False
        Me.uneTotalIncome_Y.Font = New System.Drawing.Font("Courier New", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.uneTotalIncome_Y.FormatString = "#,##0;-#,##0"
        Me.uneTotalIncome_Y.Location = New System.Drawing.Point(324, 698)
        Me.uneTotalIncome_Y.MaskInput = "-nnn,nnn,nnn"
        Me.uneTotalIncome_Y.Name = "uneTotalIncome_Y"
        Me.uneTotalIncome_Y.Nullable = True
        Me.uneTotalIncome_Y.PromptChar = Global.Microsoft.VisualBasic.ChrW(32)
        Me.uneTotalIncome_Y.Size = New System.Drawing.Size(92, 23)
        Me.uneTotalIncome_Y.SpinButtonAlignment = Infragistics.Win.ButtonAlignment.Left
        Me.uneTotalIncome_Y.TabIndex = 19
        Me.uneTotalIncome_Y.TabNavigation = Infragistics.Win.UltraWinMaskedEdit.MaskedEditTabNavigation.NextControl
        Me.uneTotalIncome_Y.Value = Nothing
        '
        'Label36
        '
        Me.Label36.AutoSize = True
        Me.Label36.Location = New System.Drawing.Point(11, 925)
        Me.Label36.Name = "Label36"
        Me.Label36.Size = New System.Drawing.Size(183, 15)
        Me.Label36.TabIndex = 28
        Me.Label36.Text = "31. Total Direct Tax Deductions"
        '
        'Label32
        '
        Me.Label32.AutoSize = True
        Me.Label32.Location = New System.Drawing.Point(11, 798)
        Me.Label32.Name = "Label32"
        Me.Label32.Size = New System.Drawing.Size(183, 15)
        Me.Label32.TabIndex = 23
        Me.Label32.Text = "27. Total Income Tax Allocation"
        '
        'uneTotalTaxableInc_J
        '
        Appearance8.BackColor = System.Drawing.Color.Red
        Appearance8.BackColorDisabled = System.Drawing.Color.Red
        Appearance8.FontData.BoldAsString = "False"
        Appearance8.FontData.Name = "Courier New"
        Appearance8.ForeColorDisabled = System.Drawing.Color.White
        Me.uneTotalTaxableInc_J.Appearance = Appearance8
        Me.uneTotalTaxableInc_J.BackColor = System.Drawing.Color.Red
        Me.uneTotalTaxableInc_J.Enabled = False
        Me.uneTotalTaxableInc_J.Font = New System.Drawing.Font("Courier New", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.uneTotalTaxableInc_J.FormatString = "#,##0;-#,##0"
        Me.uneTotalTaxableInc_J.Location = New System.Drawing.Point(581, 644)
        Me.uneTotalTaxableInc_J.MaskInput = "-nnn,nnn,nnn"
        Me.uneTotalTaxableInc_J.Name = "uneTotalTaxableInc_J"
        Me.uneTotalTaxableInc_J.Nullable = True
        Me.uneTotalTaxableInc_J.PromptChar = Global.Microsoft.VisualBasic.ChrW(32)
        Me.uneTotalTaxableInc_J.Size = New System.Drawing.Size(92, 23)
        Me.uneTotalTaxableInc_J.SpinButtonAlignment = Infragistics.Win.ButtonAlignment.Left
        Me.uneTotalTaxableInc_J.TabIndex = 13
        Me.uneTotalTaxableInc_J.TabNavigation = Infragistics.Win.UltraWinMaskedEdit.MaskedEditTabNavigation.NextControl
        Me.uneTotalTaxableInc_J.Value = Nothing
        '
        'uneTotalIncome_J
        '
        Appearance61.BackColor = System.Drawing.Color.Red
        Appearance61.BackColorDisabled = System.Drawing.Color.Red
        Appearance61.FontData.BoldAsString = "False"
        Appearance61.FontData.Name = "Courier New"
        Appearance61.ForeColorDisabled = System.Drawing.Color.White
        Me.uneTotalIncome_J.Appearance = Appearance61
        Me.uneTotalIncome_J.BackColor = System.Drawing.Color.Red
        Me.uneTotalIncome_J.Enabled = False
        Me.uneTotalIncome_J.Font = New System.Drawing.Font("Courier New", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.uneTotalIncome_J.FormatString = "#,##0;-#,##0"
        Me.uneTotalIncome_J.Location = New System.Drawing.Point(581, 698)
        Me.uneTotalIncome_J.MaskInput = "-nnn,nnn,nnn"
        Me.uneTotalIncome_J.Name = "uneTotalIncome_J"
        Me.uneTotalIncome_J.Nullable = True
        Me.uneTotalIncome_J.PromptChar = Global.Microsoft.VisualBasic.ChrW(32)
        Me.uneTotalIncome_J.Size = New System.Drawing.Size(92, 23)
        Me.uneTotalIncome_J.SpinButtonAlignment = Infragistics.Win.ButtonAlignment.Left
        Me.uneTotalIncome_J.TabIndex = 21
        Me.uneTotalIncome_J.TabNavigation = Infragistics.Win.UltraWinMaskedEdit.MaskedEditTabNavigation.NextControl
        Me.uneTotalIncome_J.Value = Nothing
        '
        'uneTotalTaxableInc_S
        '
        Appearance1.BackColor = System.Drawing.Color.Red
        Appearance1.BackColorDisabled = System.Drawing.Color.Red
        Appearance1.FontData.BoldAsString = "False"
        Appearance1.FontData.Name = "Courier New"
        Appearance1.ForeColorDisabled = System.Drawing.Color.White
        Me.uneTotalTaxableInc_S.Appearance = Appearance1
        Me.uneTotalTaxableInc_S.BackColor = System.Drawing.Color.Red
        Me.uneTotalTaxableInc_S.Enabled = False
        Me.uneTotalTaxableInc_S.Font = New System.Drawing.Font("Courier New", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.uneTotalTaxableInc_S.FormatString = "#,##0;-#,##0"
        Me.uneTotalTaxableInc_S.Location = New System.Drawing.Point(454, 644)
        Me.uneTotalTaxableInc_S.MaskInput = "-nnn,nnn,nnn"
        Me.uneTotalTaxableInc_S.Name = "uneTotalTaxableInc_S"
        Me.uneTotalTaxableInc_S.Nullable = True
        Me.uneTotalTaxableInc_S.PromptChar = Global.Microsoft.VisualBasic.ChrW(32)
        Me.uneTotalTaxableInc_S.Size = New System.Drawing.Size(92, 23)
        Me.uneTotalTaxableInc_S.SpinButtonAlignment = Infragistics.Win.ButtonAlignment.Left
        Me.uneTotalTaxableInc_S.TabIndex = 12
        Me.uneTotalTaxableInc_S.TabNavigation = Infragistics.Win.UltraWinMaskedEdit.MaskedEditTabNavigation.NextControl
        Me.uneTotalTaxableInc_S.Value = Nothing
        '
        'uneTotaIncTax_S
        '
        Appearance10.BackColor = System.Drawing.Color.Red
        Appearance10.BackColorDisabled = System.Drawing.Color.Red
        Appearance10.FontData.BoldAsString = "False"
        Appearance10.FontData.Name = "Courier New"
        Appearance10.ForeColorDisabled = System.Drawing.Color.White
        Me.uneTotaIncTax_S.Appearance = Appearance10
        Me.uneTotaIncTax_S.BackColor = System.Drawing.Color.Red
        Me.uneTotaIncTax_S.Enabled = False
        Me.uneTotaIncTax_S.Font = New System.Drawing.Font("Courier New", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.uneTotaIncTax_S.FormatString = "#,##0;-#,##0"
        Me.uneTotaIncTax_S.Location = New System.Drawing.Point(454, 948)
        Me.uneTotaIncTax_S.MaskInput = "-nnn,nnn,nnn"
        Me.uneTotaIncTax_S.Name = "uneTotaIncTax_S"
        Me.uneTotaIncTax_S.Nullable = True
        Me.uneTotaIncTax_S.PromptChar = Global.Microsoft.VisualBasic.ChrW(32)
        Me.uneTotaIncTax_S.Size = New System.Drawing.Size(92, 23)
        Me.uneTotaIncTax_S.SpinButtonAlignment = Infragistics.Win.ButtonAlignment.Left
        Me.uneTotaIncTax_S.TabIndex = 34
        Me.uneTotaIncTax_S.TabNavigation = Infragistics.Win.UltraWinMaskedEdit.MaskedEditTabNavigation.NextControl
        Me.uneTotaIncTax_S.Value = Nothing
        '
        'uneTotalIncome_S
        '
        Appearance9.BackColor = System.Drawing.Color.Red
        Appearance9.BackColorDisabled = System.Drawing.Color.Red
        Appearance9.FontData.BoldAsString = "False"
        Appearance9.FontData.Name = "Courier New"
        Appearance9.ForeColorDisabled = System.Drawing.Color.White
        Me.uneTotalIncome_S.Appearance = Appearance9
        Me.uneTotalIncome_S.BackColor = System.Drawing.Color.Red
        Me.uneTotalIncome_S.Enabled = False
        Me.uneTotalIncome_S.Font = New System.Drawing.Font("Courier New", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.uneTotalIncome_S.FormatString = "#,##0;-#,##0"
        Me.uneTotalIncome_S.Location = New System.Drawing.Point(454, 698)
        Me.uneTotalIncome_S.MaskInput = "-nnn,nnn,nnn"
        Me.uneTotalIncome_S.Name = "uneTotalIncome_S"
        Me.uneTotalIncome_S.Nullable = True
        Me.uneTotalIncome_S.PromptChar = Global.Microsoft.VisualBasic.ChrW(32)
        Me.uneTotalIncome_S.Size = New System.Drawing.Size(92, 23)
        Me.uneTotalIncome_S.SpinButtonAlignment = Infragistics.Win.ButtonAlignment.Left
        Me.uneTotalIncome_S.TabIndex = 20
        Me.uneTotalIncome_S.TabNavigation = Infragistics.Win.UltraWinMaskedEdit.MaskedEditTabNavigation.NextControl
        Me.uneTotalIncome_S.Value = Nothing
        '
        'uneTotalDirectTaxDed_S
        '
        Appearance11.BackColor = System.Drawing.Color.Red
        Appearance11.BackColorDisabled = System.Drawing.Color.Red
        Appearance11.FontData.BoldAsString = "False"
        Appearance11.FontData.Name = "Courier New"
        Appearance11.ForeColorDisabled = System.Drawing.Color.White
        Me.uneTotalDirectTaxDed_S.Appearance = Appearance11
        Me.uneTotalDirectTaxDed_S.BackColor = System.Drawing.Color.Red
        Me.uneTotalDirectTaxDed_S.Enabled = False
        Me.uneTotalDirectTaxDed_S.Font = New System.Drawing.Font("Courier New", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.uneTotalDirectTaxDed_S.FormatString = "#,##0;-#,##0"
        Me.uneTotalDirectTaxDed_S.Location = New System.Drawing.Point(454, 922)
        Me.uneTotalDirectTaxDed_S.MaskInput = "-nnn,nnn,nnn"
        Me.uneTotalDirectTaxDed_S.Name = "uneTotalDirectTaxDed_S"
        Me.uneTotalDirectTaxDed_S.Nullable = True
        Me.uneTotalDirectTaxDed_S.PromptChar = Global.Microsoft.VisualBasic.ChrW(32)
        Me.uneTotalDirectTaxDed_S.Size = New System.Drawing.Size(92, 23)
        Me.uneTotalDirectTaxDed_S.SpinButtonAlignment = Infragistics.Win.ButtonAlignment.Left
        Me.uneTotalDirectTaxDed_S.TabIndex = 30
        Me.uneTotalDirectTaxDed_S.TabNavigation = Infragistics.Win.UltraWinMaskedEdit.MaskedEditTabNavigation.NextControl
        Me.uneTotalDirectTaxDed_S.Value = Nothing
        '
        'Label29
        '
        Me.Label29.AutoSize = True
        Me.Label29.Location = New System.Drawing.Point(11, 698)
        Me.Label29.Name = "Label29"
        Me.Label29.Size = New System.Drawing.Size(231, 15)
        Me.Label29.TabIndex = 18
        Me.Label29.Text = "24. Total Income (taxable + tax-exempt)"
        '
        'uneTotalIncTaxAllocation_S
        '
        Appearance12.BackColor = System.Drawing.Color.Red
        Appearance12.BackColorDisabled = System.Drawing.Color.Red
        Appearance12.FontData.BoldAsString = "False"
        Appearance12.FontData.Name = "Courier New"
        Appearance12.ForeColorDisabled = System.Drawing.Color.White
        Me.uneTotalIncTaxAllocation_S.Appearance = Appearance12
        Me.uneTotalIncTaxAllocation_S.BackColor = System.Drawing.Color.Red
        Me.uneTotalIncTaxAllocation_S.Enabled = False
        Me.uneTotalIncTaxAllocation_S.Font = New System.Drawing.Font("Courier New", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.uneTotalIncTaxAllocation_S.FormatString = "#,##0;-#,##0"
        Me.uneTotalIncTaxAllocation_S.Location = New System.Drawing.Point(454, 795)
        Me.uneTotalIncTaxAllocation_S.MaskInput = "-nnn,nnn,nnn"
        Me.uneTotalIncTaxAllocation_S.Name = "uneTotalIncTaxAllocation_S"
        Me.uneTotalIncTaxAllocation_S.Nullable = True
        Me.uneTotalIncTaxAllocation_S.PromptChar = Global.Microsoft.VisualBasic.ChrW(32)
        Me.uneTotalIncTaxAllocation_S.Size = New System.Drawing.Size(92, 23)
        Me.uneTotalIncTaxAllocation_S.SpinButtonAlignment = Infragistics.Win.ButtonAlignment.Left
        Me.uneTotalIncTaxAllocation_S.TabIndex = 25
        Me.uneTotalIncTaxAllocation_S.TabNavigation = Infragistics.Win.UltraWinMaskedEdit.MaskedEditTabNavigation.NextControl
        Me.uneTotalIncTaxAllocation_S.Value = Nothing
        '
        'Label2
        '
        Me.Label2.AutoSize = True
        Me.Label2.Location = New System.Drawing.Point(10, 671)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(174, 15)
        Me.Label2.TabIndex = 14
        Me.Label2.Text = "23. % of Total Taxable Income"
        '
        'uneGrossEarnedInc_Y
        '
        Appearance13.BackColor = System.Drawing.Color.Red
        Appearance13.BackColorDisabled = System.Drawing.Color.Red
        Appearance13.FontData.BoldAsString = "False"
        Appearance13.FontData.Name = "Courier New"
        Appearance13.ForeColorDisabled = System.Drawing.Color.White
        Me.uneGrossEarnedInc_Y.Appearance = Appearance13
        Me.uneGrossEarnedInc_Y.BackColor = System.Drawing.Color.Red
        Me.uneGrossEarnedInc_Y.Enabled = False
        Me.uneGrossEarnedInc_Y.Font = New System.Drawing.Font("Courier New", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.uneGrossEarnedInc_Y.FormatString = "#,##0;-#,##0"
        Me.uneGrossEarnedInc_Y.Location = New System.Drawing.Point(323, 109)
        Me.uneGrossEarnedInc_Y.MaskInput = "-nnn,nnn,nnn"
        Me.uneGrossEarnedInc_Y.Name = "uneGrossEarnedInc_Y"
        Me.uneGrossEarnedInc_Y.Nullable = True
        Me.uneGrossEarnedInc_Y.PromptChar = Global.Microsoft.VisualBasic.ChrW(32)
        Me.uneGrossEarnedInc_Y.Size = New System.Drawing.Size(92, 23)
        Me.uneGrossEarnedInc_Y.SpinButtonAlignment = Infragistics.Win.ButtonAlignment.Left
        Me.uneGrossEarnedInc_Y.TabIndex = 4
        Me.uneGrossEarnedInc_Y.TabNavigation = Infragistics.Win.UltraWinMaskedEdit.MaskedEditTabNavigation.NextControl
        Me.uneGrossEarnedInc_Y.Value = Nothing
        '
        'uneGrossEarnedInc_S
        '
        Appearance14.BackColor = System.Drawing.Color.Red
        Appearance14.BackColorDisabled = System.Drawing.Color.Red
        Appearance14.FontData.BoldAsString = "False"
        Appearance14.FontData.Name = "Courier New"
        Appearance14.ForeColorDisabled = System.Drawing.Color.White
        Me.uneGrossEarnedInc_S.Appearance = Appearance14
        Me.uneGrossEarnedInc_S.BackColor = System.Drawing.Color.Red
        Me.uneGrossEarnedInc_S.Enabled = False
        Me.uneGrossEarnedInc_S.Font = New System.Drawing.Font("Courier New", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.uneGrossEarnedInc_S.FormatString = "#,##0;-#,##0"
        Me.uneGrossEarnedInc_S.Location = New System.Drawing.Point(453, 109)
        Me.uneGrossEarnedInc_S.MaskInput = "-nnn,nnn,nnn"
        Me.uneGrossEarnedInc_S.Name = "uneGrossEarnedInc_S"
        Me.uneGrossEarnedInc_S.Nullable = True
        Me.uneGrossEarnedInc_S.PromptChar = Global.Microsoft.VisualBasic.ChrW(32)
        Me.uneGrossEarnedInc_S.Size = New System.Drawing.Size(92, 23)
        Me.uneGrossEarnedInc_S.SpinButtonAlignment = Infragistics.Win.ButtonAlignment.Left
        Me.uneGrossEarnedInc_S.TabIndex = 7
        Me.uneGrossEarnedInc_S.TabNavigation = Infragistics.Win.UltraWinMaskedEdit.MaskedEditTabNavigation.NextControl
        Me.uneGrossEarnedInc_S.Value = Nothing
        '
        'uneGrossEarnedInc_J
        '
        Appearance15.BackColor = System.Drawing.Color.Red
        Appearance15.BackColorDisabled = System.Drawing.Color.Red
        Appearance15.FontData.BoldAsString = "False"
        Appearance15.FontData.Name = "Courier New"
        Appearance15.ForeColorDisabled = System.Drawing.Color.White
        Me.uneGrossEarnedInc_J.Appearance = Appearance15
        Me.uneGrossEarnedInc_J.BackColor = System.Drawing.Color.Red
        Me.uneGrossEarnedInc_J.Enabled = False
        Me.uneGrossEarnedInc_J.Font = New System.Drawing.Font("Courier New", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.uneGrossEarnedInc_J.FormatString = "#,##0;-#,##0"
        Me.uneGrossEarnedInc_J.Location = New System.Drawing.Point(581, 109)
        Me.uneGrossEarnedInc_J.MaskInput = "-nnn,nnn,nnn"
        Me.uneGrossEarnedInc_J.Name = "uneGrossEarnedInc_J"
        Me.uneGrossEarnedInc_J.Nullable = True
        Me.uneGrossEarnedInc_J.PromptChar = Global.Microsoft.VisualBasic.ChrW(32)
        Me.uneGrossEarnedInc_J.Size = New System.Drawing.Size(92, 23)
        Me.uneGrossEarnedInc_J.SpinButtonAlignment = Infragistics.Win.ButtonAlignment.Left
        Me.uneGrossEarnedInc_J.TabIndex = 8
        Me.uneGrossEarnedInc_J.TabNavigation = Infragistics.Win.UltraWinMaskedEdit.MaskedEditTabNavigation.NextControl
        Me.uneGrossEarnedInc_J.Value = Nothing
        '
        'GroupBox2
        '
        Me.GroupBox2.Controls.Add(Me.ucaTaxableInt_J)
        Me.GroupBox2.Controls.Add(Me.ucaTaxableInt_S)
        Me.GroupBox2.Controls.Add(Me.ucaTaxableInt_Y)
        Me.GroupBox2.Controls.Add(Me.Label18)
        Me.GroupBox2.Controls.Add(Me.ucaTaxExemptInt_J)
        Me.GroupBox2.Controls.Add(Me.ucaTaxExemptInt_S)
        Me.GroupBox2.Controls.Add(Me.ucaTaxExemptInt_Y)
        Me.GroupBox2.Controls.Add(Me.ucaOtherIncome_J)
        Me.GroupBox2.Controls.Add(Me.ucaTaxableSSBenefits_J)
        Me.GroupBox2.Controls.Add(Me.Label3)
        Me.GroupBox2.Controls.Add(Me.ucaSSBenefits_J)
        Me.GroupBox2.Controls.Add(Me.Label38)
        Me.GroupBox2.Controls.Add(Me.ucaIRADistrib_J)
        Me.GroupBox2.Controls.Add(Me.Label26)
        Me.GroupBox2.Controls.Add(Me.ucaOrdinaryDiv_Y)
        Me.GroupBox2.Controls.Add(Me.ucaUnEmpComp_J)
        Me.GroupBox2.Controls.Add(Me.ucaOrdinaryDiv_S)
        Me.GroupBox2.Controls.Add(Me.Label25)
        Me.GroupBox2.Controls.Add(Me.ucaOtherGainOrLoss_J)
        Me.GroupBox2.Controls.Add(Me.ucaFarmIncLoss_J)
        Me.GroupBox2.Controls.Add(Me.ucaQualifiedDiv_S)
        Me.GroupBox2.Controls.Add(Me.Label24)
        Me.GroupBox2.Controls.Add(Me.ucaTaxableRefunds_S)
        Me.GroupBox2.Controls.Add(Me.Label23)
        Me.GroupBox2.Controls.Add(Me.Label10)
        Me.GroupBox2.Controls.Add(Me.ucaOtherIncome_Y)
        Me.GroupBox2.Controls.Add(Me.ucaRentalIncome_J)
        Me.GroupBox2.Controls.Add(Me.ucaTaxableSSBenefits_Y)
        Me.GroupBox2.Controls.Add(Me.ucaQualifiedDiv_Y)
        Me.GroupBox2.Controls.Add(Me.ucaSSBenefits_Y)
        Me.GroupBox2.Controls.Add(Me.ucaTaxableRefunds_Y)
        Me.GroupBox2.Controls.Add(Me.ucaUnEmpComp_Y)
        Me.GroupBox2.Controls.Add(Me.ucaCapGainOrLoss_J)
        Me.GroupBox2.Controls.Add(Me.ucaFarmIncLoss_Y)
        Me.GroupBox2.Controls.Add(Me.ucaTaxablePensions_J)
        Me.GroupBox2.Controls.Add(Me.ucaOtherIncome_S)
        Me.GroupBox2.Controls.Add(Me.Label4)
        Me.GroupBox2.Controls.Add(Me.ucaTaxableSSBenefits_S)
        Me.GroupBox2.Controls.Add(Me.Label5)
        Me.GroupBox2.Controls.Add(Me.ucaSSBenefits_S)
        Me.GroupBox2.Controls.Add(Me.Label22)
        Me.GroupBox2.Controls.Add(Me.ucaUnEmpComp_S)
        Me.GroupBox2.Controls.Add(Me.Label9)
        Me.GroupBox2.Controls.Add(Me.ucaFarmIncLoss_S)
        Me.GroupBox2.Controls.Add(Me.ucaOrdinaryDiv_J)
        Me.GroupBox2.Controls.Add(Me.ucaPensions_J)
        Me.GroupBox2.Controls.Add(Me.Label6)
        Me.GroupBox2.Controls.Add(Me.ucaAlimonyRecd_J)
        Me.GroupBox2.Controls.Add(Me.Label21)
        Me.GroupBox2.Controls.Add(Me.ucaQualifiedDiv_J)
        Me.GroupBox2.Controls.Add(Me.ucaTaxableRefunds_J)
        Me.GroupBox2.Controls.Add(Me.ucaTaxableIRADistrib_J)
        Me.GroupBox2.Controls.Add(Me.ucaRentalIncome_Y)
        Me.GroupBox2.Controls.Add(Me.Label8)
        Me.GroupBox2.Controls.Add(Me.ucaAlimonyRecd_Y)
        Me.GroupBox2.Controls.Add(Me.Label20)
        Me.GroupBox2.Controls.Add(Me.ucaAlimonyRecd_S)
        Me.GroupBox2.Controls.Add(Me.ucaCapGainOrLoss_S)
        Me.GroupBox2.Controls.Add(Me.ucaTaxablePensions_Y)
        Me.GroupBox2.Controls.Add(Me.Label7)
        Me.GroupBox2.Controls.Add(Me.ucaOtherGainOrLoss_S)
        Me.GroupBox2.Controls.Add(Me.ucaIRADistrib_S)
        Me.GroupBox2.Controls.Add(Me.ucaPensions_Y)
        Me.GroupBox2.Controls.Add(Me.ucaCapGainOrLoss_Y)
        Me.GroupBox2.Controls.Add(Me.ucaOtherGainOrLoss_Y)
        Me.GroupBox2.Controls.Add(Me.Label11)
        Me.GroupBox2.Controls.Add(Me.ucaIRADistrib_Y)
        Me.GroupBox2.Controls.Add(Me.ucaRentalIncome_S)
        Me.GroupBox2.Controls.Add(Me.ucaTaxableIRADistrib_S)
        Me.GroupBox2.Controls.Add(Me.ucaTaxableIRADistrib_Y)
        Me.GroupBox2.Controls.Add(Me.ucaPensions_S)
        Me.GroupBox2.Controls.Add(Me.ucaTaxablePensions_S)
        Me.GroupBox2.Location = New System.Drawing.Point(6, 134)
        Me.GroupBox2.Name = "GroupBox2"
        Me.GroupBox2.Size = New System.Drawing.Size(694, 504)
        Me.GroupBox2.TabIndex = 9
        Me.GroupBox2.TabStop = False
        Me.GroupBox2.Text = "Unearned Income. If Joint, enter in Joint Column."
        '
        'ucaTaxableInt_J
        '
        Me.ucaTaxableInt_J.BackColor = System.Drawing.Color.Transparent
        Me.ucaTaxableInt_J.Font = New System.Drawing.Font("Courier New", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ucaTaxableInt_J.Location = New System.Drawing.Point(571, 10)
        Me.ucaTaxableInt_J.Name = "ucaTaxableInt_J"
        Me.ucaTaxableInt_J.ShowCalc = True
        Me.ucaTaxableInt_J.ShowHelp = True
        Me.ucaTaxableInt_J.Size = New System.Drawing.Size(114, 28)
        Me.ucaTaxableInt_J.TabIndex = 36
        '
        'ucaTaxableInt_S
        '
        Me.ucaTaxableInt_S.BackColor = System.Drawing.Color.Transparent
        Me.ucaTaxableInt_S.Font = New System.Drawing.Font("Courier New", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ucaTaxableInt_S.Location = New System.Drawing.Point(444, 9)
        Me.ucaTaxableInt_S.Name = "ucaTaxableInt_S"
        Me.ucaTaxableInt_S.ShowCalc = True
        Me.ucaTaxableInt_S.ShowHelp = True
        Me.ucaTaxableInt_S.Size = New System.Drawing.Size(114, 28)
        Me.ucaTaxableInt_S.TabIndex = 18
        '
        'ucaTaxableInt_Y
        '
        Me.ucaTaxableInt_Y.BackColor = System.Drawing.Color.Transparent
        Me.ucaTaxableInt_Y.Font = New System.Drawing.Font("Courier New", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ucaTaxableInt_Y.Location = New System.Drawing.Point(315, 10)
        Me.ucaTaxableInt_Y.Name = "ucaTaxableInt_Y"
        Me.ucaTaxableInt_Y.ShowCalc = True
        Me.ucaTaxableInt_Y.ShowHelp = True
        Me.ucaTaxableInt_Y.Size = New System.Drawing.Size(114, 28)
        Me.ucaTaxableInt_Y.TabIndex = 0
        '
        'Label18
        '
        Me.Label18.AutoSize = True
        Me.Label18.Location = New System.Drawing.Point(4, 17)
        Me.Label18.Name = "Label18"
        Me.Label18.Size = New System.Drawing.Size(209, 15)
        Me.Label18.TabIndex = 0
        Me.Label18.Text = "4. Taxable Interest (Line 8a of 1040)"
        '
        'ucaTaxExemptInt_J
        '
        Me.ucaTaxExemptInt_J.BackColor = System.Drawing.Color.Transparent
        Me.ucaTaxExemptInt_J.Font = New System.Drawing.Font("Courier New", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ucaTaxExemptInt_J.Location = New System.Drawing.Point(571, 36)
        Me.ucaTaxExemptInt_J.Name = "ucaTaxExemptInt_J"
        Me.ucaTaxExemptInt_J.ShowCalc = True
        Me.ucaTaxExemptInt_J.ShowHelp = True
        Me.ucaTaxExemptInt_J.Size = New System.Drawing.Size(114, 28)
        Me.ucaTaxExemptInt_J.TabIndex = 37
        '
        'ucaTaxExemptInt_S
        '
        Me.ucaTaxExemptInt_S.BackColor = System.Drawing.Color.Transparent
        Me.ucaTaxExemptInt_S.Font = New System.Drawing.Font("Courier New", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ucaTaxExemptInt_S.Location = New System.Drawing.Point(444, 36)
        Me.ucaTaxExemptInt_S.Name = "ucaTaxExemptInt_S"
        Me.ucaTaxExemptInt_S.ShowCalc = True
        Me.ucaTaxExemptInt_S.ShowHelp = True
        Me.ucaTaxExemptInt_S.Size = New System.Drawing.Size(114, 28)
        Me.ucaTaxExemptInt_S.TabIndex = 19
        '
        'ucaTaxExemptInt_Y
        '
        Me.ucaTaxExemptInt_Y.BackColor = System.Drawing.Color.Transparent
        Me.ucaTaxExemptInt_Y.Font = New System.Drawing.Font("Courier New", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ucaTaxExemptInt_Y.Location = New System.Drawing.Point(315, 36)
        Me.ucaTaxExemptInt_Y.Name = "ucaTaxExemptInt_Y"
        Me.ucaTaxExemptInt_Y.ShowCalc = True
        Me.ucaTaxExemptInt_Y.ShowHelp = True
        Me.ucaTaxExemptInt_Y.Size = New System.Drawing.Size(114, 28)
        Me.ucaTaxExemptInt_Y.TabIndex = 1
        '
        'ucaOtherIncome_J
        '
        Me.ucaOtherIncome_J.BackColor = System.Drawing.Color.Transparent
        Me.ucaOtherIncome_J.Font = New System.Drawing.Font("Courier New", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ucaOtherIncome_J.Location = New System.Drawing.Point(571, 472)
        Me.ucaOtherIncome_J.Name = "ucaOtherIncome_J"
        Me.ucaOtherIncome_J.ShowCalc = True
        Me.ucaOtherIncome_J.ShowHelp = True
        Me.ucaOtherIncome_J.Size = New System.Drawing.Size(114, 28)
        Me.ucaOtherIncome_J.TabIndex = 53
        '
        'ucaTaxableSSBenefits_J
        '
        Me.ucaTaxableSSBenefits_J.BackColor = System.Drawing.Color.Transparent
        Me.ucaTaxableSSBenefits_J.Font = New System.Drawing.Font("Courier New", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ucaTaxableSSBenefits_J.Location = New System.Drawing.Point(571, 444)
        Me.ucaTaxableSSBenefits_J.Name = "ucaTaxableSSBenefits_J"
        Me.ucaTaxableSSBenefits_J.ShowCalc = True
        Me.ucaTaxableSSBenefits_J.ShowHelp = True
        Me.ucaTaxableSSBenefits_J.Size = New System.Drawing.Size(114, 28)
        Me.ucaTaxableSSBenefits_J.TabIndex = 52
        '
        'Label3
        '
        Me.Label3.AutoSize = True
        Me.Label3.Location = New System.Drawing.Point(4, 43)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(237, 15)
        Me.Label3.TabIndex = 4
        Me.Label3.Text = "5. Tax-exempt Interest (Line 8b of 1040)*"
        '
        'ucaSSBenefits_J
        '
        Me.ucaSSBenefits_J.BackColor = System.Drawing.Color.Transparent
        Me.ucaSSBenefits_J.Font = New System.Drawing.Font("Courier New", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ucaSSBenefits_J.Location = New System.Drawing.Point(571, 417)
        Me.ucaSSBenefits_J.Name = "ucaSSBenefits_J"
        Me.ucaSSBenefits_J.ShowCalc = True
        Me.ucaSSBenefits_J.ShowHelp = True
        Me.ucaSSBenefits_J.Size = New System.Drawing.Size(114, 28)
        Me.ucaSSBenefits_J.TabIndex = 51
        '
        'Label38
        '
        Me.Label38.Location = New System.Drawing.Point(4, 475)
        Me.Label38.Name = "Label38"
        Me.Label38.Size = New System.Drawing.Size(314, 22)
        Me.Label38.TabIndex = 64
        Me.Label38.Text = "21. Other Income (Line 21 of 1040)"
        '
        'ucaIRADistrib_J
        '
        Me.ucaIRADistrib_J.BackColor = System.Drawing.Color.Transparent
        Me.ucaIRADistrib_J.Font = New System.Drawing.Font("Courier New", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ucaIRADistrib_J.Location = New System.Drawing.Point(571, 225)
        Me.ucaIRADistrib_J.Name = "ucaIRADistrib_J"
        Me.ucaIRADistrib_J.ShowCalc = True
        Me.ucaIRADistrib_J.ShowHelp = True
        Me.ucaIRADistrib_J.Size = New System.Drawing.Size(114, 28)
        Me.ucaIRADistrib_J.TabIndex = 44
        '
        'Label26
        '
        Me.Label26.Location = New System.Drawing.Point(4, 447)
        Me.Label26.Name = "Label26"
        Me.Label26.Size = New System.Drawing.Size(314, 22)
        Me.Label26.TabIndex = 64
        Me.Label26.Text = "20. Taxable Social Security Benefits (Line 20b of 1040)"
        '
        'ucaOrdinaryDiv_Y
        '
        Me.ucaOrdinaryDiv_Y.BackColor = System.Drawing.Color.Transparent
        Me.ucaOrdinaryDiv_Y.Font = New System.Drawing.Font("Courier New", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ucaOrdinaryDiv_Y.Location = New System.Drawing.Point(315, 63)
        Me.ucaOrdinaryDiv_Y.Name = "ucaOrdinaryDiv_Y"
        Me.ucaOrdinaryDiv_Y.ShowCalc = True
        Me.ucaOrdinaryDiv_Y.ShowHelp = True
        Me.ucaOrdinaryDiv_Y.Size = New System.Drawing.Size(114, 28)
        Me.ucaOrdinaryDiv_Y.TabIndex = 2
        '
        'ucaUnEmpComp_J
        '
        Me.ucaUnEmpComp_J.BackColor = System.Drawing.Color.Transparent
        Me.ucaUnEmpComp_J.Font = New System.Drawing.Font("Courier New", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ucaUnEmpComp_J.Location = New System.Drawing.Point(571, 391)
        Me.ucaUnEmpComp_J.Name = "ucaUnEmpComp_J"
        Me.ucaUnEmpComp_J.ShowCalc = True
        Me.ucaUnEmpComp_J.ShowHelp = True
        Me.ucaUnEmpComp_J.Size = New System.Drawing.Size(114, 28)
        Me.ucaUnEmpComp_J.TabIndex = 50
        '
        'ucaOrdinaryDiv_S
        '
        Me.ucaOrdinaryDiv_S.BackColor = System.Drawing.Color.Transparent
        Me.ucaOrdinaryDiv_S.Font = New System.Drawing.Font("Courier New", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ucaOrdinaryDiv_S.Location = New System.Drawing.Point(444, 63)
        Me.ucaOrdinaryDiv_S.Name = "ucaOrdinaryDiv_S"
        Me.ucaOrdinaryDiv_S.ShowCalc = True
        Me.ucaOrdinaryDiv_S.ShowHelp = True
        Me.ucaOrdinaryDiv_S.Size = New System.Drawing.Size(114, 28)
        Me.ucaOrdinaryDiv_S.TabIndex = 20
        '
        'Label25
        '
        Me.Label25.Location = New System.Drawing.Point(4, 421)
        Me.Label25.Name = "Label25"
        Me.Label25.Size = New System.Drawing.Size(294, 25)
        Me.Label25.TabIndex = 60
        Me.Label25.Text = "19. Social Security Benefits (Line 20a of 1040)*"
        '
        'ucaOtherGainOrLoss_J
        '
        Me.ucaOtherGainOrLoss_J.BackColor = System.Drawing.Color.Transparent
        Me.ucaOtherGainOrLoss_J.Font = New System.Drawing.Font("Courier New", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ucaOtherGainOrLoss_J.Location = New System.Drawing.Point(571, 198)
        Me.ucaOtherGainOrLoss_J.Name = "ucaOtherGainOrLoss_J"
        Me.ucaOtherGainOrLoss_J.ShowCalc = True
        Me.ucaOtherGainOrLoss_J.ShowHelp = True
        Me.ucaOtherGainOrLoss_J.Size = New System.Drawing.Size(114, 28)
        Me.ucaOtherGainOrLoss_J.TabIndex = 43
        '
        'ucaFarmIncLoss_J
        '
        Me.ucaFarmIncLoss_J.BackColor = System.Drawing.Color.Transparent
        Me.ucaFarmIncLoss_J.Font = New System.Drawing.Font("Courier New", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ucaFarmIncLoss_J.Location = New System.Drawing.Point(571, 363)
        Me.ucaFarmIncLoss_J.Name = "ucaFarmIncLoss_J"
        Me.ucaFarmIncLoss_J.ShowCalc = True
        Me.ucaFarmIncLoss_J.ShowHelp = True
        Me.ucaFarmIncLoss_J.Size = New System.Drawing.Size(114, 28)
        Me.ucaFarmIncLoss_J.TabIndex = 49
        '
        'ucaQualifiedDiv_S
        '
        Me.ucaQualifiedDiv_S.BackColor = System.Drawing.Color.Transparent
        Me.ucaQualifiedDiv_S.Font = New System.Drawing.Font("Courier New", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ucaQualifiedDiv_S.Location = New System.Drawing.Point(444, 91)
        Me.ucaQualifiedDiv_S.Name = "ucaQualifiedDiv_S"
        Me.ucaQualifiedDiv_S.ShowCalc = True
        Me.ucaQualifiedDiv_S.ShowHelp = True
        Me.ucaQualifiedDiv_S.Size = New System.Drawing.Size(114, 28)
        Me.ucaQualifiedDiv_S.TabIndex = 21
        '
        'Label24
        '
        Me.Label24.Location = New System.Drawing.Point(4, 396)
        Me.Label24.Name = "Label24"
        Me.Label24.Size = New System.Drawing.Size(313, 15)
        Me.Label24.TabIndex = 56
        Me.Label24.Text = "18. Unemployment Compensation (Line 19 of 1040)"
        '
        'ucaTaxableRefunds_S
        '
        Me.ucaTaxableRefunds_S.BackColor = System.Drawing.Color.Transparent
        Me.ucaTaxableRefunds_S.Font = New System.Drawing.Font("Courier New", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ucaTaxableRefunds_S.Location = New System.Drawing.Point(444, 118)
        Me.ucaTaxableRefunds_S.Name = "ucaTaxableRefunds_S"
        Me.ucaTaxableRefunds_S.ShowCalc = True
        Me.ucaTaxableRefunds_S.ShowHelp = True
        Me.ucaTaxableRefunds_S.Size = New System.Drawing.Size(114, 28)
        Me.ucaTaxableRefunds_S.TabIndex = 22
        '
        'Label23
        '
        Me.Label23.AutoSize = True
        Me.Label23.Location = New System.Drawing.Point(4, 369)
        Me.Label23.Name = "Label23"
        Me.Label23.Size = New System.Drawing.Size(244, 15)
        Me.Label23.TabIndex = 52
        Me.Label23.Text = "17. Farm Income or Loss (Line 18 of 1040)"
        '
        'Label10
        '
        Me.Label10.AutoSize = True
        Me.Label10.Location = New System.Drawing.Point(4, 232)
        Me.Label10.Name = "Label10"
        Me.Label10.Size = New System.Drawing.Size(230, 15)
        Me.Label10.TabIndex = 32
        Me.Label10.Text = "12. IRA Distributions (Line 15a of 1040)*"
        '
        'ucaOtherIncome_Y
        '
        Me.ucaOtherIncome_Y.BackColor = System.Drawing.Color.Transparent
        Me.ucaOtherIncome_Y.Font = New System.Drawing.Font("Courier New", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ucaOtherIncome_Y.Location = New System.Drawing.Point(315, 472)
        Me.ucaOtherIncome_Y.Name = "ucaOtherIncome_Y"
        Me.ucaOtherIncome_Y.ShowCalc = True
        Me.ucaOtherIncome_Y.ShowHelp = True
        Me.ucaOtherIncome_Y.Size = New System.Drawing.Size(114, 28)
        Me.ucaOtherIncome_Y.TabIndex = 17
        '
        'ucaRentalIncome_J
        '
        Me.ucaRentalIncome_J.BackColor = System.Drawing.Color.Transparent
        Me.ucaRentalIncome_J.Font = New System.Drawing.Font("Courier New", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ucaRentalIncome_J.Location = New System.Drawing.Point(571, 336)
        Me.ucaRentalIncome_J.Name = "ucaRentalIncome_J"
        Me.ucaRentalIncome_J.ShowCalc = True
        Me.ucaRentalIncome_J.ShowHelp = True
        Me.ucaRentalIncome_J.Size = New System.Drawing.Size(114, 28)
        Me.ucaRentalIncome_J.TabIndex = 48
        '
        'ucaTaxableSSBenefits_Y
        '
        Me.ucaTaxableSSBenefits_Y.BackColor = System.Drawing.Color.Transparent
        Me.ucaTaxableSSBenefits_Y.Font = New System.Drawing.Font("Courier New", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ucaTaxableSSBenefits_Y.Location = New System.Drawing.Point(315, 444)
        Me.ucaTaxableSSBenefits_Y.Name = "ucaTaxableSSBenefits_Y"
        Me.ucaTaxableSSBenefits_Y.ShowCalc = True
        Me.ucaTaxableSSBenefits_Y.ShowHelp = True
        Me.ucaTaxableSSBenefits_Y.Size = New System.Drawing.Size(114, 28)
        Me.ucaTaxableSSBenefits_Y.TabIndex = 16
        '
        'ucaQualifiedDiv_Y
        '
        Me.ucaQualifiedDiv_Y.BackColor = System.Drawing.Color.Transparent
        Me.ucaQualifiedDiv_Y.Font = New System.Drawing.Font("Courier New", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ucaQualifiedDiv_Y.Location = New System.Drawing.Point(315, 91)
        Me.ucaQualifiedDiv_Y.Name = "ucaQualifiedDiv_Y"
        Me.ucaQualifiedDiv_Y.ShowCalc = True
        Me.ucaQualifiedDiv_Y.ShowHelp = True
        Me.ucaQualifiedDiv_Y.Size = New System.Drawing.Size(114, 28)
        Me.ucaQualifiedDiv_Y.TabIndex = 3
        '
        'ucaSSBenefits_Y
        '
        Me.ucaSSBenefits_Y.BackColor = System.Drawing.Color.Transparent
        Me.ucaSSBenefits_Y.Font = New System.Drawing.Font("Courier New", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ucaSSBenefits_Y.Location = New System.Drawing.Point(315, 417)
        Me.ucaSSBenefits_Y.Name = "ucaSSBenefits_Y"
        Me.ucaSSBenefits_Y.ShowCalc = True
        Me.ucaSSBenefits_Y.ShowHelp = True
        Me.ucaSSBenefits_Y.Size = New System.Drawing.Size(114, 28)
        Me.ucaSSBenefits_Y.TabIndex = 15
        '
        'ucaTaxableRefunds_Y
        '
        Me.ucaTaxableRefunds_Y.BackColor = System.Drawing.Color.Transparent
        Me.ucaTaxableRefunds_Y.Font = New System.Drawing.Font("Courier New", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ucaTaxableRefunds_Y.Location = New System.Drawing.Point(315, 118)
        Me.ucaTaxableRefunds_Y.Name = "ucaTaxableRefunds_Y"
        Me.ucaTaxableRefunds_Y.ShowCalc = True
        Me.ucaTaxableRefunds_Y.ShowHelp = True
        Me.ucaTaxableRefunds_Y.Size = New System.Drawing.Size(114, 28)
        Me.ucaTaxableRefunds_Y.TabIndex = 4
        '
        'ucaUnEmpComp_Y
        '
        Me.ucaUnEmpComp_Y.BackColor = System.Drawing.Color.Transparent
        Me.ucaUnEmpComp_Y.Font = New System.Drawing.Font("Courier New", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ucaUnEmpComp_Y.Location = New System.Drawing.Point(315, 391)
        Me.ucaUnEmpComp_Y.Name = "ucaUnEmpComp_Y"
        Me.ucaUnEmpComp_Y.ShowCalc = True
        Me.ucaUnEmpComp_Y.ShowHelp = True
        Me.ucaUnEmpComp_Y.Size = New System.Drawing.Size(114, 28)
        Me.ucaUnEmpComp_Y.TabIndex = 14
        '
        'ucaCapGainOrLoss_J
        '
        Me.ucaCapGainOrLoss_J.BackColor = System.Drawing.Color.Transparent
        Me.ucaCapGainOrLoss_J.Font = New System.Drawing.Font("Courier New", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ucaCapGainOrLoss_J.Location = New System.Drawing.Point(571, 171)
        Me.ucaCapGainOrLoss_J.Name = "ucaCapGainOrLoss_J"
        Me.ucaCapGainOrLoss_J.ShowCalc = True
        Me.ucaCapGainOrLoss_J.ShowHelp = True
        Me.ucaCapGainOrLoss_J.Size = New System.Drawing.Size(114, 28)
        Me.ucaCapGainOrLoss_J.TabIndex = 42
        '
        'ucaFarmIncLoss_Y
        '
        Me.ucaFarmIncLoss_Y.BackColor = System.Drawing.Color.Transparent
        Me.ucaFarmIncLoss_Y.Font = New System.Drawing.Font("Courier New", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ucaFarmIncLoss_Y.Location = New System.Drawing.Point(315, 363)
        Me.ucaFarmIncLoss_Y.Name = "ucaFarmIncLoss_Y"
        Me.ucaFarmIncLoss_Y.ShowCalc = True
        Me.ucaFarmIncLoss_Y.ShowHelp = True
        Me.ucaFarmIncLoss_Y.Size = New System.Drawing.Size(114, 28)
        Me.ucaFarmIncLoss_Y.TabIndex = 13
        '
        'ucaTaxablePensions_J
        '
        Me.ucaTaxablePensions_J.BackColor = System.Drawing.Color.Transparent
        Me.ucaTaxablePensions_J.Font = New System.Drawing.Font("Courier New", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ucaTaxablePensions_J.Location = New System.Drawing.Point(571, 308)
        Me.ucaTaxablePensions_J.Name = "ucaTaxablePensions_J"
        Me.ucaTaxablePensions_J.ShowCalc = True
        Me.ucaTaxablePensions_J.ShowHelp = True
        Me.ucaTaxablePensions_J.Size = New System.Drawing.Size(114, 28)
        Me.ucaTaxablePensions_J.TabIndex = 47
        '
        'ucaOtherIncome_S
        '
        Me.ucaOtherIncome_S.BackColor = System.Drawing.Color.Transparent
        Me.ucaOtherIncome_S.Font = New System.Drawing.Font("Courier New", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ucaOtherIncome_S.Location = New System.Drawing.Point(444, 472)
        Me.ucaOtherIncome_S.Name = "ucaOtherIncome_S"
        Me.ucaOtherIncome_S.ShowCalc = True
        Me.ucaOtherIncome_S.ShowHelp = True
        Me.ucaOtherIncome_S.Size = New System.Drawing.Size(114, 28)
        Me.ucaOtherIncome_S.TabIndex = 35
        '
        'Label4
        '
        Me.Label4.AutoSize = True
        Me.Label4.Location = New System.Drawing.Point(4, 70)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(224, 15)
        Me.Label4.TabIndex = 8
        Me.Label4.Text = "6. Ordinary Dividends (Line 9a of 1040)"
        '
        'ucaTaxableSSBenefits_S
        '
        Me.ucaTaxableSSBenefits_S.BackColor = System.Drawing.Color.Transparent
        Me.ucaTaxableSSBenefits_S.Font = New System.Drawing.Font("Courier New", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ucaTaxableSSBenefits_S.Location = New System.Drawing.Point(444, 444)
        Me.ucaTaxableSSBenefits_S.Name = "ucaTaxableSSBenefits_S"
        Me.ucaTaxableSSBenefits_S.ShowCalc = True
        Me.ucaTaxableSSBenefits_S.ShowHelp = True
        Me.ucaTaxableSSBenefits_S.Size = New System.Drawing.Size(114, 28)
        Me.ucaTaxableSSBenefits_S.TabIndex = 34
        '
        'Label5
        '
        Me.Label5.AutoSize = True
        Me.Label5.Location = New System.Drawing.Point(4, 99)
        Me.Label5.Name = "Label5"
        Me.Label5.Size = New System.Drawing.Size(230, 15)
        Me.Label5.TabIndex = 12
        Me.Label5.Text = "7. Qualified Dividends (Line 9b of 1040)*"
        '
        'ucaSSBenefits_S
        '
        Me.ucaSSBenefits_S.BackColor = System.Drawing.Color.Transparent
        Me.ucaSSBenefits_S.Font = New System.Drawing.Font("Courier New", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ucaSSBenefits_S.Location = New System.Drawing.Point(444, 417)
        Me.ucaSSBenefits_S.Name = "ucaSSBenefits_S"
        Me.ucaSSBenefits_S.ShowCalc = True
        Me.ucaSSBenefits_S.ShowHelp = True
        Me.ucaSSBenefits_S.Size = New System.Drawing.Size(114, 28)
        Me.ucaSSBenefits_S.TabIndex = 33
        '
        'Label22
        '
        Me.Label22.AutoSize = True
        Me.Label22.Location = New System.Drawing.Point(4, 342)
        Me.Label22.Name = "Label22"
        Me.Label22.Size = New System.Drawing.Size(247, 15)
        Me.Label22.TabIndex = 48
        Me.Label22.Text = "16. Rental/S-Corp Income (Line 17 of 1040)"
        '
        'ucaUnEmpComp_S
        '
        Me.ucaUnEmpComp_S.BackColor = System.Drawing.Color.Transparent
        Me.ucaUnEmpComp_S.Font = New System.Drawing.Font("Courier New", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ucaUnEmpComp_S.Location = New System.Drawing.Point(444, 391)
        Me.ucaUnEmpComp_S.Name = "ucaUnEmpComp_S"
        Me.ucaUnEmpComp_S.ShowCalc = True
        Me.ucaUnEmpComp_S.ShowHelp = True
        Me.ucaUnEmpComp_S.Size = New System.Drawing.Size(114, 28)
        Me.ucaUnEmpComp_S.TabIndex = 32
        '
        'Label9
        '
        Me.Label9.AutoSize = True
        Me.Label9.Location = New System.Drawing.Point(4, 206)
        Me.Label9.Name = "Label9"
        Me.Label9.Size = New System.Drawing.Size(230, 15)
        Me.Label9.TabIndex = 28
        Me.Label9.Text = "11. Other Gain or Loss (Line 14 of 1040)"
        '
        'ucaFarmIncLoss_S
        '
        Me.ucaFarmIncLoss_S.BackColor = System.Drawing.Color.Transparent
        Me.ucaFarmIncLoss_S.Font = New System.Drawing.Font("Courier New", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ucaFarmIncLoss_S.Location = New System.Drawing.Point(444, 363)
        Me.ucaFarmIncLoss_S.Name = "ucaFarmIncLoss_S"
        Me.ucaFarmIncLoss_S.ShowCalc = True
        Me.ucaFarmIncLoss_S.ShowHelp = True
        Me.ucaFarmIncLoss_S.Size = New System.Drawing.Size(114, 28)
        Me.ucaFarmIncLoss_S.TabIndex = 31
        '
        'ucaOrdinaryDiv_J
        '
        Me.ucaOrdinaryDiv_J.BackColor = System.Drawing.Color.Transparent
        Me.ucaOrdinaryDiv_J.Font = New System.Drawing.Font("Courier New", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ucaOrdinaryDiv_J.Location = New System.Drawing.Point(571, 63)
        Me.ucaOrdinaryDiv_J.Name = "ucaOrdinaryDiv_J"
        Me.ucaOrdinaryDiv_J.ShowCalc = True
        Me.ucaOrdinaryDiv_J.ShowHelp = True
        Me.ucaOrdinaryDiv_J.Size = New System.Drawing.Size(114, 28)
        Me.ucaOrdinaryDiv_J.TabIndex = 38
        '
        'ucaPensions_J
        '
        Me.ucaPensions_J.BackColor = System.Drawing.Color.Transparent
        Me.ucaPensions_J.Font = New System.Drawing.Font("Courier New", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ucaPensions_J.Location = New System.Drawing.Point(571, 280)
        Me.ucaPensions_J.Name = "ucaPensions_J"
        Me.ucaPensions_J.ShowCalc = True
        Me.ucaPensions_J.ShowHelp = True
        Me.ucaPensions_J.Size = New System.Drawing.Size(114, 28)
        Me.ucaPensions_J.TabIndex = 46
        '
        'Label6
        '
        Me.Label6.AutoSize = True
        Me.Label6.Location = New System.Drawing.Point(4, 125)
        Me.Label6.Name = "Label6"
        Me.Label6.Size = New System.Drawing.Size(212, 15)
        Me.Label6.TabIndex = 16
        Me.Label6.Text = "8. Taxable Refunds (Line 10 of 1040)"
        '
        'ucaAlimonyRecd_J
        '
        Me.ucaAlimonyRecd_J.BackColor = System.Drawing.Color.Transparent
        Me.ucaAlimonyRecd_J.Font = New System.Drawing.Font("Courier New", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ucaAlimonyRecd_J.Location = New System.Drawing.Point(571, 145)
        Me.ucaAlimonyRecd_J.Name = "ucaAlimonyRecd_J"
        Me.ucaAlimonyRecd_J.ShowCalc = True
        Me.ucaAlimonyRecd_J.ShowHelp = True
        Me.ucaAlimonyRecd_J.Size = New System.Drawing.Size(114, 28)
        Me.ucaAlimonyRecd_J.TabIndex = 41
        '
        'Label21
        '
        Me.Label21.AutoSize = True
        Me.Label21.Location = New System.Drawing.Point(4, 313)
        Me.Label21.Name = "Label21"
        Me.Label21.Size = New System.Drawing.Size(232, 15)
        Me.Label21.TabIndex = 44
        Me.Label21.Text = "15. Taxable Pensions (Line 16b of 1040)"
        '
        'ucaQualifiedDiv_J
        '
        Me.ucaQualifiedDiv_J.BackColor = System.Drawing.Color.Transparent
        Me.ucaQualifiedDiv_J.Font = New System.Drawing.Font("Courier New", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ucaQualifiedDiv_J.Location = New System.Drawing.Point(571, 91)
        Me.ucaQualifiedDiv_J.Name = "ucaQualifiedDiv_J"
        Me.ucaQualifiedDiv_J.ShowCalc = True
        Me.ucaQualifiedDiv_J.ShowHelp = True
        Me.ucaQualifiedDiv_J.Size = New System.Drawing.Size(114, 28)
        Me.ucaQualifiedDiv_J.TabIndex = 39
        '
        'ucaTaxableRefunds_J
        '
        Me.ucaTaxableRefunds_J.BackColor = System.Drawing.Color.Transparent
        Me.ucaTaxableRefunds_J.Font = New System.Drawing.Font("Courier New", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ucaTaxableRefunds_J.Location = New System.Drawing.Point(571, 118)
        Me.ucaTaxableRefunds_J.Name = "ucaTaxableRefunds_J"
        Me.ucaTaxableRefunds_J.ShowCalc = True
        Me.ucaTaxableRefunds_J.ShowHelp = True
        Me.ucaTaxableRefunds_J.Size = New System.Drawing.Size(114, 28)
        Me.ucaTaxableRefunds_J.TabIndex = 40
        '
        'ucaTaxableIRADistrib_J
        '
        Me.ucaTaxableIRADistrib_J.BackColor = System.Drawing.Color.Transparent
        Me.ucaTaxableIRADistrib_J.Font = New System.Drawing.Font("Courier New", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ucaTaxableIRADistrib_J.Location = New System.Drawing.Point(571, 252)
        Me.ucaTaxableIRADistrib_J.Name = "ucaTaxableIRADistrib_J"
        Me.ucaTaxableIRADistrib_J.ShowCalc = True
        Me.ucaTaxableIRADistrib_J.ShowHelp = True
        Me.ucaTaxableIRADistrib_J.Size = New System.Drawing.Size(114, 28)
        Me.ucaTaxableIRADistrib_J.TabIndex = 45
        '
        'ucaRentalIncome_Y
        '
        Me.ucaRentalIncome_Y.BackColor = System.Drawing.Color.Transparent
        Me.ucaRentalIncome_Y.Font = New System.Drawing.Font("Courier New", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ucaRentalIncome_Y.Location = New System.Drawing.Point(315, 336)
        Me.ucaRentalIncome_Y.Name = "ucaRentalIncome_Y"
        Me.ucaRentalIncome_Y.ShowCalc = True
        Me.ucaRentalIncome_Y.ShowHelp = True
        Me.ucaRentalIncome_Y.Size = New System.Drawing.Size(114, 28)
        Me.ucaRentalIncome_Y.TabIndex = 12
        '
        'Label8
        '
        Me.Label8.AutoSize = True
        Me.Label8.Location = New System.Drawing.Point(4, 181)
        Me.Label8.Name = "Label8"
        Me.Label8.Size = New System.Drawing.Size(237, 15)
        Me.Label8.TabIndex = 24
        Me.Label8.Text = "10. Capital Gain or Loss (Line 13 of 1040)"
        '
        'ucaAlimonyRecd_Y
        '
        Me.ucaAlimonyRecd_Y.BackColor = System.Drawing.Color.Transparent
        Me.ucaAlimonyRecd_Y.Font = New System.Drawing.Font("Courier New", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ucaAlimonyRecd_Y.Location = New System.Drawing.Point(315, 145)
        Me.ucaAlimonyRecd_Y.Name = "ucaAlimonyRecd_Y"
        Me.ucaAlimonyRecd_Y.ShowCalc = True
        Me.ucaAlimonyRecd_Y.ShowHelp = True
        Me.ucaAlimonyRecd_Y.Size = New System.Drawing.Size(114, 28)
        Me.ucaAlimonyRecd_Y.TabIndex = 5
        '
        'Label20
        '
        Me.Label20.AutoSize = True
        Me.Label20.Location = New System.Drawing.Point(4, 287)
        Me.Label20.Name = "Label20"
        Me.Label20.Size = New System.Drawing.Size(257, 15)
        Me.Label20.TabIndex = 40
        Me.Label20.Text = "14. Pensions && Annuities (Line 16a of 1040)*"
        '
        'ucaAlimonyRecd_S
        '
        Me.ucaAlimonyRecd_S.BackColor = System.Drawing.Color.Transparent
        Me.ucaAlimonyRecd_S.Font = New System.Drawing.Font("Courier New", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ucaAlimonyRecd_S.Location = New System.Drawing.Point(444, 145)
        Me.ucaAlimonyRecd_S.Name = "ucaAlimonyRecd_S"
        Me.ucaAlimonyRecd_S.ShowCalc = True
        Me.ucaAlimonyRecd_S.ShowHelp = True
        Me.ucaAlimonyRecd_S.Size = New System.Drawing.Size(114, 28)
        Me.ucaAlimonyRecd_S.TabIndex = 23
        '
        'ucaCapGainOrLoss_S
        '
        Me.ucaCapGainOrLoss_S.BackColor = System.Drawing.Color.Transparent
        Me.ucaCapGainOrLoss_S.Font = New System.Drawing.Font("Courier New", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ucaCapGainOrLoss_S.Location = New System.Drawing.Point(444, 171)
        Me.ucaCapGainOrLoss_S.Name = "ucaCapGainOrLoss_S"
        Me.ucaCapGainOrLoss_S.ShowCalc = True
        Me.ucaCapGainOrLoss_S.ShowHelp = True
        Me.ucaCapGainOrLoss_S.Size = New System.Drawing.Size(114, 28)
        Me.ucaCapGainOrLoss_S.TabIndex = 24
        '
        'ucaTaxablePensions_Y
        '
        Me.ucaTaxablePensions_Y.BackColor = System.Drawing.Color.Transparent
        Me.ucaTaxablePensions_Y.Font = New System.Drawing.Font("Courier New", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ucaTaxablePensions_Y.Location = New System.Drawing.Point(315, 308)
        Me.ucaTaxablePensions_Y.Name = "ucaTaxablePensions_Y"
        Me.ucaTaxablePensions_Y.ShowCalc = True
        Me.ucaTaxablePensions_Y.ShowHelp = True
        Me.ucaTaxablePensions_Y.Size = New System.Drawing.Size(114, 28)
        Me.ucaTaxablePensions_Y.TabIndex = 11
        '
        'Label7
        '
        Me.Label7.AutoSize = True
        Me.Label7.Location = New System.Drawing.Point(4, 153)
        Me.Label7.Name = "Label7"
        Me.Label7.Size = New System.Drawing.Size(217, 15)
        Me.Label7.TabIndex = 20
        Me.Label7.Text = "9. Alimony Received (Line 11 of 1040)"
        '
        'ucaOtherGainOrLoss_S
        '
        Me.ucaOtherGainOrLoss_S.BackColor = System.Drawing.Color.Transparent
        Me.ucaOtherGainOrLoss_S.Font = New System.Drawing.Font("Courier New", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ucaOtherGainOrLoss_S.Location = New System.Drawing.Point(444, 198)
        Me.ucaOtherGainOrLoss_S.Name = "ucaOtherGainOrLoss_S"
        Me.ucaOtherGainOrLoss_S.ShowCalc = True
        Me.ucaOtherGainOrLoss_S.ShowHelp = True
        Me.ucaOtherGainOrLoss_S.Size = New System.Drawing.Size(114, 28)
        Me.ucaOtherGainOrLoss_S.TabIndex = 25
        '
        'ucaIRADistrib_S
        '
        Me.ucaIRADistrib_S.BackColor = System.Drawing.Color.Transparent
        Me.ucaIRADistrib_S.Font = New System.Drawing.Font("Courier New", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ucaIRADistrib_S.Location = New System.Drawing.Point(444, 225)
        Me.ucaIRADistrib_S.Name = "ucaIRADistrib_S"
        Me.ucaIRADistrib_S.ShowCalc = True
        Me.ucaIRADistrib_S.ShowHelp = True
        Me.ucaIRADistrib_S.Size = New System.Drawing.Size(114, 28)
        Me.ucaIRADistrib_S.TabIndex = 26
        '
        'ucaPensions_Y
        '
        Me.ucaPensions_Y.BackColor = System.Drawing.Color.Transparent
        Me.ucaPensions_Y.Font = New System.Drawing.Font("Courier New", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ucaPensions_Y.Location = New System.Drawing.Point(315, 280)
        Me.ucaPensions_Y.Name = "ucaPensions_Y"
        Me.ucaPensions_Y.ShowCalc = True
        Me.ucaPensions_Y.ShowHelp = True
        Me.ucaPensions_Y.Size = New System.Drawing.Size(114, 28)
        Me.ucaPensions_Y.TabIndex = 10
        '
        'ucaCapGainOrLoss_Y
        '
        Me.ucaCapGainOrLoss_Y.BackColor = System.Drawing.Color.Transparent
        Me.ucaCapGainOrLoss_Y.Font = New System.Drawing.Font("Courier New", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ucaCapGainOrLoss_Y.Location = New System.Drawing.Point(315, 171)
        Me.ucaCapGainOrLoss_Y.Name = "ucaCapGainOrLoss_Y"
        Me.ucaCapGainOrLoss_Y.ShowCalc = True
        Me.ucaCapGainOrLoss_Y.ShowHelp = True
        Me.ucaCapGainOrLoss_Y.Size = New System.Drawing.Size(114, 28)
        Me.ucaCapGainOrLoss_Y.TabIndex = 6
        '
        'ucaOtherGainOrLoss_Y
        '
        Me.ucaOtherGainOrLoss_Y.BackColor = System.Drawing.Color.Transparent
        Me.ucaOtherGainOrLoss_Y.Font = New System.Drawing.Font("Courier New", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ucaOtherGainOrLoss_Y.Location = New System.Drawing.Point(315, 198)
        Me.ucaOtherGainOrLoss_Y.Name = "ucaOtherGainOrLoss_Y"
        Me.ucaOtherGainOrLoss_Y.ShowCalc = True
        Me.ucaOtherGainOrLoss_Y.ShowHelp = True
        Me.ucaOtherGainOrLoss_Y.Size = New System.Drawing.Size(114, 28)
        Me.ucaOtherGainOrLoss_Y.TabIndex = 7
        '
        'Label11
        '
        Me.Label11.Location = New System.Drawing.Point(4, 260)
        Me.Label11.Name = "Label11"
        Me.Label11.Size = New System.Drawing.Size(305, 20)
        Me.Label11.TabIndex = 36
        Me.Label11.Text = "13. Taxable IRA Distributions (Line 15b of 1040)"
        '
        'ucaIRADistrib_Y
        '
        Me.ucaIRADistrib_Y.BackColor = System.Drawing.Color.Transparent
        Me.ucaIRADistrib_Y.Font = New System.Drawing.Font("Courier New", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ucaIRADistrib_Y.Location = New System.Drawing.Point(315, 225)
        Me.ucaIRADistrib_Y.Name = "ucaIRADistrib_Y"
        Me.ucaIRADistrib_Y.ShowCalc = True
        Me.ucaIRADistrib_Y.ShowHelp = True
        Me.ucaIRADistrib_Y.Size = New System.Drawing.Size(114, 28)
        Me.ucaIRADistrib_Y.TabIndex = 8
        '
        'ucaRentalIncome_S
        '
        Me.ucaRentalIncome_S.BackColor = System.Drawing.Color.Transparent
        Me.ucaRentalIncome_S.Font = New System.Drawing.Font("Courier New", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ucaRentalIncome_S.Location = New System.Drawing.Point(444, 336)
        Me.ucaRentalIncome_S.Name = "ucaRentalIncome_S"
        Me.ucaRentalIncome_S.ShowCalc = True
        Me.ucaRentalIncome_S.ShowHelp = True
        Me.ucaRentalIncome_S.Size = New System.Drawing.Size(114, 28)
        Me.ucaRentalIncome_S.TabIndex = 30
        '
        'ucaTaxableIRADistrib_S
        '
        Me.ucaTaxableIRADistrib_S.BackColor = System.Drawing.Color.Transparent
        Me.ucaTaxableIRADistrib_S.Font = New System.Drawing.Font("Courier New", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ucaTaxableIRADistrib_S.Location = New System.Drawing.Point(444, 252)
        Me.ucaTaxableIRADistrib_S.Name = "ucaTaxableIRADistrib_S"
        Me.ucaTaxableIRADistrib_S.ShowCalc = True
        Me.ucaTaxableIRADistrib_S.ShowHelp = True
        Me.ucaTaxableIRADistrib_S.Size = New System.Drawing.Size(114, 28)
        Me.ucaTaxableIRADistrib_S.TabIndex = 27
        '
        'ucaTaxableIRADistrib_Y
        '
        Me.ucaTaxableIRADistrib_Y.BackColor = System.Drawing.Color.Transparent
        Me.ucaTaxableIRADistrib_Y.Font = New System.Drawing.Font("Courier New", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ucaTaxableIRADistrib_Y.Location = New System.Drawing.Point(315, 252)
        Me.ucaTaxableIRADistrib_Y.Name = "ucaTaxableIRADistrib_Y"
        Me.ucaTaxableIRADistrib_Y.ShowCalc = True
        Me.ucaTaxableIRADistrib_Y.ShowHelp = True
        Me.ucaTaxableIRADistrib_Y.Size = New System.Drawing.Size(114, 28)
        Me.ucaTaxableIRADistrib_Y.TabIndex = 9
        '
        'ucaPensions_S
        '
        Me.ucaPensions_S.BackColor = System.Drawing.Color.Transparent
        Me.ucaPensions_S.Font = New System.Drawing.Font("Courier New", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ucaPensions_S.Location = New System.Drawing.Point(444, 280)
        Me.ucaPensions_S.Name = "ucaPensions_S"
        Me.ucaPensions_S.ShowCalc = True
        Me.ucaPensions_S.ShowHelp = True
        Me.ucaPensions_S.Size = New System.Drawing.Size(114, 28)
        Me.ucaPensions_S.TabIndex = 28
        '
        'ucaTaxablePensions_S
        '
        Me.ucaTaxablePensions_S.BackColor = System.Drawing.Color.Transparent
        Me.ucaTaxablePensions_S.Font = New System.Drawing.Font("Courier New", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ucaTaxablePensions_S.Location = New System.Drawing.Point(444, 308)
        Me.ucaTaxablePensions_S.Name = "ucaTaxablePensions_S"
        Me.ucaTaxablePensions_S.ShowCalc = True
        Me.ucaTaxablePensions_S.ShowHelp = True
        Me.ucaTaxablePensions_S.Size = New System.Drawing.Size(114, 28)
        Me.ucaTaxablePensions_S.TabIndex = 29
        '
        'GroupBox1
        '
        Me.GroupBox1.Controls.Add(Me.Label1)
        Me.GroupBox1.Controls.Add(Me.uneSelfEmpInc_J)
        Me.GroupBox1.Controls.Add(Me.uneMedicareWages_J)
        Me.GroupBox1.Controls.Add(Me.ucaMedicareWages_S)
        Me.GroupBox1.Controls.Add(Me.ucaMedicareWages_Y)
        Me.GroupBox1.Controls.Add(Me.Label16)
        Me.GroupBox1.Controls.Add(Me.ucaSelfEmpInc_S)
        Me.GroupBox1.Controls.Add(Me.ucaSelfEmpInc_Y)
        Me.GroupBox1.Controls.Add(Me.Label17)
        Me.GroupBox1.Location = New System.Drawing.Point(6, 35)
        Me.GroupBox1.Name = "GroupBox1"
        Me.GroupBox1.Size = New System.Drawing.Size(694, 70)
        Me.GroupBox1.TabIndex = 3
        Me.GroupBox1.TabStop = False
        Me.GroupBox1.Text = "Determination of Income && % of Combined Income"
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.Location = New System.Drawing.Point(5, 11)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(0, 15)
        Me.Label1.TabIndex = 0
        '
        'uneSelfEmpInc_J
        '
        Appearance16.BackColor = System.Drawing.Color.Red
        Appearance16.BackColorDisabled = System.Drawing.Color.Red
        Appearance16.FontData.BoldAsString = "False"
        Appearance16.FontData.Name = "Courier New"
        Appearance16.ForeColorDisabled = System.Drawing.Color.White
        Me.uneSelfEmpInc_J.Appearance = Appearance16
        Me.uneSelfEmpInc_J.BackColor = System.Drawing.Color.Red
        Me.uneSelfEmpInc_J.Enabled = False
        Me.uneSelfEmpInc_J.Font = New System.Drawing.Font("Courier New", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.uneSelfEmpInc_J.FormatString = "#,##0;-#,##0"
        Me.uneSelfEmpInc_J.Location = New System.Drawing.Point(575, 42)
        Me.uneSelfEmpInc_J.MaskInput = "-nnn,nnn,nnn"
        Me.uneSelfEmpInc_J.Name = "uneSelfEmpInc_J"
        Me.uneSelfEmpInc_J.Nullable = True
        Me.uneSelfEmpInc_J.PromptChar = Global.Microsoft.VisualBasic.ChrW(32)
        Me.uneSelfEmpInc_J.Size = New System.Drawing.Size(92, 23)
        Me.uneSelfEmpInc_J.SpinButtonAlignment = Infragistics.Win.ButtonAlignment.Left
        Me.uneSelfEmpInc_J.TabIndex = 8
        Me.uneSelfEmpInc_J.TabNavigation = Infragistics.Win.UltraWinMaskedEdit.MaskedEditTabNavigation.NextControl
        Me.uneSelfEmpInc_J.Value = Nothing
        '
        'uneMedicareWages_J
        '
        Appearance17.BackColor = System.Drawing.Color.Red
        Appearance17.BackColorDisabled = System.Drawing.Color.Red
        Appearance17.FontData.BoldAsString = "False"
        Appearance17.FontData.Name = "Courier New"
        Appearance17.ForeColorDisabled = System.Drawing.Color.White
        Me.uneMedicareWages_J.Appearance = Appearance17
        Me.uneMedicareWages_J.BackColor = System.Drawing.Color.Red
        Me.uneMedicareWages_J.Enabled = False
        Me.uneMedicareWages_J.Font = New System.Drawing.Font("Courier New", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.uneMedicareWages_J.FormatString = "#,##0;-#,##0"
        Me.uneMedicareWages_J.Location = New System.Drawing.Point(575, 16)
        Me.uneMedicareWages_J.MaskInput = "-nnn,nnn,nnn"
        Me.uneMedicareWages_J.Name = "uneMedicareWages_J"
        Me.uneMedicareWages_J.Nullable = True
        Me.uneMedicareWages_J.PromptChar = Global.Microsoft.VisualBasic.ChrW(32)
        Me.uneMedicareWages_J.Size = New System.Drawing.Size(92, 23)
        Me.uneMedicareWages_J.SpinButtonAlignment = Infragistics.Win.ButtonAlignment.Left
        Me.uneMedicareWages_J.TabIndex = 4
        Me.uneMedicareWages_J.TabNavigation = Infragistics.Win.UltraWinMaskedEdit.MaskedEditTabNavigation.NextControl
        Me.uneMedicareWages_J.Value = Nothing
        '
        'ucaMedicareWages_S
        '
        Me.ucaMedicareWages_S.BackColor = System.Drawing.Color.Transparent
        Me.ucaMedicareWages_S.Font = New System.Drawing.Font("Courier New", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ucaMedicareWages_S.Location = New System.Drawing.Point(443, 11)
        Me.ucaMedicareWages_S.Name = "ucaMedicareWages_S"
        Me.ucaMedicareWages_S.ShowCalc = True
        Me.ucaMedicareWages_S.ShowHelp = True
        Me.ucaMedicareWages_S.Size = New System.Drawing.Size(114, 28)
        Me.ucaMedicareWages_S.TabIndex = 3
        '
        'ucaMedicareWages_Y
        '
        Me.ucaMedicareWages_Y.BackColor = System.Drawing.Color.Transparent
        Me.ucaMedicareWages_Y.Font = New System.Drawing.Font("Courier New", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ucaMedicareWages_Y.Location = New System.Drawing.Point(313, 11)
        Me.ucaMedicareWages_Y.Name = "ucaMedicareWages_Y"
        Me.ucaMedicareWages_Y.ShowCalc = True
        Me.ucaMedicareWages_Y.ShowHelp = True
        Me.ucaMedicareWages_Y.Size = New System.Drawing.Size(114, 28)
        Me.ucaMedicareWages_Y.TabIndex = 1
        '
        'Label16
        '
        Me.Label16.AutoSize = True
        Me.Label16.Location = New System.Drawing.Point(4, 18)
        Me.Label16.Name = "Label16"
        Me.Label16.Size = New System.Drawing.Size(238, 15)
        Me.Label16.TabIndex = 0
        Me.Label16.Text = "1. Medicare Wages && Tips (Box 5 of W-2)"
        '
        'ucaSelfEmpInc_S
        '
        Me.ucaSelfEmpInc_S.BackColor = System.Drawing.Color.Transparent
        Me.ucaSelfEmpInc_S.Font = New System.Drawing.Font("Courier New", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ucaSelfEmpInc_S.Location = New System.Drawing.Point(443, 37)
        Me.ucaSelfEmpInc_S.Name = "ucaSelfEmpInc_S"
        Me.ucaSelfEmpInc_S.ShowCalc = True
        Me.ucaSelfEmpInc_S.ShowHelp = True
        Me.ucaSelfEmpInc_S.Size = New System.Drawing.Size(114, 28)
        Me.ucaSelfEmpInc_S.TabIndex = 4
        '
        'ucaSelfEmpInc_Y
        '
        Me.ucaSelfEmpInc_Y.BackColor = System.Drawing.Color.Transparent
        Me.ucaSelfEmpInc_Y.Font = New System.Drawing.Font("Courier New", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ucaSelfEmpInc_Y.Location = New System.Drawing.Point(313, 37)
        Me.ucaSelfEmpInc_Y.Name = "ucaSelfEmpInc_Y"
        Me.ucaSelfEmpInc_Y.ShowCalc = True
        Me.ucaSelfEmpInc_Y.ShowHelp = True
        Me.ucaSelfEmpInc_Y.Size = New System.Drawing.Size(114, 28)
        Me.ucaSelfEmpInc_Y.TabIndex = 2
        '
        'Label17
        '
        Me.Label17.Location = New System.Drawing.Point(4, 42)
        Me.Label17.Name = "Label17"
        Me.Label17.Size = New System.Drawing.Size(308, 23)
        Me.Label17.TabIndex = 5
        Me.Label17.Text = "2. Self-Employment Income or Loss (Line 12 of 1040)"
        '
        'Label14
        '
        Me.Label14.AutoSize = True
        Me.Label14.Location = New System.Drawing.Point(472, 16)
        Me.Label14.Name = "Label14"
        Me.Label14.Size = New System.Drawing.Size(53, 15)
        Me.Label14.TabIndex = 1
        Me.Label14.Text = "Spouse "
        '
        'Label15
        '
        Me.Label15.AutoSize = True
        Me.Label15.Location = New System.Drawing.Point(601, 16)
        Me.Label15.Name = "Label15"
        Me.Label15.Size = New System.Drawing.Size(35, 15)
        Me.Label15.TabIndex = 2
        Me.Label15.Text = "Joint"
        '
        'Label13
        '
        Me.Label13.AutoSize = True
        Me.Label13.Location = New System.Drawing.Point(354, 16)
        Me.Label13.Name = "Label13"
        Me.Label13.Size = New System.Drawing.Size(40, 15)
        Me.Label13.TabIndex = 0
        Me.Label13.Text = "Yours"
        '
        'Label28
        '
        Me.Label28.AutoSize = True
        Me.Label28.Location = New System.Drawing.Point(641, 674)
        Me.Label28.Name = "Label28"
        Me.Label28.Size = New System.Drawing.Size(37, 15)
        Me.Label28.TabIndex = 17
        Me.Label28.Text = "100%"
        '
        'Label27
        '
        Me.Label27.AutoSize = True
        Me.Label27.Location = New System.Drawing.Point(10, 645)
        Me.Label27.Name = "Label27"
        Me.Label27.Size = New System.Drawing.Size(151, 15)
        Me.Label27.TabIndex = 10
        Me.Label27.Text = "22. Total Taxable Income "
        '
        'Label19
        '
        Me.Label19.AutoSize = True
        Me.Label19.Location = New System.Drawing.Point(11, 109)
        Me.Label19.Name = "Label19"
        Me.Label19.Size = New System.Drawing.Size(142, 15)
        Me.Label19.TabIndex = 5
        Me.Label19.Text = "3. Gross Earned Income"
        '
        'ucTaxAllocation
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(96.0!, 96.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Dpi
        Me.AutoScroll = True
        Me.BackColor = System.Drawing.Color.Transparent
        Me.Controls.Add(Me.grpTaxReturnInfo)
        Me.Name = "ucTaxAllocation"
        Me.Size = New System.Drawing.Size(722, 980)
        Me.grpTaxReturnInfo.ResumeLayout(False)
        Me.grpTaxReturnInfo.PerformLayout()
        CType(Me.unePerTotalTaxableInc_S, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.unePerTotalTaxableInc_Y, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.uneTotaIncTax_J, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.uneTotaIncTax_Y, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.uneTotalDirectTaxDed_J, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.uneTotalDirectTaxDed_Y, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.uneTotalIncTaxAllocation_J, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.uneTotalIncTaxAllocation_Y, System.ComponentModel.ISupportInitialize).EndInit()
        Me.GroupBox4.ResumeLayout(False)
        Me.GroupBox4.PerformLayout()
        CType(Me.uneOtherStWithdrawal_J, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.uneMedicareDeduction_J, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.uneSSDeduction_J, System.ComponentModel.ISupportInitialize).EndInit()
        Me.GroupBox3.ResumeLayout(False)
        Me.GroupBox3.PerformLayout()
        CType(Me.uneStateIncTax_Y, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.uneFedIncTax_Y, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.uneStateIncTax_S, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.uneFedIncTax_S, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.uneTotalTaxableInc_Y, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.uneTotalIncome_Y, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.uneTotalTaxableInc_J, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.uneTotalIncome_J, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.uneTotalTaxableInc_S, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.uneTotaIncTax_S, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.uneTotalIncome_S, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.uneTotalDirectTaxDed_S, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.uneTotalIncTaxAllocation_S, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.uneGrossEarnedInc_Y, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.uneGrossEarnedInc_S, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.uneGrossEarnedInc_J, System.ComponentModel.ISupportInitialize).EndInit()
        Me.GroupBox2.ResumeLayout(False)
        Me.GroupBox2.PerformLayout()
        Me.GroupBox1.ResumeLayout(False)
        Me.GroupBox1.PerformLayout()
        CType(Me.uneSelfEmpInc_J, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.uneMedicareWages_J, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)

    End Sub
End Class
