<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class ucSupportOrder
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
        Dim Appearance1 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Me.grpDeviations = New System.Windows.Forms.GroupBox
        Me.txtOtherResonDeviationsExplain = New System.Windows.Forms.TextBox
        Me.Label1 = New System.Windows.Forms.Label
        Me.Label4 = New System.Windows.Forms.Label
        Me.chkOtherResaonForDeviation = New System.Windows.Forms.CheckBox
        Me.chkSeparateAgreement = New System.Windows.Forms.CheckBox
        Me.chkGuildLineDeviation = New System.Windows.Forms.CheckBox
        Me.grpOrder = New System.Windows.Forms.GroupBox
        Me.grpOrderAssignment = New System.Windows.Forms.GroupBox
        Me.Label36 = New System.Windows.Forms.Label
        Me.uneOrderAssignment_Total = New Infragistics.Win.UltraWinEditors.UltraCurrencyEditor
        Me.uceHouseKeepingFee = New Infragistics.Win.UltraWinEditors.UltraCurrencyEditor
        Me.Label37 = New System.Windows.Forms.Label
        Me.Label35 = New System.Windows.Forms.Label
        Me.Label31 = New System.Windows.Forms.Label
        Me.Label38 = New System.Windows.Forms.Label
        Me.Label41 = New System.Windows.Forms.Label
        Me.GroupBox1 = New System.Windows.Forms.GroupBox
        Me.Label48 = New System.Windows.Forms.Label
        Me.Label58 = New System.Windows.Forms.Label
        Me.txtCourtAllocatedTaxExempt = New System.Windows.Forms.TextBox
        Me.grpOtherExpenses = New System.Windows.Forms.GroupBox
        Me.uceTravelCostShared_R = New Infragistics.Win.UltraWinEditors.UltraCurrencyEditor
        Me.uceTravelCostShared_P = New Infragistics.Win.UltraWinEditors.UltraCurrencyEditor
        Me.uceUninsuredShared_P = New Infragistics.Win.UltraWinEditors.UltraCurrencyEditor
        Me.uceUninsuredShared_R = New Infragistics.Win.UltraWinEditors.UltraCurrencyEditor
        Me.Label29 = New System.Windows.Forms.Label
        Me.Label25 = New System.Windows.Forms.Label
        Me.Label28 = New System.Windows.Forms.Label
        Me.Label23 = New System.Windows.Forms.Label
        Me.cboIns_2 = New System.Windows.Forms.ComboBox
        Me.chkVision_2 = New System.Windows.Forms.CheckBox
        Me.chkDental_2 = New System.Windows.Forms.CheckBox
        Me.chkMedical_2 = New System.Windows.Forms.CheckBox
        Me.Label18 = New System.Windows.Forms.Label
        Me.chkIns_2 = New System.Windows.Forms.CheckBox
        Me.Label19 = New System.Windows.Forms.Label
        Me.Label20 = New System.Windows.Forms.Label
        Me.Label21 = New System.Windows.Forms.Label
        Me.Label27 = New System.Windows.Forms.Label
        Me.Label26 = New System.Windows.Forms.Label
        Me.Label12 = New System.Windows.Forms.Label
        Me.Label24 = New System.Windows.Forms.Label
        Me.Label22 = New System.Windows.Forms.Label
        Me.cboIns_1 = New System.Windows.Forms.ComboBox
        Me.chkVision_1 = New System.Windows.Forms.CheckBox
        Me.chkDental_1 = New System.Windows.Forms.CheckBox
        Me.chkMedical_1 = New System.Windows.Forms.CheckBox
        Me.Label17 = New System.Windows.Forms.Label
        Me.chkIns_1 = New System.Windows.Forms.CheckBox
        Me.Label16 = New System.Windows.Forms.Label
        Me.Label14 = New System.Windows.Forms.Label
        Me.Label15 = New System.Windows.Forms.Label
        Me.Label13 = New System.Windows.Forms.Label
        Me.grpPastCareAndSupport = New System.Windows.Forms.GroupBox
        Me.txtPCAndSupFindings = New System.Windows.Forms.TextBox
        Me.txtPCAndSupTo = New System.Windows.Forms.TextBox
        Me.txtPCAndSupFrom = New System.Windows.Forms.TextBox
        Me.cboPCAndSupObligor = New System.Windows.Forms.ComboBox
        Me.Label32 = New System.Windows.Forms.Label
        Me.Label33 = New System.Windows.Forms.Label
        Me.Label34 = New System.Windows.Forms.Label
        Me.Label39 = New System.Windows.Forms.Label
        Me.chkPCAndSupObligor = New System.Windows.Forms.CheckBox
        Me.Label40 = New System.Windows.Forms.Label
        Me.grpArrears = New System.Windows.Forms.GroupBox
        Me.txtArrearsFindings = New System.Windows.Forms.TextBox
        Me.txtArrearsPrdTo = New System.Windows.Forms.TextBox
        Me.txtArrearsPrdFrom = New System.Windows.Forms.TextBox
        Me.cboCSAObligor = New System.Windows.Forms.ComboBox
        Me.Label11 = New System.Windows.Forms.Label
        Me.Label6 = New System.Windows.Forms.Label
        Me.Label7 = New System.Windows.Forms.Label
        Me.Label10 = New System.Windows.Forms.Label
        Me.Label9 = New System.Windows.Forms.Label
        Me.chkCSAObligor = New System.Windows.Forms.CheckBox
        Me.Label8 = New System.Windows.Forms.Label
        Me.grpChildSupport = New System.Windows.Forms.GroupBox
        Me.txtPreTerminDT = New System.Windows.Forms.TextBox
        Me.txt1stCSPaymntDue = New System.Windows.Forms.TextBox
        Me.cboCSObligor = New System.Windows.Forms.ComboBox
        Me.Label5 = New System.Windows.Forms.Label
        Me.Label3 = New System.Windows.Forms.Label
        Me.chkCSObligor = New System.Windows.Forms.CheckBox
        Me.Label2 = New System.Windows.Forms.Label
        Me.Label55 = New System.Windows.Forms.Label
        Me.txtNotes = New System.Windows.Forms.TextBox
        Me.Label30 = New System.Windows.Forms.Label
        Me.uccCS_ArreInt = New ElbeZa.SupportAZ.CalcAmountCtl.ucCalcAmount
        Me.uccSM_ArresInt = New ElbeZa.SupportAZ.CalcAmountCtl.ucCalcAmount
        Me.uccCur_SM = New ElbeZa.SupportAZ.CalcAmountCtl.ucCalcAmount
        Me.uccCur_CS = New ElbeZa.SupportAZ.CalcAmountCtl.ucCalcAmount
        Me.uccPastCareMoPayAmt = New ElbeZa.SupportAZ.CalcAmountCtl.ucCalcAmount
        Me.uccTotalPCAndSupAmt = New ElbeZa.SupportAZ.CalcAmountCtl.ucCalcAmount
        Me.uccPrincipalPCAndSupAmt = New ElbeZa.SupportAZ.CalcAmountCtl.ucCalcAmount
        Me.uccArrearsMonthlyAmt = New ElbeZa.SupportAZ.CalcAmountCtl.ucCalcAmount
        Me.uccTotalArrearsAmt = New ElbeZa.SupportAZ.CalcAmountCtl.ucCalcAmount
        Me.uccPrincipalArreasAmt = New ElbeZa.SupportAZ.CalcAmountCtl.ucCalcAmount
        Me.uccCSAmt = New ElbeZa.SupportAZ.CalcAmountCtl.ucCalcAmount
        Me.uccSupAmtAfterDeviation = New ElbeZa.SupportAZ.CalcAmountCtl.ucCalcAmount
        Me.uccSupAmtBeforDeviation = New ElbeZa.SupportAZ.CalcAmountCtl.ucCalcAmount
        Me.grpDeviations.SuspendLayout()
        Me.grpOrder.SuspendLayout()
        Me.grpOrderAssignment.SuspendLayout()
        CType(Me.uneOrderAssignment_Total, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.uceHouseKeepingFee, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.GroupBox1.SuspendLayout()
        Me.grpOtherExpenses.SuspendLayout()
        CType(Me.uceTravelCostShared_R, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.uceTravelCostShared_P, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.uceUninsuredShared_P, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.uceUninsuredShared_R, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.grpPastCareAndSupport.SuspendLayout()
        Me.grpArrears.SuspendLayout()
        Me.grpChildSupport.SuspendLayout()
        Me.SuspendLayout()
        '
        'grpDeviations
        '
        Me.grpDeviations.Controls.Add(Me.txtOtherResonDeviationsExplain)
        Me.grpDeviations.Controls.Add(Me.uccSupAmtAfterDeviation)
        Me.grpDeviations.Controls.Add(Me.uccSupAmtBeforDeviation)
        Me.grpDeviations.Controls.Add(Me.Label1)
        Me.grpDeviations.Controls.Add(Me.Label4)
        Me.grpDeviations.Controls.Add(Me.chkOtherResaonForDeviation)
        Me.grpDeviations.Controls.Add(Me.chkSeparateAgreement)
        Me.grpDeviations.Controls.Add(Me.chkGuildLineDeviation)
        Me.grpDeviations.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.grpDeviations.Location = New System.Drawing.Point(3, 3)
        Me.grpDeviations.Name = "grpDeviations"
        Me.grpDeviations.Size = New System.Drawing.Size(777, 201)
        Me.grpDeviations.TabIndex = 1
        Me.grpDeviations.TabStop = False
        Me.grpDeviations.Text = "Deviations"
        '
        'txtOtherResonDeviationsExplain
        '
        Me.txtOtherResonDeviationsExplain.Font = New System.Drawing.Font("Courier New", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtOtherResonDeviationsExplain.Location = New System.Drawing.Point(15, 89)
        Me.txtOtherResonDeviationsExplain.Margin = New System.Windows.Forms.Padding(4)
        Me.txtOtherResonDeviationsExplain.Multiline = True
        Me.txtOtherResonDeviationsExplain.Name = "txtOtherResonDeviationsExplain"
        Me.txtOtherResonDeviationsExplain.ScrollBars = System.Windows.Forms.ScrollBars.Vertical
        Me.txtOtherResonDeviationsExplain.Size = New System.Drawing.Size(680, 50)
        Me.txtOtherResonDeviationsExplain.TabIndex = 3
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.Location = New System.Drawing.Point(31, 177)
        Me.Label1.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(233, 15)
        Me.Label1.TabIndex = 5
        Me.Label1.Text = "Child support amount after the deviation"
        '
        'Label4
        '
        Me.Label4.AutoSize = True
        Me.Label4.Location = New System.Drawing.Point(21, 152)
        Me.Label4.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(243, 15)
        Me.Label4.TabIndex = 5
        Me.Label4.Text = "Child support amount before the deviation"
        '
        'chkOtherResaonForDeviation
        '
        Me.chkOtherResaonForDeviation.AutoSize = True
        Me.chkOtherResaonForDeviation.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.chkOtherResaonForDeviation.Location = New System.Drawing.Point(46, 70)
        Me.chkOtherResaonForDeviation.Name = "chkOtherResaonForDeviation"
        Me.chkOtherResaonForDeviation.Size = New System.Drawing.Size(317, 19)
        Me.chkOtherResaonForDeviation.TabIndex = 2
        Me.chkOtherResaonForDeviation.TabStop = False
        Me.chkOtherResaonForDeviation.Text = "Other Reasons for Deviation from Guideline Amount"
        Me.chkOtherResaonForDeviation.UseVisualStyleBackColor = True
        '
        'chkSeparateAgreement
        '
        Me.chkSeparateAgreement.AutoSize = True
        Me.chkSeparateAgreement.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.chkSeparateAgreement.Location = New System.Drawing.Point(46, 45)
        Me.chkSeparateAgreement.Name = "chkSeparateAgreement"
        Me.chkSeparateAgreement.Size = New System.Drawing.Size(366, 19)
        Me.chkSeparateAgreement.TabIndex = 1
        Me.chkSeparateAgreement.TabStop = False
        Me.chkSeparateAgreement.Text = "The parties have entered into a separate written agreement."
        Me.chkSeparateAgreement.UseVisualStyleBackColor = True
        '
        'chkGuildLineDeviation
        '
        Me.chkGuildLineDeviation.AutoSize = True
        Me.chkGuildLineDeviation.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.chkGuildLineDeviation.Location = New System.Drawing.Point(15, 20)
        Me.chkGuildLineDeviation.Name = "chkGuildLineDeviation"
        Me.chkGuildLineDeviation.Size = New System.Drawing.Size(402, 19)
        Me.chkGuildLineDeviation.TabIndex = 0
        Me.chkGuildLineDeviation.TabStop = False
        Me.chkGuildLineDeviation.Text = "Application of the Guidelines in this case is inappropriate or unjust."
        Me.chkGuildLineDeviation.UseVisualStyleBackColor = True
        '
        'grpOrder
        '
        Me.grpOrder.Controls.Add(Me.grpOrderAssignment)
        Me.grpOrder.Controls.Add(Me.GroupBox1)
        Me.grpOrder.Controls.Add(Me.grpOtherExpenses)
        Me.grpOrder.Controls.Add(Me.grpPastCareAndSupport)
        Me.grpOrder.Controls.Add(Me.grpArrears)
        Me.grpOrder.Controls.Add(Me.grpChildSupport)
        Me.grpOrder.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.grpOrder.Location = New System.Drawing.Point(3, 210)
        Me.grpOrder.Name = "grpOrder"
        Me.grpOrder.Size = New System.Drawing.Size(777, 1117)
        Me.grpOrder.TabIndex = 2
        Me.grpOrder.TabStop = False
        Me.grpOrder.Text = "Order"
        '
        'grpOrderAssignment
        '
        Me.grpOrderAssignment.Controls.Add(Me.Label36)
        Me.grpOrderAssignment.Controls.Add(Me.uccCS_ArreInt)
        Me.grpOrderAssignment.Controls.Add(Me.uneOrderAssignment_Total)
        Me.grpOrderAssignment.Controls.Add(Me.uceHouseKeepingFee)
        Me.grpOrderAssignment.Controls.Add(Me.uccSM_ArresInt)
        Me.grpOrderAssignment.Controls.Add(Me.uccCur_SM)
        Me.grpOrderAssignment.Controls.Add(Me.uccCur_CS)
        Me.grpOrderAssignment.Controls.Add(Me.Label37)
        Me.grpOrderAssignment.Controls.Add(Me.Label35)
        Me.grpOrderAssignment.Controls.Add(Me.Label31)
        Me.grpOrderAssignment.Controls.Add(Me.Label38)
        Me.grpOrderAssignment.Controls.Add(Me.Label41)
        Me.grpOrderAssignment.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.grpOrderAssignment.Location = New System.Drawing.Point(6, 920)
        Me.grpOrderAssignment.Name = "grpOrderAssignment"
        Me.grpOrderAssignment.Size = New System.Drawing.Size(765, 193)
        Me.grpOrderAssignment.TabIndex = 5
        Me.grpOrderAssignment.TabStop = False
        Me.grpOrderAssignment.Text = "Order Assignment"
        '
        'Label36
        '
        Me.Label36.AutoSize = True
        Me.Label36.Location = New System.Drawing.Point(114, 165)
        Me.Label36.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label36.Name = "Label36"
        Me.Label36.Size = New System.Drawing.Size(137, 15)
        Me.Label36.TabIndex = 47
        Me.Label36.Text = "Total Amount (Monthly)"
        '
        'uneOrderAssignment_Total
        '
        Appearance1.BackColor = System.Drawing.Color.Red
        Appearance1.BackColorDisabled = System.Drawing.Color.Red
        Me.uneOrderAssignment_Total.Appearance = Appearance1
        Me.uneOrderAssignment_Total.BackColor = System.Drawing.Color.Red
        Me.uneOrderAssignment_Total.Enabled = False
        Me.uneOrderAssignment_Total.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.uneOrderAssignment_Total.FormatString = "#,##0.00;-#,##0.00"
        Me.uneOrderAssignment_Total.Location = New System.Drawing.Point(277, 160)
        Me.uneOrderAssignment_Total.MaskInput = "-nnn,nnn,nnn"
        Me.uneOrderAssignment_Total.MinValue = New Decimal(New Integer() {0, 0, 0, 0})
        Me.uneOrderAssignment_Total.Name = "uneOrderAssignment_Total"
        Me.uneOrderAssignment_Total.PromptChar = Global.Microsoft.VisualBasic.ChrW(32)
        Me.uneOrderAssignment_Total.Size = New System.Drawing.Size(80, 22)
        Me.uneOrderAssignment_Total.TabIndex = 4
        '
        'uceHouseKeepingFee
        '
        Me.uceHouseKeepingFee.FormatString = "#,##0.00;-#,##0.00"
        Me.uceHouseKeepingFee.Location = New System.Drawing.Point(277, 132)
        Me.uceHouseKeepingFee.MaskInput = "-nnn,nnn,nnn.nn"
        Me.uceHouseKeepingFee.MinValue = New Decimal(New Integer() {0, 0, 0, 0})
        Me.uceHouseKeepingFee.Name = "uceHouseKeepingFee"
        Me.uceHouseKeepingFee.PromptChar = Global.Microsoft.VisualBasic.ChrW(32)
        Me.uceHouseKeepingFee.Size = New System.Drawing.Size(80, 22)
        Me.uceHouseKeepingFee.TabIndex = 4
        '
        'Label37
        '
        Me.Label37.AutoSize = True
        Me.Label37.Location = New System.Drawing.Point(53, 78)
        Me.Label37.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label37.Name = "Label37"
        Me.Label37.Size = New System.Drawing.Size(198, 15)
        Me.Label37.TabIndex = 5
        Me.Label37.Text = "Child Support Arrearages/Interest"
        '
        'Label35
        '
        Me.Label35.AutoSize = True
        Me.Label35.Location = New System.Drawing.Point(87, 134)
        Me.Label35.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label35.Name = "Label35"
        Me.Label35.Size = New System.Drawing.Size(164, 15)
        Me.Label35.TabIndex = 5
        Me.Label35.Text = "Clearinghouse Handling Fee"
        '
        'Label31
        '
        Me.Label31.AutoSize = True
        Me.Label31.Location = New System.Drawing.Point(7, 105)
        Me.Label31.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label31.Name = "Label31"
        Me.Label31.Size = New System.Drawing.Size(244, 15)
        Me.Label31.TabIndex = 5
        Me.Label31.Text = "Spousal Maintenance Arrearages/Interest"
        '
        'Label38
        '
        Me.Label38.AutoSize = True
        Me.Label38.Location = New System.Drawing.Point(76, 50)
        Me.Label38.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label38.Name = "Label38"
        Me.Label38.Size = New System.Drawing.Size(175, 15)
        Me.Label38.TabIndex = 5
        Me.Label38.Text = "Current Spousal Maintenance"
        '
        'Label41
        '
        Me.Label41.AutoSize = True
        Me.Label41.Location = New System.Drawing.Point(122, 23)
        Me.Label41.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label41.Name = "Label41"
        Me.Label41.Size = New System.Drawing.Size(129, 15)
        Me.Label41.TabIndex = 5
        Me.Label41.Text = "Current Child Support"
        '
        'GroupBox1
        '
        Me.GroupBox1.Controls.Add(Me.Label48)
        Me.GroupBox1.Controls.Add(Me.Label58)
        Me.GroupBox1.Controls.Add(Me.txtCourtAllocatedTaxExempt)
        Me.GroupBox1.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.GroupBox1.Location = New System.Drawing.Point(6, 835)
        Me.GroupBox1.Name = "GroupBox1"
        Me.GroupBox1.Size = New System.Drawing.Size(765, 79)
        Me.GroupBox1.TabIndex = 4
        Me.GroupBox1.TabStop = False
        Me.GroupBox1.Text = "Court Allocated Tax Exemptions"
        '
        'Label48
        '
        Me.Label48.AutoSize = True
        Me.Label48.Location = New System.Drawing.Point(306, 50)
        Me.Label48.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label48.Name = "Label48"
        Me.Label48.Size = New System.Drawing.Size(0, 15)
        Me.Label48.TabIndex = 98
        '
        'Label58
        '
        Me.Label58.AutoSize = True
        Me.Label58.Location = New System.Drawing.Point(306, 21)
        Me.Label58.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label58.Name = "Label58"
        Me.Label58.Size = New System.Drawing.Size(0, 15)
        Me.Label58.TabIndex = 5
        '
        'txtCourtAllocatedTaxExempt
        '
        Me.txtCourtAllocatedTaxExempt.Font = New System.Drawing.Font("Courier New", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtCourtAllocatedTaxExempt.Location = New System.Drawing.Point(9, 21)
        Me.txtCourtAllocatedTaxExempt.Margin = New System.Windows.Forms.Padding(4)
        Me.txtCourtAllocatedTaxExempt.Multiline = True
        Me.txtCourtAllocatedTaxExempt.Name = "txtCourtAllocatedTaxExempt"
        Me.txtCourtAllocatedTaxExempt.ScrollBars = System.Windows.Forms.ScrollBars.Vertical
        Me.txtCourtAllocatedTaxExempt.Size = New System.Drawing.Size(680, 50)
        Me.txtCourtAllocatedTaxExempt.TabIndex = 0
        '
        'grpOtherExpenses
        '
        Me.grpOtherExpenses.Controls.Add(Me.uceTravelCostShared_R)
        Me.grpOtherExpenses.Controls.Add(Me.uceTravelCostShared_P)
        Me.grpOtherExpenses.Controls.Add(Me.uceUninsuredShared_P)
        Me.grpOtherExpenses.Controls.Add(Me.uceUninsuredShared_R)
        Me.grpOtherExpenses.Controls.Add(Me.Label29)
        Me.grpOtherExpenses.Controls.Add(Me.Label25)
        Me.grpOtherExpenses.Controls.Add(Me.Label28)
        Me.grpOtherExpenses.Controls.Add(Me.Label23)
        Me.grpOtherExpenses.Controls.Add(Me.cboIns_2)
        Me.grpOtherExpenses.Controls.Add(Me.chkVision_2)
        Me.grpOtherExpenses.Controls.Add(Me.chkDental_2)
        Me.grpOtherExpenses.Controls.Add(Me.chkMedical_2)
        Me.grpOtherExpenses.Controls.Add(Me.Label18)
        Me.grpOtherExpenses.Controls.Add(Me.chkIns_2)
        Me.grpOtherExpenses.Controls.Add(Me.Label19)
        Me.grpOtherExpenses.Controls.Add(Me.Label20)
        Me.grpOtherExpenses.Controls.Add(Me.Label21)
        Me.grpOtherExpenses.Controls.Add(Me.Label27)
        Me.grpOtherExpenses.Controls.Add(Me.Label26)
        Me.grpOtherExpenses.Controls.Add(Me.Label12)
        Me.grpOtherExpenses.Controls.Add(Me.Label24)
        Me.grpOtherExpenses.Controls.Add(Me.Label22)
        Me.grpOtherExpenses.Controls.Add(Me.cboIns_1)
        Me.grpOtherExpenses.Controls.Add(Me.chkVision_1)
        Me.grpOtherExpenses.Controls.Add(Me.chkDental_1)
        Me.grpOtherExpenses.Controls.Add(Me.chkMedical_1)
        Me.grpOtherExpenses.Controls.Add(Me.Label17)
        Me.grpOtherExpenses.Controls.Add(Me.chkIns_1)
        Me.grpOtherExpenses.Controls.Add(Me.Label16)
        Me.grpOtherExpenses.Controls.Add(Me.Label14)
        Me.grpOtherExpenses.Controls.Add(Me.Label15)
        Me.grpOtherExpenses.Controls.Add(Me.Label13)
        Me.grpOtherExpenses.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.grpOtherExpenses.Location = New System.Drawing.Point(6, 690)
        Me.grpOtherExpenses.Name = "grpOtherExpenses"
        Me.grpOtherExpenses.Size = New System.Drawing.Size(765, 141)
        Me.grpOtherExpenses.TabIndex = 3
        Me.grpOtherExpenses.TabStop = False
        Me.grpOtherExpenses.Text = "Other Expenses"
        '
        'uceTravelCostShared_R
        '
        Me.uceTravelCostShared_R.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.uceTravelCostShared_R.FormatString = "#,##0.00;-#,##0.00"
        Me.uceTravelCostShared_R.Location = New System.Drawing.Point(631, 114)
        Me.uceTravelCostShared_R.MaskInput = "nnn.nn"
        Me.uceTravelCostShared_R.MaxValue = New Decimal(New Integer() {100, 0, 0, 0})
        Me.uceTravelCostShared_R.MinValue = New Decimal(New Integer() {0, 0, 0, 0})
        Me.uceTravelCostShared_R.Name = "uceTravelCostShared_R"
        Me.uceTravelCostShared_R.PromptChar = Global.Microsoft.VisualBasic.ChrW(32)
        Me.uceTravelCostShared_R.Size = New System.Drawing.Size(81, 22)
        Me.uceTravelCostShared_R.TabIndex = 13
        '
        'uceTravelCostShared_P
        '
        Me.uceTravelCostShared_P.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.uceTravelCostShared_P.FormatString = "#,##0.00;-#,##0.00"
        Me.uceTravelCostShared_P.Location = New System.Drawing.Point(455, 114)
        Me.uceTravelCostShared_P.MaskInput = "nnn.nn"
        Me.uceTravelCostShared_P.MaxValue = New Decimal(New Integer() {100, 0, 0, 0})
        Me.uceTravelCostShared_P.MinValue = New Decimal(New Integer() {0, 0, 0, 0})
        Me.uceTravelCostShared_P.Name = "uceTravelCostShared_P"
        Me.uceTravelCostShared_P.PromptChar = Global.Microsoft.VisualBasic.ChrW(32)
        Me.uceTravelCostShared_P.Size = New System.Drawing.Size(81, 22)
        Me.uceTravelCostShared_P.TabIndex = 12
        '
        'uceUninsuredShared_P
        '
        Me.uceUninsuredShared_P.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.uceUninsuredShared_P.FormatString = "#,##0.00;-#,##0.00"
        Me.uceUninsuredShared_P.Location = New System.Drawing.Point(455, 83)
        Me.uceUninsuredShared_P.MaskInput = "nnn.nn"
        Me.uceUninsuredShared_P.MaxValue = New Decimal(New Integer() {100, 0, 0, 0})
        Me.uceUninsuredShared_P.MinValue = New Decimal(New Integer() {0, 0, 0, 0})
        Me.uceUninsuredShared_P.Name = "uceUninsuredShared_P"
        Me.uceUninsuredShared_P.PromptChar = Global.Microsoft.VisualBasic.ChrW(32)
        Me.uceUninsuredShared_P.Size = New System.Drawing.Size(81, 22)
        Me.uceUninsuredShared_P.TabIndex = 10
        '
        'uceUninsuredShared_R
        '
        Me.uceUninsuredShared_R.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.uceUninsuredShared_R.FormatString = "#,##0.00;-#,##0.00"
        Me.uceUninsuredShared_R.Location = New System.Drawing.Point(631, 83)
        Me.uceUninsuredShared_R.MaskInput = "nnn.nn"
        Me.uceUninsuredShared_R.MaxValue = New Decimal(New Integer() {100, 0, 0, 0})
        Me.uceUninsuredShared_R.MinValue = New Decimal(New Integer() {0, 0, 0, 0})
        Me.uceUninsuredShared_R.Name = "uceUninsuredShared_R"
        Me.uceUninsuredShared_R.PromptChar = Global.Microsoft.VisualBasic.ChrW(32)
        Me.uceUninsuredShared_R.Size = New System.Drawing.Size(81, 22)
        Me.uceUninsuredShared_R.TabIndex = 11
        '
        'Label29
        '
        Me.Label29.AutoSize = True
        Me.Label29.Location = New System.Drawing.Point(715, 117)
        Me.Label29.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label29.Name = "Label29"
        Me.Label29.Size = New System.Drawing.Size(16, 15)
        Me.Label29.TabIndex = 101
        Me.Label29.Text = "%"
        '
        'Label25
        '
        Me.Label25.AutoSize = True
        Me.Label25.Location = New System.Drawing.Point(715, 86)
        Me.Label25.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label25.Name = "Label25"
        Me.Label25.Size = New System.Drawing.Size(16, 15)
        Me.Label25.TabIndex = 101
        Me.Label25.Text = "%"
        '
        'Label28
        '
        Me.Label28.AutoSize = True
        Me.Label28.Location = New System.Drawing.Point(539, 117)
        Me.Label28.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label28.Name = "Label28"
        Me.Label28.Size = New System.Drawing.Size(16, 15)
        Me.Label28.TabIndex = 101
        Me.Label28.Text = "%"
        '
        'Label23
        '
        Me.Label23.AutoSize = True
        Me.Label23.Location = New System.Drawing.Point(539, 86)
        Me.Label23.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label23.Name = "Label23"
        Me.Label23.Size = New System.Drawing.Size(16, 15)
        Me.Label23.TabIndex = 101
        Me.Label23.Text = "%"
        '
        'cboIns_2
        '
        Me.cboIns_2.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cboIns_2.Font = New System.Drawing.Font("Courier New", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cboIns_2.FormattingEnabled = True
        Me.cboIns_2.Location = New System.Drawing.Point(59, 45)
        Me.cboIns_2.Name = "cboIns_2"
        Me.cboIns_2.Size = New System.Drawing.Size(153, 23)
        Me.cboIns_2.TabIndex = 6
        '
        'chkVision_2
        '
        Me.chkVision_2.AutoSize = True
        Me.chkVision_2.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.chkVision_2.Location = New System.Drawing.Point(408, 49)
        Me.chkVision_2.Name = "chkVision_2"
        Me.chkVision_2.Size = New System.Drawing.Size(15, 14)
        Me.chkVision_2.TabIndex = 9
        Me.chkVision_2.TabStop = False
        Me.chkVision_2.UseVisualStyleBackColor = True
        '
        'chkDental_2
        '
        Me.chkDental_2.AutoSize = True
        Me.chkDental_2.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.chkDental_2.Location = New System.Drawing.Point(346, 49)
        Me.chkDental_2.Name = "chkDental_2"
        Me.chkDental_2.Size = New System.Drawing.Size(15, 14)
        Me.chkDental_2.TabIndex = 8
        Me.chkDental_2.TabStop = False
        Me.chkDental_2.UseVisualStyleBackColor = True
        '
        'chkMedical_2
        '
        Me.chkMedical_2.AutoSize = True
        Me.chkMedical_2.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.chkMedical_2.Location = New System.Drawing.Point(277, 49)
        Me.chkMedical_2.Name = "chkMedical_2"
        Me.chkMedical_2.Size = New System.Drawing.Size(15, 14)
        Me.chkMedical_2.TabIndex = 7
        Me.chkMedical_2.TabStop = False
        Me.chkMedical_2.UseVisualStyleBackColor = True
        '
        'Label18
        '
        Me.Label18.AutoSize = True
        Me.Label18.Location = New System.Drawing.Point(425, 49)
        Me.Label18.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label18.Name = "Label18"
        Me.Label18.Size = New System.Drawing.Size(197, 15)
        Me.Label18.TabIndex = 99
        Me.Label18.Text = "vision insurance for the child(ren)"
        '
        'chkIns_2
        '
        Me.chkIns_2.AutoSize = True
        Me.chkIns_2.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.chkIns_2.Location = New System.Drawing.Point(39, 49)
        Me.chkIns_2.Name = "chkIns_2"
        Me.chkIns_2.Size = New System.Drawing.Size(15, 14)
        Me.chkIns_2.TabIndex = 5
        Me.chkIns_2.TabStop = False
        Me.chkIns_2.UseVisualStyleBackColor = True
        '
        'Label19
        '
        Me.Label19.AutoSize = True
        Me.Label19.Location = New System.Drawing.Point(364, 49)
        Me.Label19.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label19.Name = "Label19"
        Me.Label19.Size = New System.Drawing.Size(42, 15)
        Me.Label19.TabIndex = 100
        Me.Label19.Text = "dental"
        '
        'Label20
        '
        Me.Label20.AutoSize = True
        Me.Label20.Location = New System.Drawing.Point(306, 50)
        Me.Label20.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label20.Name = "Label20"
        Me.Label20.Size = New System.Drawing.Size(0, 15)
        Me.Label20.TabIndex = 98
        '
        'Label21
        '
        Me.Label21.AutoSize = True
        Me.Label21.Location = New System.Drawing.Point(294, 49)
        Me.Label21.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label21.Name = "Label21"
        Me.Label21.Size = New System.Drawing.Size(52, 15)
        Me.Label21.TabIndex = 96
        Me.Label21.Text = "medical"
        '
        'Label27
        '
        Me.Label27.AutoSize = True
        Me.Label27.Location = New System.Drawing.Point(3, 115)
        Me.Label27.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label27.Name = "Label27"
        Me.Label27.Size = New System.Drawing.Size(454, 15)
        Me.Label27.TabIndex = 97
        Me.Label27.Text = "Visitation related travel cost over 100 miles one way to be shared as: Petitioner" & _
            ""
        '
        'Label26
        '
        Me.Label26.AutoSize = True
        Me.Label26.Location = New System.Drawing.Point(556, 114)
        Me.Label26.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label26.Name = "Label26"
        Me.Label26.Size = New System.Drawing.Size(75, 15)
        Me.Label26.TabIndex = 97
        Me.Label26.Text = "Respondent"
        '
        'Label12
        '
        Me.Label12.AutoSize = True
        Me.Label12.Location = New System.Drawing.Point(56, 87)
        Me.Label12.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label12.Name = "Label12"
        Me.Label12.Size = New System.Drawing.Size(401, 15)
        Me.Label12.TabIndex = 97
        Me.Label12.Text = "Uninsured medical/dental/vision expenses to be shared as: Petitioner "
        '
        'Label24
        '
        Me.Label24.AutoSize = True
        Me.Label24.Location = New System.Drawing.Point(556, 87)
        Me.Label24.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label24.Name = "Label24"
        Me.Label24.Size = New System.Drawing.Size(75, 15)
        Me.Label24.TabIndex = 97
        Me.Label24.Text = "Respondent"
        '
        'Label22
        '
        Me.Label22.AutoSize = True
        Me.Label22.Location = New System.Drawing.Point(215, 49)
        Me.Label22.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label22.Name = "Label22"
        Me.Label22.Size = New System.Drawing.Size(63, 15)
        Me.Label22.TabIndex = 97
        Me.Label22.Text = "to provide"
        '
        'cboIns_1
        '
        Me.cboIns_1.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cboIns_1.Font = New System.Drawing.Font("Courier New", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cboIns_1.FormattingEnabled = True
        Me.cboIns_1.Location = New System.Drawing.Point(59, 16)
        Me.cboIns_1.Name = "cboIns_1"
        Me.cboIns_1.Size = New System.Drawing.Size(153, 23)
        Me.cboIns_1.TabIndex = 1
        '
        'chkVision_1
        '
        Me.chkVision_1.AutoSize = True
        Me.chkVision_1.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.chkVision_1.Location = New System.Drawing.Point(408, 20)
        Me.chkVision_1.Name = "chkVision_1"
        Me.chkVision_1.Size = New System.Drawing.Size(15, 14)
        Me.chkVision_1.TabIndex = 4
        Me.chkVision_1.TabStop = False
        Me.chkVision_1.UseVisualStyleBackColor = True
        '
        'chkDental_1
        '
        Me.chkDental_1.AutoSize = True
        Me.chkDental_1.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.chkDental_1.Location = New System.Drawing.Point(346, 20)
        Me.chkDental_1.Name = "chkDental_1"
        Me.chkDental_1.Size = New System.Drawing.Size(15, 14)
        Me.chkDental_1.TabIndex = 3
        Me.chkDental_1.TabStop = False
        Me.chkDental_1.UseVisualStyleBackColor = True
        '
        'chkMedical_1
        '
        Me.chkMedical_1.AutoSize = True
        Me.chkMedical_1.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.chkMedical_1.Location = New System.Drawing.Point(277, 20)
        Me.chkMedical_1.Name = "chkMedical_1"
        Me.chkMedical_1.Size = New System.Drawing.Size(15, 14)
        Me.chkMedical_1.TabIndex = 2
        Me.chkMedical_1.TabStop = False
        Me.chkMedical_1.UseVisualStyleBackColor = True
        '
        'Label17
        '
        Me.Label17.AutoSize = True
        Me.Label17.Location = New System.Drawing.Point(425, 20)
        Me.Label17.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label17.Name = "Label17"
        Me.Label17.Size = New System.Drawing.Size(197, 15)
        Me.Label17.TabIndex = 5
        Me.Label17.Text = "vision insurance for the child(ren)"
        '
        'chkIns_1
        '
        Me.chkIns_1.AutoSize = True
        Me.chkIns_1.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.chkIns_1.Location = New System.Drawing.Point(39, 20)
        Me.chkIns_1.Name = "chkIns_1"
        Me.chkIns_1.Size = New System.Drawing.Size(15, 14)
        Me.chkIns_1.TabIndex = 0
        Me.chkIns_1.TabStop = False
        Me.chkIns_1.UseVisualStyleBackColor = True
        '
        'Label16
        '
        Me.Label16.AutoSize = True
        Me.Label16.Location = New System.Drawing.Point(364, 20)
        Me.Label16.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label16.Name = "Label16"
        Me.Label16.Size = New System.Drawing.Size(42, 15)
        Me.Label16.TabIndex = 5
        Me.Label16.Text = "dental"
        '
        'Label14
        '
        Me.Label14.AutoSize = True
        Me.Label14.Location = New System.Drawing.Point(306, 21)
        Me.Label14.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label14.Name = "Label14"
        Me.Label14.Size = New System.Drawing.Size(0, 15)
        Me.Label14.TabIndex = 5
        '
        'Label15
        '
        Me.Label15.AutoSize = True
        Me.Label15.Location = New System.Drawing.Point(294, 20)
        Me.Label15.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label15.Name = "Label15"
        Me.Label15.Size = New System.Drawing.Size(52, 15)
        Me.Label15.TabIndex = 5
        Me.Label15.Text = "medical"
        '
        'Label13
        '
        Me.Label13.AutoSize = True
        Me.Label13.Location = New System.Drawing.Point(215, 20)
        Me.Label13.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label13.Name = "Label13"
        Me.Label13.Size = New System.Drawing.Size(63, 15)
        Me.Label13.TabIndex = 5
        Me.Label13.Text = "to provide"
        '
        'grpPastCareAndSupport
        '
        Me.grpPastCareAndSupport.Controls.Add(Me.txtPCAndSupFindings)
        Me.grpPastCareAndSupport.Controls.Add(Me.txtPCAndSupTo)
        Me.grpPastCareAndSupport.Controls.Add(Me.txtPCAndSupFrom)
        Me.grpPastCareAndSupport.Controls.Add(Me.cboPCAndSupObligor)
        Me.grpPastCareAndSupport.Controls.Add(Me.uccPastCareMoPayAmt)
        Me.grpPastCareAndSupport.Controls.Add(Me.uccTotalPCAndSupAmt)
        Me.grpPastCareAndSupport.Controls.Add(Me.uccPrincipalPCAndSupAmt)
        Me.grpPastCareAndSupport.Controls.Add(Me.Label32)
        Me.grpPastCareAndSupport.Controls.Add(Me.Label33)
        Me.grpPastCareAndSupport.Controls.Add(Me.Label34)
        Me.grpPastCareAndSupport.Controls.Add(Me.Label30)
        Me.grpPastCareAndSupport.Controls.Add(Me.Label39)
        Me.grpPastCareAndSupport.Controls.Add(Me.chkPCAndSupObligor)
        Me.grpPastCareAndSupport.Controls.Add(Me.Label40)
        Me.grpPastCareAndSupport.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.grpPastCareAndSupport.Location = New System.Drawing.Point(6, 433)
        Me.grpPastCareAndSupport.Name = "grpPastCareAndSupport"
        Me.grpPastCareAndSupport.Size = New System.Drawing.Size(765, 252)
        Me.grpPastCareAndSupport.TabIndex = 2
        Me.grpPastCareAndSupport.TabStop = False
        Me.grpPastCareAndSupport.Text = "Past Care and Support"
        '
        'txtPCAndSupFindings
        '
        Me.txtPCAndSupFindings.Font = New System.Drawing.Font("Courier New", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtPCAndSupFindings.Location = New System.Drawing.Point(9, 193)
        Me.txtPCAndSupFindings.Margin = New System.Windows.Forms.Padding(4)
        Me.txtPCAndSupFindings.Multiline = True
        Me.txtPCAndSupFindings.Name = "txtPCAndSupFindings"
        Me.txtPCAndSupFindings.ScrollBars = System.Windows.Forms.ScrollBars.Vertical
        Me.txtPCAndSupFindings.Size = New System.Drawing.Size(680, 50)
        Me.txtPCAndSupFindings.TabIndex = 7
        '
        'txtPCAndSupTo
        '
        Me.txtPCAndSupTo.Font = New System.Drawing.Font("Courier New", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtPCAndSupTo.Location = New System.Drawing.Point(253, 137)
        Me.txtPCAndSupTo.Margin = New System.Windows.Forms.Padding(4)
        Me.txtPCAndSupTo.MaxLength = 20
        Me.txtPCAndSupTo.Name = "txtPCAndSupTo"
        Me.txtPCAndSupTo.Size = New System.Drawing.Size(313, 21)
        Me.txtPCAndSupTo.TabIndex = 5
        '
        'txtPCAndSupFrom
        '
        Me.txtPCAndSupFrom.Font = New System.Drawing.Font("Courier New", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtPCAndSupFrom.Location = New System.Drawing.Point(253, 109)
        Me.txtPCAndSupFrom.Margin = New System.Windows.Forms.Padding(4)
        Me.txtPCAndSupFrom.MaxLength = 20
        Me.txtPCAndSupFrom.Name = "txtPCAndSupFrom"
        Me.txtPCAndSupFrom.Size = New System.Drawing.Size(313, 21)
        Me.txtPCAndSupFrom.TabIndex = 4
        '
        'cboPCAndSupObligor
        '
        Me.cboPCAndSupObligor.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cboPCAndSupObligor.Font = New System.Drawing.Font("Courier New", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cboPCAndSupObligor.FormattingEnabled = True
        Me.cboPCAndSupObligor.Location = New System.Drawing.Point(253, 16)
        Me.cboPCAndSupObligor.Name = "cboPCAndSupObligor"
        Me.cboPCAndSupObligor.Size = New System.Drawing.Size(153, 23)
        Me.cboPCAndSupObligor.TabIndex = 1
        '
        'Label32
        '
        Me.Label32.AutoSize = True
        Me.Label32.Location = New System.Drawing.Point(9, 174)
        Me.Label32.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label32.Name = "Label32"
        Me.Label32.Size = New System.Drawing.Size(54, 15)
        Me.Label32.TabIndex = 5
        Me.Label32.Text = "Findings"
        '
        'Label33
        '
        Me.Label33.AutoSize = True
        Me.Label33.Location = New System.Drawing.Point(113, 139)
        Me.Label33.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label33.Name = "Label33"
        Me.Label33.Size = New System.Drawing.Size(139, 15)
        Me.Label33.TabIndex = 5
        Me.Label33.Text = "For period to (Month/Yr)"
        '
        'Label34
        '
        Me.Label34.AutoSize = True
        Me.Label34.Location = New System.Drawing.Point(97, 112)
        Me.Label34.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label34.Name = "Label34"
        Me.Label34.Size = New System.Drawing.Size(155, 15)
        Me.Label34.TabIndex = 5
        Me.Label34.Text = "For period from (Month/Yr)"
        '
        'Label39
        '
        Me.Label39.AutoSize = True
        Me.Label39.Location = New System.Drawing.Point(36, 80)
        Me.Label39.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label39.Name = "Label39"
        Me.Label39.Size = New System.Drawing.Size(216, 15)
        Me.Label39.TabIndex = 5
        Me.Label39.Text = "Total Past Care and Support Amount "
        '
        'chkPCAndSupObligor
        '
        Me.chkPCAndSupObligor.AutoSize = True
        Me.chkPCAndSupObligor.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.chkPCAndSupObligor.Location = New System.Drawing.Point(38, 20)
        Me.chkPCAndSupObligor.Name = "chkPCAndSupObligor"
        Me.chkPCAndSupObligor.Size = New System.Drawing.Size(214, 19)
        Me.chkPCAndSupObligor.TabIndex = 0
        Me.chkPCAndSupObligor.TabStop = False
        Me.chkPCAndSupObligor.Text = "Past Care and Support Obligor is "
        Me.chkPCAndSupObligor.UseVisualStyleBackColor = True
        '
        'Label40
        '
        Me.Label40.AutoSize = True
        Me.Label40.Location = New System.Drawing.Point(14, 53)
        Me.Label40.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label40.Name = "Label40"
        Me.Label40.Size = New System.Drawing.Size(238, 15)
        Me.Label40.TabIndex = 5
        Me.Label40.Text = "Principal Past Care and Support Amount "
        '
        'grpArrears
        '
        Me.grpArrears.Controls.Add(Me.txtArrearsFindings)
        Me.grpArrears.Controls.Add(Me.txtArrearsPrdTo)
        Me.grpArrears.Controls.Add(Me.txtArrearsPrdFrom)
        Me.grpArrears.Controls.Add(Me.cboCSAObligor)
        Me.grpArrears.Controls.Add(Me.uccArrearsMonthlyAmt)
        Me.grpArrears.Controls.Add(Me.uccTotalArrearsAmt)
        Me.grpArrears.Controls.Add(Me.uccPrincipalArreasAmt)
        Me.grpArrears.Controls.Add(Me.Label11)
        Me.grpArrears.Controls.Add(Me.Label6)
        Me.grpArrears.Controls.Add(Me.Label7)
        Me.grpArrears.Controls.Add(Me.Label10)
        Me.grpArrears.Controls.Add(Me.Label9)
        Me.grpArrears.Controls.Add(Me.chkCSAObligor)
        Me.grpArrears.Controls.Add(Me.Label8)
        Me.grpArrears.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.grpArrears.Location = New System.Drawing.Point(6, 161)
        Me.grpArrears.Name = "grpArrears"
        Me.grpArrears.Size = New System.Drawing.Size(765, 266)
        Me.grpArrears.TabIndex = 1
        Me.grpArrears.TabStop = False
        Me.grpArrears.Text = "Arrears"
        '
        'txtArrearsFindings
        '
        Me.txtArrearsFindings.Font = New System.Drawing.Font("Courier New", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtArrearsFindings.Location = New System.Drawing.Point(9, 203)
        Me.txtArrearsFindings.Margin = New System.Windows.Forms.Padding(4)
        Me.txtArrearsFindings.Multiline = True
        Me.txtArrearsFindings.Name = "txtArrearsFindings"
        Me.txtArrearsFindings.ScrollBars = System.Windows.Forms.ScrollBars.Vertical
        Me.txtArrearsFindings.Size = New System.Drawing.Size(680, 50)
        Me.txtArrearsFindings.TabIndex = 7
        '
        'txtArrearsPrdTo
        '
        Me.txtArrearsPrdTo.Font = New System.Drawing.Font("Courier New", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtArrearsPrdTo.Location = New System.Drawing.Point(253, 137)
        Me.txtArrearsPrdTo.Margin = New System.Windows.Forms.Padding(4)
        Me.txtArrearsPrdTo.MaxLength = 20
        Me.txtArrearsPrdTo.Name = "txtArrearsPrdTo"
        Me.txtArrearsPrdTo.Size = New System.Drawing.Size(313, 21)
        Me.txtArrearsPrdTo.TabIndex = 5
        '
        'txtArrearsPrdFrom
        '
        Me.txtArrearsPrdFrom.Font = New System.Drawing.Font("Courier New", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtArrearsPrdFrom.Location = New System.Drawing.Point(253, 109)
        Me.txtArrearsPrdFrom.Margin = New System.Windows.Forms.Padding(4)
        Me.txtArrearsPrdFrom.MaxLength = 20
        Me.txtArrearsPrdFrom.Name = "txtArrearsPrdFrom"
        Me.txtArrearsPrdFrom.Size = New System.Drawing.Size(313, 21)
        Me.txtArrearsPrdFrom.TabIndex = 4
        '
        'cboCSAObligor
        '
        Me.cboCSAObligor.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cboCSAObligor.Font = New System.Drawing.Font("Courier New", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cboCSAObligor.FormattingEnabled = True
        Me.cboCSAObligor.Location = New System.Drawing.Point(253, 16)
        Me.cboCSAObligor.Name = "cboCSAObligor"
        Me.cboCSAObligor.Size = New System.Drawing.Size(153, 23)
        Me.cboCSAObligor.TabIndex = 1
        '
        'Label11
        '
        Me.Label11.AutoSize = True
        Me.Label11.Location = New System.Drawing.Point(9, 184)
        Me.Label11.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label11.Name = "Label11"
        Me.Label11.Size = New System.Drawing.Size(54, 15)
        Me.Label11.TabIndex = 5
        Me.Label11.Text = "Findings"
        '
        'Label6
        '
        Me.Label6.AutoSize = True
        Me.Label6.Location = New System.Drawing.Point(113, 139)
        Me.Label6.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label6.Name = "Label6"
        Me.Label6.Size = New System.Drawing.Size(139, 15)
        Me.Label6.TabIndex = 5
        Me.Label6.Text = "For period to (Month/Yr)"
        '
        'Label7
        '
        Me.Label7.AutoSize = True
        Me.Label7.Location = New System.Drawing.Point(97, 112)
        Me.Label7.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label7.Name = "Label7"
        Me.Label7.Size = New System.Drawing.Size(155, 15)
        Me.Label7.TabIndex = 5
        Me.Label7.Text = "For period from (Month/Yr)"
        '
        'Label10
        '
        Me.Label10.AutoSize = True
        Me.Label10.Location = New System.Drawing.Point(101, 173)
        Me.Label10.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label10.Name = "Label10"
        Me.Label10.Size = New System.Drawing.Size(151, 15)
        Me.Label10.TabIndex = 5
        Me.Label10.Text = "Monthly Payment Amount"
        '
        'Label9
        '
        Me.Label9.AutoSize = True
        Me.Label9.Location = New System.Drawing.Point(120, 79)
        Me.Label9.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label9.Name = "Label9"
        Me.Label9.Size = New System.Drawing.Size(132, 15)
        Me.Label9.TabIndex = 5
        Me.Label9.Text = "Total Arrears Amount "
        '
        'chkCSAObligor
        '
        Me.chkCSAObligor.AutoSize = True
        Me.chkCSAObligor.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.chkCSAObligor.Location = New System.Drawing.Point(46, 20)
        Me.chkCSAObligor.Name = "chkCSAObligor"
        Me.chkCSAObligor.Size = New System.Drawing.Size(206, 19)
        Me.chkCSAObligor.TabIndex = 0
        Me.chkCSAObligor.TabStop = False
        Me.chkCSAObligor.Text = "Child Support Arrears Obligor is"
        Me.chkCSAObligor.UseVisualStyleBackColor = True
        '
        'Label8
        '
        Me.Label8.AutoSize = True
        Me.Label8.Location = New System.Drawing.Point(101, 53)
        Me.Label8.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label8.Name = "Label8"
        Me.Label8.Size = New System.Drawing.Size(151, 15)
        Me.Label8.TabIndex = 5
        Me.Label8.Text = "Principal Arrears Amount"
        '
        'grpChildSupport
        '
        Me.grpChildSupport.Controls.Add(Me.txtPreTerminDT)
        Me.grpChildSupport.Controls.Add(Me.txt1stCSPaymntDue)
        Me.grpChildSupport.Controls.Add(Me.cboCSObligor)
        Me.grpChildSupport.Controls.Add(Me.uccCSAmt)
        Me.grpChildSupport.Controls.Add(Me.Label5)
        Me.grpChildSupport.Controls.Add(Me.Label3)
        Me.grpChildSupport.Controls.Add(Me.chkCSObligor)
        Me.grpChildSupport.Controls.Add(Me.Label2)
        Me.grpChildSupport.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.grpChildSupport.Location = New System.Drawing.Point(6, 20)
        Me.grpChildSupport.Name = "grpChildSupport"
        Me.grpChildSupport.Size = New System.Drawing.Size(765, 133)
        Me.grpChildSupport.TabIndex = 0
        Me.grpChildSupport.TabStop = False
        Me.grpChildSupport.Text = "Child Support"
        '
        'txtPreTerminDT
        '
        Me.txtPreTerminDT.Font = New System.Drawing.Font("Courier New", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtPreTerminDT.Location = New System.Drawing.Point(253, 105)
        Me.txtPreTerminDT.Margin = New System.Windows.Forms.Padding(4)
        Me.txtPreTerminDT.MaxLength = 20
        Me.txtPreTerminDT.Name = "txtPreTerminDT"
        Me.txtPreTerminDT.Size = New System.Drawing.Size(313, 21)
        Me.txtPreTerminDT.TabIndex = 4
        '
        'txt1stCSPaymntDue
        '
        Me.txt1stCSPaymntDue.Font = New System.Drawing.Font("Courier New", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txt1stCSPaymntDue.Location = New System.Drawing.Point(253, 80)
        Me.txt1stCSPaymntDue.Margin = New System.Windows.Forms.Padding(4)
        Me.txt1stCSPaymntDue.MaxLength = 20
        Me.txt1stCSPaymntDue.Name = "txt1stCSPaymntDue"
        Me.txt1stCSPaymntDue.Size = New System.Drawing.Size(313, 21)
        Me.txt1stCSPaymntDue.TabIndex = 3
        '
        'cboCSObligor
        '
        Me.cboCSObligor.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cboCSObligor.Font = New System.Drawing.Font("Courier New", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cboCSObligor.FormattingEnabled = True
        Me.cboCSObligor.Location = New System.Drawing.Point(253, 18)
        Me.cboCSObligor.Name = "cboCSObligor"
        Me.cboCSObligor.Size = New System.Drawing.Size(153, 23)
        Me.cboCSObligor.TabIndex = 1
        '
        'Label5
        '
        Me.Label5.AutoSize = True
        Me.Label5.Location = New System.Drawing.Point(9, 108)
        Me.Label5.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label5.Name = "Label5"
        Me.Label5.Size = New System.Drawing.Size(243, 15)
        Me.Label5.TabIndex = 5
        Me.Label5.Text = "Presumptive Termination Date (Month/Yr) "
        '
        'Label3
        '
        Me.Label3.AutoSize = True
        Me.Label3.Location = New System.Drawing.Point(73, 83)
        Me.Label3.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(179, 15)
        Me.Label3.TabIndex = 5
        Me.Label3.Text = "1st Payment is due  (Month/Yr)"
        '
        'chkCSObligor
        '
        Me.chkCSObligor.AutoSize = True
        Me.chkCSObligor.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.chkCSObligor.Location = New System.Drawing.Point(93, 20)
        Me.chkCSObligor.Name = "chkCSObligor"
        Me.chkCSObligor.Size = New System.Drawing.Size(159, 19)
        Me.chkCSObligor.TabIndex = 0
        Me.chkCSObligor.TabStop = False
        Me.chkCSObligor.Text = "Child Support Obligor is"
        Me.chkCSObligor.UseVisualStyleBackColor = True
        '
        'Label2
        '
        Me.Label2.AutoSize = True
        Me.Label2.Location = New System.Drawing.Point(101, 52)
        Me.Label2.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(151, 15)
        Me.Label2.TabIndex = 5
        Me.Label2.Text = "Monthly Payment Amount"
        '
        'Label55
        '
        Me.Label55.AutoSize = True
        Me.Label55.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label55.Location = New System.Drawing.Point(4, 1336)
        Me.Label55.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label55.Name = "Label55"
        Me.Label55.Size = New System.Drawing.Size(360, 15)
        Me.Label55.TabIndex = 18
        Me.Label55.Text = "Notes (for internal use only - will not be printed with Finances) :"
        Me.Label55.TextAlign = System.Drawing.ContentAlignment.TopCenter
        '
        'txtNotes
        '
        Me.txtNotes.Font = New System.Drawing.Font("Courier New", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtNotes.Location = New System.Drawing.Point(1, 1352)
        Me.txtNotes.Multiline = True
        Me.txtNotes.Name = "txtNotes"
        Me.txtNotes.ScrollBars = System.Windows.Forms.ScrollBars.Vertical
        Me.txtNotes.Size = New System.Drawing.Size(752, 87)
        Me.txtNotes.TabIndex = 3
        '
        'Label30
        '
        Me.Label30.AutoSize = True
        Me.Label30.Location = New System.Drawing.Point(101, 171)
        Me.Label30.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label30.Name = "Label30"
        Me.Label30.Size = New System.Drawing.Size(151, 15)
        Me.Label30.TabIndex = 5
        Me.Label30.Text = "Monthly Payment Amount"
        '
        'uccCS_ArreInt
        '
        Me.uccCS_ArreInt.BackColor = System.Drawing.Color.Transparent
        Me.uccCS_ArreInt.Location = New System.Drawing.Point(253, 71)
        Me.uccCS_ArreInt.Name = "uccCS_ArreInt"
        Me.uccCS_ArreInt.ShowCalc = True
        Me.uccCS_ArreInt.ShowHelp = True
        Me.uccCS_ArreInt.Size = New System.Drawing.Size(128, 27)
        Me.uccCS_ArreInt.TabIndex = 2
        '
        'uccSM_ArresInt
        '
        Me.uccSM_ArresInt.BackColor = System.Drawing.Color.Transparent
        Me.uccSM_ArresInt.Location = New System.Drawing.Point(253, 99)
        Me.uccSM_ArresInt.Name = "uccSM_ArresInt"
        Me.uccSM_ArresInt.ShowCalc = True
        Me.uccSM_ArresInt.ShowHelp = True
        Me.uccSM_ArresInt.Size = New System.Drawing.Size(128, 27)
        Me.uccSM_ArresInt.TabIndex = 3
        '
        'uccCur_SM
        '
        Me.uccCur_SM.BackColor = System.Drawing.Color.Transparent
        Me.uccCur_SM.Location = New System.Drawing.Point(253, 44)
        Me.uccCur_SM.Name = "uccCur_SM"
        Me.uccCur_SM.ShowCalc = True
        Me.uccCur_SM.ShowHelp = True
        Me.uccCur_SM.Size = New System.Drawing.Size(128, 27)
        Me.uccCur_SM.TabIndex = 1
        '
        'uccCur_CS
        '
        Me.uccCur_CS.BackColor = System.Drawing.Color.Transparent
        Me.uccCur_CS.Location = New System.Drawing.Point(253, 16)
        Me.uccCur_CS.Name = "uccCur_CS"
        Me.uccCur_CS.ShowCalc = True
        Me.uccCur_CS.ShowHelp = True
        Me.uccCur_CS.Size = New System.Drawing.Size(128, 27)
        Me.uccCur_CS.TabIndex = 0
        '
        'uccPastCareMoPayAmt
        '
        Me.uccPastCareMoPayAmt.BackColor = System.Drawing.Color.Transparent
        Me.uccPastCareMoPayAmt.Location = New System.Drawing.Point(253, 163)
        Me.uccPastCareMoPayAmt.Name = "uccPastCareMoPayAmt"
        Me.uccPastCareMoPayAmt.ShowCalc = True
        Me.uccPastCareMoPayAmt.ShowHelp = True
        Me.uccPastCareMoPayAmt.Size = New System.Drawing.Size(128, 27)
        Me.uccPastCareMoPayAmt.TabIndex = 6
        '
        'uccTotalPCAndSupAmt
        '
        Me.uccTotalPCAndSupAmt.BackColor = System.Drawing.Color.Transparent
        Me.uccTotalPCAndSupAmt.Location = New System.Drawing.Point(253, 73)
        Me.uccTotalPCAndSupAmt.Name = "uccTotalPCAndSupAmt"
        Me.uccTotalPCAndSupAmt.ShowCalc = True
        Me.uccTotalPCAndSupAmt.ShowHelp = True
        Me.uccTotalPCAndSupAmt.Size = New System.Drawing.Size(128, 27)
        Me.uccTotalPCAndSupAmt.TabIndex = 3
        '
        'uccPrincipalPCAndSupAmt
        '
        Me.uccPrincipalPCAndSupAmt.BackColor = System.Drawing.Color.Transparent
        Me.uccPrincipalPCAndSupAmt.Location = New System.Drawing.Point(253, 45)
        Me.uccPrincipalPCAndSupAmt.Name = "uccPrincipalPCAndSupAmt"
        Me.uccPrincipalPCAndSupAmt.ShowCalc = True
        Me.uccPrincipalPCAndSupAmt.ShowHelp = True
        Me.uccPrincipalPCAndSupAmt.Size = New System.Drawing.Size(128, 27)
        Me.uccPrincipalPCAndSupAmt.TabIndex = 2
        '
        'uccArrearsMonthlyAmt
        '
        Me.uccArrearsMonthlyAmt.BackColor = System.Drawing.Color.Transparent
        Me.uccArrearsMonthlyAmt.Location = New System.Drawing.Point(253, 165)
        Me.uccArrearsMonthlyAmt.Name = "uccArrearsMonthlyAmt"
        Me.uccArrearsMonthlyAmt.ShowCalc = True
        Me.uccArrearsMonthlyAmt.ShowHelp = True
        Me.uccArrearsMonthlyAmt.Size = New System.Drawing.Size(128, 27)
        Me.uccArrearsMonthlyAmt.TabIndex = 6
        '
        'uccTotalArrearsAmt
        '
        Me.uccTotalArrearsAmt.BackColor = System.Drawing.Color.Transparent
        Me.uccTotalArrearsAmt.Location = New System.Drawing.Point(253, 73)
        Me.uccTotalArrearsAmt.Name = "uccTotalArrearsAmt"
        Me.uccTotalArrearsAmt.ShowCalc = True
        Me.uccTotalArrearsAmt.ShowHelp = True
        Me.uccTotalArrearsAmt.Size = New System.Drawing.Size(128, 27)
        Me.uccTotalArrearsAmt.TabIndex = 3
        '
        'uccPrincipalArreasAmt
        '
        Me.uccPrincipalArreasAmt.BackColor = System.Drawing.Color.Transparent
        Me.uccPrincipalArreasAmt.Location = New System.Drawing.Point(253, 45)
        Me.uccPrincipalArreasAmt.Name = "uccPrincipalArreasAmt"
        Me.uccPrincipalArreasAmt.ShowCalc = True
        Me.uccPrincipalArreasAmt.ShowHelp = True
        Me.uccPrincipalArreasAmt.Size = New System.Drawing.Size(128, 27)
        Me.uccPrincipalArreasAmt.TabIndex = 2
        '
        'uccCSAmt
        '
        Me.uccCSAmt.BackColor = System.Drawing.Color.Transparent
        Me.uccCSAmt.Location = New System.Drawing.Point(253, 46)
        Me.uccCSAmt.Name = "uccCSAmt"
        Me.uccCSAmt.ShowCalc = True
        Me.uccCSAmt.ShowHelp = True
        Me.uccCSAmt.Size = New System.Drawing.Size(128, 27)
        Me.uccCSAmt.TabIndex = 2
        '
        'uccSupAmtAfterDeviation
        '
        Me.uccSupAmtAfterDeviation.BackColor = System.Drawing.Color.Transparent
        Me.uccSupAmtAfterDeviation.Location = New System.Drawing.Point(265, 170)
        Me.uccSupAmtAfterDeviation.Name = "uccSupAmtAfterDeviation"
        Me.uccSupAmtAfterDeviation.ShowCalc = True
        Me.uccSupAmtAfterDeviation.ShowHelp = True
        Me.uccSupAmtAfterDeviation.Size = New System.Drawing.Size(128, 27)
        Me.uccSupAmtAfterDeviation.TabIndex = 5
        '
        'uccSupAmtBeforDeviation
        '
        Me.uccSupAmtBeforDeviation.BackColor = System.Drawing.Color.Transparent
        Me.uccSupAmtBeforDeviation.Location = New System.Drawing.Point(265, 144)
        Me.uccSupAmtBeforDeviation.Name = "uccSupAmtBeforDeviation"
        Me.uccSupAmtBeforDeviation.ShowCalc = True
        Me.uccSupAmtBeforDeviation.ShowHelp = True
        Me.uccSupAmtBeforDeviation.Size = New System.Drawing.Size(128, 27)
        Me.uccSupAmtBeforDeviation.TabIndex = 4
        '
        'ucSupportOrder
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(96.0!, 96.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Dpi
        Me.AutoScroll = True
        Me.BackColor = System.Drawing.Color.Transparent
        Me.Controls.Add(Me.Label55)
        Me.Controls.Add(Me.txtNotes)
        Me.Controls.Add(Me.grpOrder)
        Me.Controls.Add(Me.grpDeviations)
        Me.Font = New System.Drawing.Font("Arial", 8.25!)
        Me.Margin = New System.Windows.Forms.Padding(2, 3, 2, 3)
        Me.Name = "ucSupportOrder"
        Me.Size = New System.Drawing.Size(780, 1443)
        Me.grpDeviations.ResumeLayout(False)
        Me.grpDeviations.PerformLayout()
        Me.grpOrder.ResumeLayout(False)
        Me.grpOrderAssignment.ResumeLayout(False)
        Me.grpOrderAssignment.PerformLayout()
        CType(Me.uneOrderAssignment_Total, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.uceHouseKeepingFee, System.ComponentModel.ISupportInitialize).EndInit()
        Me.GroupBox1.ResumeLayout(False)
        Me.GroupBox1.PerformLayout()
        Me.grpOtherExpenses.ResumeLayout(False)
        Me.grpOtherExpenses.PerformLayout()
        CType(Me.uceTravelCostShared_R, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.uceTravelCostShared_P, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.uceUninsuredShared_P, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.uceUninsuredShared_R, System.ComponentModel.ISupportInitialize).EndInit()
        Me.grpPastCareAndSupport.ResumeLayout(False)
        Me.grpPastCareAndSupport.PerformLayout()
        Me.grpArrears.ResumeLayout(False)
        Me.grpArrears.PerformLayout()
        Me.grpChildSupport.ResumeLayout(False)
        Me.grpChildSupport.PerformLayout()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents grpDeviations As System.Windows.Forms.GroupBox
    Friend WithEvents chkGuildLineDeviation As System.Windows.Forms.CheckBox
    Friend WithEvents chkOtherResaonForDeviation As System.Windows.Forms.CheckBox
    Friend WithEvents chkSeparateAgreement As System.Windows.Forms.CheckBox
    Friend WithEvents uccSupAmtBeforDeviation As ElbeZa.SupportAZ.CalcAmountCtl.ucCalcAmount
    Friend WithEvents Label4 As System.Windows.Forms.Label
    Friend WithEvents uccSupAmtAfterDeviation As ElbeZa.SupportAZ.CalcAmountCtl.ucCalcAmount
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents txtOtherResonDeviationsExplain As System.Windows.Forms.TextBox
    Friend WithEvents grpOrder As System.Windows.Forms.GroupBox
    Friend WithEvents grpChildSupport As System.Windows.Forms.GroupBox
    Friend WithEvents chkCSObligor As System.Windows.Forms.CheckBox
    Friend WithEvents cboCSObligor As System.Windows.Forms.ComboBox
    Friend WithEvents uccCSAmt As ElbeZa.SupportAZ.CalcAmountCtl.ucCalcAmount
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents txt1stCSPaymntDue As System.Windows.Forms.TextBox
    Friend WithEvents txtPreTerminDT As System.Windows.Forms.TextBox
    Friend WithEvents Label5 As System.Windows.Forms.Label
    Friend WithEvents grpArrears As System.Windows.Forms.GroupBox
    Friend WithEvents txtArrearsPrdTo As System.Windows.Forms.TextBox
    Friend WithEvents txtArrearsPrdFrom As System.Windows.Forms.TextBox
    Friend WithEvents cboCSAObligor As System.Windows.Forms.ComboBox
    Friend WithEvents uccPrincipalArreasAmt As ElbeZa.SupportAZ.CalcAmountCtl.ucCalcAmount
    Friend WithEvents Label6 As System.Windows.Forms.Label
    Friend WithEvents Label7 As System.Windows.Forms.Label
    Friend WithEvents chkCSAObligor As System.Windows.Forms.CheckBox
    Friend WithEvents Label8 As System.Windows.Forms.Label
    Friend WithEvents uccTotalArrearsAmt As ElbeZa.SupportAZ.CalcAmountCtl.ucCalcAmount
    Friend WithEvents Label9 As System.Windows.Forms.Label
    Friend WithEvents uccArrearsMonthlyAmt As ElbeZa.SupportAZ.CalcAmountCtl.ucCalcAmount
    Friend WithEvents Label10 As System.Windows.Forms.Label
    Friend WithEvents Label11 As System.Windows.Forms.Label
    Friend WithEvents txtArrearsFindings As System.Windows.Forms.TextBox
    Friend WithEvents grpPastCareAndSupport As System.Windows.Forms.GroupBox
    Friend WithEvents txtPCAndSupFindings As System.Windows.Forms.TextBox
    Friend WithEvents txtPCAndSupTo As System.Windows.Forms.TextBox
    Friend WithEvents txtPCAndSupFrom As System.Windows.Forms.TextBox
    Friend WithEvents cboPCAndSupObligor As System.Windows.Forms.ComboBox
    Friend WithEvents uccTotalPCAndSupAmt As ElbeZa.SupportAZ.CalcAmountCtl.ucCalcAmount
    Friend WithEvents uccPrincipalPCAndSupAmt As ElbeZa.SupportAZ.CalcAmountCtl.ucCalcAmount
    Friend WithEvents Label32 As System.Windows.Forms.Label
    Friend WithEvents Label33 As System.Windows.Forms.Label
    Friend WithEvents Label34 As System.Windows.Forms.Label
    Friend WithEvents Label39 As System.Windows.Forms.Label
    Friend WithEvents chkPCAndSupObligor As System.Windows.Forms.CheckBox
    Friend WithEvents Label40 As System.Windows.Forms.Label
    Friend WithEvents grpOtherExpenses As System.Windows.Forms.GroupBox
    Friend WithEvents cboIns_1 As System.Windows.Forms.ComboBox
    Friend WithEvents chkIns_1 As System.Windows.Forms.CheckBox
    Friend WithEvents Label13 As System.Windows.Forms.Label
    Friend WithEvents chkMedical_1 As System.Windows.Forms.CheckBox
    Friend WithEvents Label14 As System.Windows.Forms.Label
    Friend WithEvents Label15 As System.Windows.Forms.Label
    Friend WithEvents chkDental_1 As System.Windows.Forms.CheckBox
    Friend WithEvents Label16 As System.Windows.Forms.Label
    Friend WithEvents chkVision_1 As System.Windows.Forms.CheckBox
    Friend WithEvents Label17 As System.Windows.Forms.Label
    Friend WithEvents cboIns_2 As System.Windows.Forms.ComboBox
    Friend WithEvents chkVision_2 As System.Windows.Forms.CheckBox
    Friend WithEvents chkDental_2 As System.Windows.Forms.CheckBox
    Friend WithEvents chkMedical_2 As System.Windows.Forms.CheckBox
    Friend WithEvents Label18 As System.Windows.Forms.Label
    Friend WithEvents chkIns_2 As System.Windows.Forms.CheckBox
    Friend WithEvents Label19 As System.Windows.Forms.Label
    Friend WithEvents Label20 As System.Windows.Forms.Label
    Friend WithEvents Label21 As System.Windows.Forms.Label
    Friend WithEvents Label22 As System.Windows.Forms.Label
    Friend WithEvents Label12 As System.Windows.Forms.Label
    Friend WithEvents Label23 As System.Windows.Forms.Label
    Friend WithEvents Label24 As System.Windows.Forms.Label
    Friend WithEvents Label29 As System.Windows.Forms.Label
    Friend WithEvents Label25 As System.Windows.Forms.Label
    Friend WithEvents Label28 As System.Windows.Forms.Label
    Friend WithEvents Label27 As System.Windows.Forms.Label
    Friend WithEvents Label26 As System.Windows.Forms.Label
    Friend WithEvents txtCourtAllocatedTaxExempt As System.Windows.Forms.TextBox
    Friend WithEvents grpOrderAssignment As System.Windows.Forms.GroupBox
    Friend WithEvents uccCS_ArreInt As ElbeZa.SupportAZ.CalcAmountCtl.ucCalcAmount
    Friend WithEvents uccCur_SM As ElbeZa.SupportAZ.CalcAmountCtl.ucCalcAmount
    Friend WithEvents uccCur_CS As ElbeZa.SupportAZ.CalcAmountCtl.ucCalcAmount
    Friend WithEvents Label37 As System.Windows.Forms.Label
    Friend WithEvents Label38 As System.Windows.Forms.Label
    Friend WithEvents Label41 As System.Windows.Forms.Label
    Friend WithEvents uccSM_ArresInt As ElbeZa.SupportAZ.CalcAmountCtl.ucCalcAmount
    Friend WithEvents Label31 As System.Windows.Forms.Label
    Friend WithEvents Label35 As System.Windows.Forms.Label
    Friend WithEvents Label36 As System.Windows.Forms.Label
    Friend WithEvents Label55 As System.Windows.Forms.Label
    Friend WithEvents txtNotes As System.Windows.Forms.TextBox
    Friend WithEvents uceUninsuredShared_R As Infragistics.Win.UltraWinEditors.UltraCurrencyEditor
    Friend WithEvents uceTravelCostShared_P As Infragistics.Win.UltraWinEditors.UltraCurrencyEditor
    Friend WithEvents uceTravelCostShared_R As Infragistics.Win.UltraWinEditors.UltraCurrencyEditor
    Friend WithEvents uceHouseKeepingFee As Infragistics.Win.UltraWinEditors.UltraCurrencyEditor
    Friend WithEvents uceUninsuredShared_P As Infragistics.Win.UltraWinEditors.UltraCurrencyEditor
    Friend WithEvents GroupBox1 As System.Windows.Forms.GroupBox
    Friend WithEvents Label48 As System.Windows.Forms.Label
    Friend WithEvents Label58 As System.Windows.Forms.Label
    Friend WithEvents uneOrderAssignment_Total As Infragistics.Win.UltraWinEditors.UltraCurrencyEditor
    Friend WithEvents uccPastCareMoPayAmt As ElbeZa.SupportAZ.CalcAmountCtl.ucCalcAmount
    Friend WithEvents Label30 As System.Windows.Forms.Label

End Class
