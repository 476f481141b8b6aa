Namespace Controls
<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class NonTaxableIncome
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
        Me.Label34 = New System.Windows.Forms.Label
        Me.Label35 = New System.Windows.Forms.Label
        Me.Label36 = New System.Windows.Forms.Label
        Me.Label37 = New System.Windows.Forms.Label
        Me.Label38 = New System.Windows.Forms.Label
        Me.Label39 = New System.Windows.Forms.Label
        Me.Label40 = New System.Windows.Forms.Label
        Me.Label41 = New System.Windows.Forms.Label
        Me.Label43 = New System.Windows.Forms.Label
        Me.Label44 = New System.Windows.Forms.Label
        Me.Label45 = New System.Windows.Forms.Label
        Me.Label46 = New System.Windows.Forms.Label
        Me.Label47 = New System.Windows.Forms.Label
        Me.Label48 = New System.Windows.Forms.Label
        Me.Label49 = New System.Windows.Forms.Label
        Me.Label50 = New System.Windows.Forms.Label
        Me.pnlNonTaxableIncome = New System.Windows.Forms.Panel
        Me.uccNonTax_RetPlans_NC = New CISCalcAmountCtl.ucCalcAmount
        Me.uccNonTax_AllOtherIncome_NC = New CISCalcAmountCtl.ucCalcAmount
        Me.uccNonTax_DisabilityGrants_NC = New CISCalcAmountCtl.ucCalcAmount
        Me.uccNonTax_Accident_C = New CISCalcAmountCtl.ucCalcAmount
        Me.uccNonTax_IntOnObligation_NC = New CISCalcAmountCtl.ucCalcAmount
        Me.uccNonTax_ScholarshipGrants_C = New CISCalcAmountCtl.ucCalcAmount
        Me.uccNonTax_BlackLung_C = New CISCalcAmountCtl.ucCalcAmount
        Me.uccNonTax_IncomeTaxCredits_C = New CISCalcAmountCtl.ucCalcAmount
        Me.uccNonTax_LifeInsProceeds_NC = New CISCalcAmountCtl.ucCalcAmount
        Me.uccNonTax_Accident_NC = New CISCalcAmountCtl.ucCalcAmount
        Me.uccNonTax_VeteransBenefits_C = New CISCalcAmountCtl.ucCalcAmount
        Me.uccNonTax_PersInjury_NC = New CISCalcAmountCtl.ucCalcAmount
        Me.uccNonTax_ChildSup_C = New CISCalcAmountCtl.ucCalcAmount
        Me.uccNonTax_FedEmpComp_NC = New CISCalcAmountCtl.ucCalcAmount
        Me.uccNonTax_CasualtyIns_C = New CISCalcAmountCtl.ucCalcAmount
        Me.uccNonTax_Bonds_NC = New CISCalcAmountCtl.ucCalcAmount
        Me.uccNonTax_ScholarshipGrants_NC = New CISCalcAmountCtl.ucCalcAmount
        Me.uccNonTax_WorkersComp_NC = New CISCalcAmountCtl.ucCalcAmount
        Me.uccNonTax_IncomeTaxCredits_NC = New CISCalcAmountCtl.ucCalcAmount
        Me.uccNonTax_WorkersComp_C = New CISCalcAmountCtl.ucCalcAmount
        Me.uccNonTax_FedEmpComp_C = New CISCalcAmountCtl.ucCalcAmount
        Me.uccNonTax_Bonds_C = New CISCalcAmountCtl.ucCalcAmount
        Me.uccNonTax_ChildSup_NC = New CISCalcAmountCtl.ucCalcAmount
        Me.uccNonTax_PersInjury_C = New CISCalcAmountCtl.ucCalcAmount
        Me.uccNonTax_RetPlans_C = New CISCalcAmountCtl.ucCalcAmount
        Me.uccNonTax_CasualtyIns_NC = New CISCalcAmountCtl.ucCalcAmount
        Me.uccNonTax_BlackLung_NC = New CISCalcAmountCtl.ucCalcAmount
        Me.uccNonTax_VeteransBenefits_NC = New CISCalcAmountCtl.ucCalcAmount
        Me.uccNonTax_LifeInsProceeds_C = New CISCalcAmountCtl.ucCalcAmount
        Me.uccNonTax_DisabilityGrants_C = New CISCalcAmountCtl.ucCalcAmount
        Me.uccNonTax_AllOtherIncome_C = New CISCalcAmountCtl.ucCalcAmount
        Me.uccNonTax_IntOnObligation_C = New CISCalcAmountCtl.ucCalcAmount
        Me.pnlNonTaxableIncome.SuspendLayout()
        Me.SuspendLayout()
        '
        'Label34
        '
        Me.Label34.AutoSize = True
        Me.Label34.Location = New System.Drawing.Point(11, 282)
        Me.Label34.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label34.Name = "Label34"
        Me.Label34.Size = New System.Drawing.Size(247, 15)
        Me.Label34.TabIndex = 18
        Me.Label34.Text = "Non-Taxable Retirement Plan Distributions"
        '
        'Label35
        '
        Me.Label35.AutoSize = True
        Me.Label35.Location = New System.Drawing.Point(11, 343)
        Me.Label35.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label35.Name = "Label35"
        Me.Label35.Size = New System.Drawing.Size(233, 15)
        Me.Label35.TabIndex = 22
        Me.Label35.Text = "Non-Taxable Disability Grants/Payments"
        '
        'Label36
        '
        Me.Label36.AutoSize = True
        Me.Label36.Location = New System.Drawing.Point(11, 133)
        Me.Label36.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label36.Name = "Label36"
        Me.Label36.Size = New System.Drawing.Size(210, 15)
        Me.Label36.TabIndex = 8
        Me.Label36.Text = "Interest on State or Local Obligation"
        '
        'Label37
        '
        Me.Label37.AutoSize = True
        Me.Label37.Location = New System.Drawing.Point(11, 463)
        Me.Label37.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label37.Name = "Label37"
        Me.Label37.Size = New System.Drawing.Size(175, 15)
        Me.Label37.TabIndex = 30
        Me.Label37.Text = "All Other Non-Taxable Income"
        '
        'Label38
        '
        Me.Label38.AutoSize = True
        Me.Label38.Location = New System.Drawing.Point(11, 253)
        Me.Label38.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label38.Name = "Label38"
        Me.Label38.Size = New System.Drawing.Size(146, 15)
        Me.Label38.TabIndex = 16
        Me.Label38.Text = "Life Insurance Proceeds"
        '
        'Label39
        '
        Me.Label39.AutoSize = True
        Me.Label39.Location = New System.Drawing.Point(11, 311)
        Me.Label39.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label39.Name = "Label39"
        Me.Label39.Size = New System.Drawing.Size(247, 15)
        Me.Label39.TabIndex = 20
        Me.Label39.Text = "Non-Taxable Personal Injury/Civil Lawsuits"
        '
        'Label40
        '
        Me.Label40.AutoSize = True
        Me.Label40.Location = New System.Drawing.Point(11, 103)
        Me.Label40.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label40.Name = "Label40"
        Me.Label40.Size = New System.Drawing.Size(281, 15)
        Me.Label40.TabIndex = 6
        Me.Label40.Text = "Federal Employees Compensation Act Payments"
        '
        'Label41
        '
        Me.Label41.AutoSize = True
        Me.Label41.Location = New System.Drawing.Point(11, 433)
        Me.Label41.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label41.Name = "Label41"
        Me.Label41.Size = New System.Drawing.Size(238, 15)
        Me.Label41.TabIndex = 28
        Me.Label41.Text = "Earnings from Tax-free Bonds/Securities"
        '
        'Label43
        '
        Me.Label43.AutoSize = True
        Me.Label43.Location = New System.Drawing.Point(11, 223)
        Me.Label43.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label43.Name = "Label43"
        Me.Label43.Size = New System.Drawing.Size(219, 15)
        Me.Label43.TabIndex = 14
        Me.Label43.Text = "Non-Taxable Worker’s Compensation"
        Me.Label43.TextAlign = System.Drawing.ContentAlignment.TopCenter
        '
        'Label44
        '
        Me.Label44.AutoSize = True
        Me.Label44.Location = New System.Drawing.Point(11, 73)
        Me.Label44.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label44.Name = "Label44"
        Me.Label44.Size = New System.Drawing.Size(143, 15)
        Me.Label44.TabIndex = 4
        Me.Label44.Text = "Child Support Payments"
        '
        'Label45
        '
        Me.Label45.AutoSize = True
        Me.Label45.Location = New System.Drawing.Point(11, 403)
        Me.Label45.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label45.Name = "Label45"
        Me.Label45.Size = New System.Drawing.Size(276, 15)
        Me.Label45.TabIndex = 26
        Me.Label45.Text = "Casualty Insurance and Other Reimbursements"
        '
        'Label46
        '
        Me.Label46.AutoSize = True
        Me.Label46.Location = New System.Drawing.Point(11, 193)
        Me.Label46.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label46.Name = "Label46"
        Me.Label46.Size = New System.Drawing.Size(112, 15)
        Me.Label46.TabIndex = 12
        Me.Label46.Text = "Veteran's Benefits"
        '
        'Label47
        '
        Me.Label47.AutoSize = True
        Me.Label47.Location = New System.Drawing.Point(11, 43)
        Me.Label47.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label47.Name = "Label47"
        Me.Label47.Size = New System.Drawing.Size(117, 15)
        Me.Label47.TabIndex = 2
        Me.Label47.Text = "Black-lung Benefits"
        '
        'Label48
        '
        Me.Label48.AutoSize = True
        Me.Label48.Location = New System.Drawing.Point(11, 373)
        Me.Label48.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label48.Name = "Label48"
        Me.Label48.Size = New System.Drawing.Size(256, 15)
        Me.Label48.TabIndex = 24
        Me.Label48.Text = "Non-Taxable Income Tax Credits or Rebates"
        '
        'Label49
        '
        Me.Label49.AutoSize = True
        Me.Label49.Location = New System.Drawing.Point(11, 163)
        Me.Label49.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label49.Name = "Label49"
        Me.Label49.Size = New System.Drawing.Size(210, 15)
        Me.Label49.TabIndex = 10
        Me.Label49.Text = "Scholarships and Fellowship Grants"
        '
        'Label50
        '
        Me.Label50.AutoSize = True
        Me.Label50.Location = New System.Drawing.Point(11, 14)
        Me.Label50.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label50.Name = "Label50"
        Me.Label50.Size = New System.Drawing.Size(238, 15)
        Me.Label50.TabIndex = 0
        Me.Label50.Text = "Accident and Health Insurance Proceeds"
        '
        'pnlNonTaxableIncome
        '
        Me.pnlNonTaxableIncome.Controls.Add(Me.uccNonTax_RetPlans_NC)
        Me.pnlNonTaxableIncome.Controls.Add(Me.uccNonTax_AllOtherIncome_NC)
        Me.pnlNonTaxableIncome.Controls.Add(Me.uccNonTax_DisabilityGrants_NC)
        Me.pnlNonTaxableIncome.Controls.Add(Me.uccNonTax_Accident_C)
        Me.pnlNonTaxableIncome.Controls.Add(Me.uccNonTax_IntOnObligation_NC)
        Me.pnlNonTaxableIncome.Controls.Add(Me.Label50)
        Me.pnlNonTaxableIncome.Controls.Add(Me.Label34)
        Me.pnlNonTaxableIncome.Controls.Add(Me.uccNonTax_ScholarshipGrants_C)
        Me.pnlNonTaxableIncome.Controls.Add(Me.Label35)
        Me.pnlNonTaxableIncome.Controls.Add(Me.uccNonTax_BlackLung_C)
        Me.pnlNonTaxableIncome.Controls.Add(Me.Label36)
        Me.pnlNonTaxableIncome.Controls.Add(Me.uccNonTax_IncomeTaxCredits_C)
        Me.pnlNonTaxableIncome.Controls.Add(Me.Label49)
        Me.pnlNonTaxableIncome.Controls.Add(Me.uccNonTax_LifeInsProceeds_NC)
        Me.pnlNonTaxableIncome.Controls.Add(Me.uccNonTax_Accident_NC)
        Me.pnlNonTaxableIncome.Controls.Add(Me.Label37)
        Me.pnlNonTaxableIncome.Controls.Add(Me.Label48)
        Me.pnlNonTaxableIncome.Controls.Add(Me.Label38)
        Me.pnlNonTaxableIncome.Controls.Add(Me.uccNonTax_VeteransBenefits_C)
        Me.pnlNonTaxableIncome.Controls.Add(Me.uccNonTax_PersInjury_NC)
        Me.pnlNonTaxableIncome.Controls.Add(Me.uccNonTax_ChildSup_C)
        Me.pnlNonTaxableIncome.Controls.Add(Me.uccNonTax_FedEmpComp_NC)
        Me.pnlNonTaxableIncome.Controls.Add(Me.uccNonTax_CasualtyIns_C)
        Me.pnlNonTaxableIncome.Controls.Add(Me.uccNonTax_Bonds_NC)
        Me.pnlNonTaxableIncome.Controls.Add(Me.uccNonTax_ScholarshipGrants_NC)
        Me.pnlNonTaxableIncome.Controls.Add(Me.uccNonTax_WorkersComp_NC)
        Me.pnlNonTaxableIncome.Controls.Add(Me.Label47)
        Me.pnlNonTaxableIncome.Controls.Add(Me.Label39)
        Me.pnlNonTaxableIncome.Controls.Add(Me.uccNonTax_IncomeTaxCredits_NC)
        Me.pnlNonTaxableIncome.Controls.Add(Me.Label40)
        Me.pnlNonTaxableIncome.Controls.Add(Me.uccNonTax_WorkersComp_C)
        Me.pnlNonTaxableIncome.Controls.Add(Me.Label41)
        Me.pnlNonTaxableIncome.Controls.Add(Me.uccNonTax_FedEmpComp_C)
        Me.pnlNonTaxableIncome.Controls.Add(Me.Label43)
        Me.pnlNonTaxableIncome.Controls.Add(Me.uccNonTax_Bonds_C)
        Me.pnlNonTaxableIncome.Controls.Add(Me.uccNonTax_ChildSup_NC)
        Me.pnlNonTaxableIncome.Controls.Add(Me.uccNonTax_PersInjury_C)
        Me.pnlNonTaxableIncome.Controls.Add(Me.uccNonTax_RetPlans_C)
        Me.pnlNonTaxableIncome.Controls.Add(Me.Label46)
        Me.pnlNonTaxableIncome.Controls.Add(Me.Label44)
        Me.pnlNonTaxableIncome.Controls.Add(Me.Label45)
        Me.pnlNonTaxableIncome.Controls.Add(Me.uccNonTax_CasualtyIns_NC)
        Me.pnlNonTaxableIncome.Controls.Add(Me.uccNonTax_BlackLung_NC)
        Me.pnlNonTaxableIncome.Controls.Add(Me.uccNonTax_VeteransBenefits_NC)
        Me.pnlNonTaxableIncome.Controls.Add(Me.uccNonTax_LifeInsProceeds_C)
        Me.pnlNonTaxableIncome.Controls.Add(Me.uccNonTax_DisabilityGrants_C)
        Me.pnlNonTaxableIncome.Controls.Add(Me.uccNonTax_AllOtherIncome_C)
        Me.pnlNonTaxableIncome.Controls.Add(Me.uccNonTax_IntOnObligation_C)
        Me.pnlNonTaxableIncome.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.pnlNonTaxableIncome.Location = New System.Drawing.Point(0, 0)
        Me.pnlNonTaxableIncome.Name = "pnlNonTaxableIncome"
        Me.pnlNonTaxableIncome.Size = New System.Drawing.Size(749, 494)
        Me.pnlNonTaxableIncome.TabIndex = 0
        '
        'uccNonTax_RetPlans_NC
        '
        Me.uccNonTax_RetPlans_NC.BackColor = System.Drawing.Color.Transparent
        Me.uccNonTax_RetPlans_NC.Location = New System.Drawing.Point(613, 274)
        Me.uccNonTax_RetPlans_NC.Name = "uccNonTax_RetPlans_NC"
        Me.uccNonTax_RetPlans_NC.ShowCalc = True
        Me.uccNonTax_RetPlans_NC.ShowHelp = True
        Me.uccNonTax_RetPlans_NC.Size = New System.Drawing.Size(128, 32)
        Me.uccNonTax_RetPlans_NC.TabIndex = 41
        '
        'uccNonTax_AllOtherIncome_NC
        '
        Me.uccNonTax_AllOtherIncome_NC.BackColor = System.Drawing.Color.Transparent
        Me.uccNonTax_AllOtherIncome_NC.Location = New System.Drawing.Point(613, 455)
        Me.uccNonTax_AllOtherIncome_NC.Name = "uccNonTax_AllOtherIncome_NC"
        Me.uccNonTax_AllOtherIncome_NC.ShowCalc = True
        Me.uccNonTax_AllOtherIncome_NC.ShowHelp = True
        Me.uccNonTax_AllOtherIncome_NC.Size = New System.Drawing.Size(128, 32)
        Me.uccNonTax_AllOtherIncome_NC.TabIndex = 47
        '
        'uccNonTax_DisabilityGrants_NC
        '
        Me.uccNonTax_DisabilityGrants_NC.BackColor = System.Drawing.Color.Transparent
        Me.uccNonTax_DisabilityGrants_NC.Location = New System.Drawing.Point(613, 335)
        Me.uccNonTax_DisabilityGrants_NC.Name = "uccNonTax_DisabilityGrants_NC"
        Me.uccNonTax_DisabilityGrants_NC.ShowCalc = True
        Me.uccNonTax_DisabilityGrants_NC.ShowHelp = True
        Me.uccNonTax_DisabilityGrants_NC.Size = New System.Drawing.Size(128, 32)
        Me.uccNonTax_DisabilityGrants_NC.TabIndex = 43
        '
        'uccNonTax_Accident_C
        '
        Me.uccNonTax_Accident_C.BackColor = System.Drawing.Color.Transparent
        Me.uccNonTax_Accident_C.Location = New System.Drawing.Point(445, 5)
        Me.uccNonTax_Accident_C.Name = "uccNonTax_Accident_C"
        Me.uccNonTax_Accident_C.ShowCalc = True
        Me.uccNonTax_Accident_C.ShowHelp = True
        Me.uccNonTax_Accident_C.Size = New System.Drawing.Size(128, 32)
        Me.uccNonTax_Accident_C.TabIndex = 1
        '
        'uccNonTax_IntOnObligation_NC
        '
        Me.uccNonTax_IntOnObligation_NC.BackColor = System.Drawing.Color.Transparent
        Me.uccNonTax_IntOnObligation_NC.Location = New System.Drawing.Point(613, 125)
        Me.uccNonTax_IntOnObligation_NC.Name = "uccNonTax_IntOnObligation_NC"
        Me.uccNonTax_IntOnObligation_NC.ShowCalc = True
        Me.uccNonTax_IntOnObligation_NC.ShowHelp = True
        Me.uccNonTax_IntOnObligation_NC.Size = New System.Drawing.Size(128, 32)
        Me.uccNonTax_IntOnObligation_NC.TabIndex = 36
        '
        'uccNonTax_ScholarshipGrants_C
        '
        Me.uccNonTax_ScholarshipGrants_C.BackColor = System.Drawing.Color.Transparent
        Me.uccNonTax_ScholarshipGrants_C.Location = New System.Drawing.Point(445, 155)
        Me.uccNonTax_ScholarshipGrants_C.Name = "uccNonTax_ScholarshipGrants_C"
        Me.uccNonTax_ScholarshipGrants_C.ShowCalc = True
        Me.uccNonTax_ScholarshipGrants_C.ShowHelp = True
        Me.uccNonTax_ScholarshipGrants_C.Size = New System.Drawing.Size(128, 32)
        Me.uccNonTax_ScholarshipGrants_C.TabIndex = 11
        '
        'uccNonTax_BlackLung_C
        '
        Me.uccNonTax_BlackLung_C.BackColor = System.Drawing.Color.Transparent
        Me.uccNonTax_BlackLung_C.Location = New System.Drawing.Point(445, 35)
        Me.uccNonTax_BlackLung_C.Name = "uccNonTax_BlackLung_C"
        Me.uccNonTax_BlackLung_C.ShowCalc = True
        Me.uccNonTax_BlackLung_C.ShowHelp = True
        Me.uccNonTax_BlackLung_C.Size = New System.Drawing.Size(128, 32)
        Me.uccNonTax_BlackLung_C.TabIndex = 3
        '
        'uccNonTax_IncomeTaxCredits_C
        '
        Me.uccNonTax_IncomeTaxCredits_C.BackColor = System.Drawing.Color.Transparent
        Me.uccNonTax_IncomeTaxCredits_C.Location = New System.Drawing.Point(445, 365)
        Me.uccNonTax_IncomeTaxCredits_C.Name = "uccNonTax_IncomeTaxCredits_C"
        Me.uccNonTax_IncomeTaxCredits_C.ShowCalc = True
        Me.uccNonTax_IncomeTaxCredits_C.ShowHelp = True
        Me.uccNonTax_IncomeTaxCredits_C.Size = New System.Drawing.Size(128, 32)
        Me.uccNonTax_IncomeTaxCredits_C.TabIndex = 25
        '
        'uccNonTax_LifeInsProceeds_NC
        '
        Me.uccNonTax_LifeInsProceeds_NC.BackColor = System.Drawing.Color.Transparent
        Me.uccNonTax_LifeInsProceeds_NC.Location = New System.Drawing.Point(613, 245)
        Me.uccNonTax_LifeInsProceeds_NC.Name = "uccNonTax_LifeInsProceeds_NC"
        Me.uccNonTax_LifeInsProceeds_NC.ShowCalc = True
        Me.uccNonTax_LifeInsProceeds_NC.ShowHelp = True
        Me.uccNonTax_LifeInsProceeds_NC.Size = New System.Drawing.Size(128, 32)
        Me.uccNonTax_LifeInsProceeds_NC.TabIndex = 40
        '
        'uccNonTax_Accident_NC
        '
        Me.uccNonTax_Accident_NC.BackColor = System.Drawing.Color.Transparent
        Me.uccNonTax_Accident_NC.Location = New System.Drawing.Point(613, 5)
        Me.uccNonTax_Accident_NC.Name = "uccNonTax_Accident_NC"
        Me.uccNonTax_Accident_NC.ShowCalc = True
        Me.uccNonTax_Accident_NC.ShowHelp = True
        Me.uccNonTax_Accident_NC.Size = New System.Drawing.Size(128, 32)
        Me.uccNonTax_Accident_NC.TabIndex = 32
        '
        'uccNonTax_VeteransBenefits_C
        '
        Me.uccNonTax_VeteransBenefits_C.BackColor = System.Drawing.Color.Transparent
        Me.uccNonTax_VeteransBenefits_C.Location = New System.Drawing.Point(445, 185)
        Me.uccNonTax_VeteransBenefits_C.Name = "uccNonTax_VeteransBenefits_C"
        Me.uccNonTax_VeteransBenefits_C.ShowCalc = True
        Me.uccNonTax_VeteransBenefits_C.ShowHelp = True
        Me.uccNonTax_VeteransBenefits_C.Size = New System.Drawing.Size(128, 32)
        Me.uccNonTax_VeteransBenefits_C.TabIndex = 13
        '
        'uccNonTax_PersInjury_NC
        '
        Me.uccNonTax_PersInjury_NC.BackColor = System.Drawing.Color.Transparent
        Me.uccNonTax_PersInjury_NC.Location = New System.Drawing.Point(613, 304)
        Me.uccNonTax_PersInjury_NC.Name = "uccNonTax_PersInjury_NC"
        Me.uccNonTax_PersInjury_NC.ShowCalc = True
        Me.uccNonTax_PersInjury_NC.ShowHelp = True
        Me.uccNonTax_PersInjury_NC.Size = New System.Drawing.Size(128, 32)
        Me.uccNonTax_PersInjury_NC.TabIndex = 42
        '
        'uccNonTax_ChildSup_C
        '
        Me.uccNonTax_ChildSup_C.BackColor = System.Drawing.Color.Transparent
        Me.uccNonTax_ChildSup_C.Location = New System.Drawing.Point(445, 65)
        Me.uccNonTax_ChildSup_C.Name = "uccNonTax_ChildSup_C"
        Me.uccNonTax_ChildSup_C.ShowCalc = True
        Me.uccNonTax_ChildSup_C.ShowHelp = True
        Me.uccNonTax_ChildSup_C.Size = New System.Drawing.Size(128, 32)
        Me.uccNonTax_ChildSup_C.TabIndex = 5
        '
        'uccNonTax_FedEmpComp_NC
        '
        Me.uccNonTax_FedEmpComp_NC.BackColor = System.Drawing.Color.Transparent
        Me.uccNonTax_FedEmpComp_NC.Location = New System.Drawing.Point(613, 95)
        Me.uccNonTax_FedEmpComp_NC.Name = "uccNonTax_FedEmpComp_NC"
        Me.uccNonTax_FedEmpComp_NC.ShowCalc = True
        Me.uccNonTax_FedEmpComp_NC.ShowHelp = True
        Me.uccNonTax_FedEmpComp_NC.Size = New System.Drawing.Size(128, 32)
        Me.uccNonTax_FedEmpComp_NC.TabIndex = 35
        '
        'uccNonTax_CasualtyIns_C
        '
        Me.uccNonTax_CasualtyIns_C.BackColor = System.Drawing.Color.Transparent
        Me.uccNonTax_CasualtyIns_C.Location = New System.Drawing.Point(445, 395)
        Me.uccNonTax_CasualtyIns_C.Name = "uccNonTax_CasualtyIns_C"
        Me.uccNonTax_CasualtyIns_C.ShowCalc = True
        Me.uccNonTax_CasualtyIns_C.ShowHelp = True
        Me.uccNonTax_CasualtyIns_C.Size = New System.Drawing.Size(128, 32)
        Me.uccNonTax_CasualtyIns_C.TabIndex = 27
        '
        'uccNonTax_Bonds_NC
        '
        Me.uccNonTax_Bonds_NC.BackColor = System.Drawing.Color.Transparent
        Me.uccNonTax_Bonds_NC.Location = New System.Drawing.Point(613, 425)
        Me.uccNonTax_Bonds_NC.Name = "uccNonTax_Bonds_NC"
        Me.uccNonTax_Bonds_NC.ShowCalc = True
        Me.uccNonTax_Bonds_NC.ShowHelp = True
        Me.uccNonTax_Bonds_NC.Size = New System.Drawing.Size(128, 32)
        Me.uccNonTax_Bonds_NC.TabIndex = 46
        '
        'uccNonTax_ScholarshipGrants_NC
        '
        Me.uccNonTax_ScholarshipGrants_NC.BackColor = System.Drawing.Color.Transparent
        Me.uccNonTax_ScholarshipGrants_NC.Location = New System.Drawing.Point(613, 155)
        Me.uccNonTax_ScholarshipGrants_NC.Name = "uccNonTax_ScholarshipGrants_NC"
        Me.uccNonTax_ScholarshipGrants_NC.ShowCalc = True
        Me.uccNonTax_ScholarshipGrants_NC.ShowHelp = True
        Me.uccNonTax_ScholarshipGrants_NC.Size = New System.Drawing.Size(128, 32)
        Me.uccNonTax_ScholarshipGrants_NC.TabIndex = 37
        '
        'uccNonTax_WorkersComp_NC
        '
        Me.uccNonTax_WorkersComp_NC.BackColor = System.Drawing.Color.Transparent
        Me.uccNonTax_WorkersComp_NC.Location = New System.Drawing.Point(613, 215)
        Me.uccNonTax_WorkersComp_NC.Name = "uccNonTax_WorkersComp_NC"
        Me.uccNonTax_WorkersComp_NC.ShowCalc = True
        Me.uccNonTax_WorkersComp_NC.ShowHelp = True
        Me.uccNonTax_WorkersComp_NC.Size = New System.Drawing.Size(128, 32)
        Me.uccNonTax_WorkersComp_NC.TabIndex = 39
        '
        'uccNonTax_IncomeTaxCredits_NC
        '
        Me.uccNonTax_IncomeTaxCredits_NC.BackColor = System.Drawing.Color.Transparent
        Me.uccNonTax_IncomeTaxCredits_NC.Location = New System.Drawing.Point(613, 365)
        Me.uccNonTax_IncomeTaxCredits_NC.Name = "uccNonTax_IncomeTaxCredits_NC"
        Me.uccNonTax_IncomeTaxCredits_NC.ShowCalc = True
        Me.uccNonTax_IncomeTaxCredits_NC.ShowHelp = True
        Me.uccNonTax_IncomeTaxCredits_NC.Size = New System.Drawing.Size(128, 32)
        Me.uccNonTax_IncomeTaxCredits_NC.TabIndex = 44
        '
        'uccNonTax_WorkersComp_C
        '
        Me.uccNonTax_WorkersComp_C.BackColor = System.Drawing.Color.Transparent
        Me.uccNonTax_WorkersComp_C.Location = New System.Drawing.Point(445, 215)
        Me.uccNonTax_WorkersComp_C.Name = "uccNonTax_WorkersComp_C"
        Me.uccNonTax_WorkersComp_C.ShowCalc = True
        Me.uccNonTax_WorkersComp_C.ShowHelp = True
        Me.uccNonTax_WorkersComp_C.Size = New System.Drawing.Size(128, 32)
        Me.uccNonTax_WorkersComp_C.TabIndex = 15
        '
        'uccNonTax_FedEmpComp_C
        '
        Me.uccNonTax_FedEmpComp_C.BackColor = System.Drawing.Color.Transparent
        Me.uccNonTax_FedEmpComp_C.Location = New System.Drawing.Point(445, 95)
        Me.uccNonTax_FedEmpComp_C.Name = "uccNonTax_FedEmpComp_C"
        Me.uccNonTax_FedEmpComp_C.ShowCalc = True
        Me.uccNonTax_FedEmpComp_C.ShowHelp = True
        Me.uccNonTax_FedEmpComp_C.Size = New System.Drawing.Size(128, 32)
        Me.uccNonTax_FedEmpComp_C.TabIndex = 7
        '
        'uccNonTax_Bonds_C
        '
        Me.uccNonTax_Bonds_C.BackColor = System.Drawing.Color.Transparent
        Me.uccNonTax_Bonds_C.Location = New System.Drawing.Point(445, 425)
        Me.uccNonTax_Bonds_C.Name = "uccNonTax_Bonds_C"
        Me.uccNonTax_Bonds_C.ShowCalc = True
        Me.uccNonTax_Bonds_C.ShowHelp = True
        Me.uccNonTax_Bonds_C.Size = New System.Drawing.Size(128, 32)
        Me.uccNonTax_Bonds_C.TabIndex = 29
        '
        'uccNonTax_ChildSup_NC
        '
        Me.uccNonTax_ChildSup_NC.BackColor = System.Drawing.Color.Transparent
        Me.uccNonTax_ChildSup_NC.Location = New System.Drawing.Point(613, 65)
        Me.uccNonTax_ChildSup_NC.Name = "uccNonTax_ChildSup_NC"
        Me.uccNonTax_ChildSup_NC.ShowCalc = True
        Me.uccNonTax_ChildSup_NC.ShowHelp = True
        Me.uccNonTax_ChildSup_NC.Size = New System.Drawing.Size(128, 32)
        Me.uccNonTax_ChildSup_NC.TabIndex = 34
        '
        'uccNonTax_PersInjury_C
        '
        Me.uccNonTax_PersInjury_C.BackColor = System.Drawing.Color.Transparent
        Me.uccNonTax_PersInjury_C.Location = New System.Drawing.Point(445, 304)
        Me.uccNonTax_PersInjury_C.Name = "uccNonTax_PersInjury_C"
        Me.uccNonTax_PersInjury_C.ShowCalc = True
        Me.uccNonTax_PersInjury_C.ShowHelp = True
        Me.uccNonTax_PersInjury_C.Size = New System.Drawing.Size(128, 32)
        Me.uccNonTax_PersInjury_C.TabIndex = 21
        '
        'uccNonTax_RetPlans_C
        '
        Me.uccNonTax_RetPlans_C.BackColor = System.Drawing.Color.Transparent
        Me.uccNonTax_RetPlans_C.Location = New System.Drawing.Point(445, 274)
        Me.uccNonTax_RetPlans_C.Name = "uccNonTax_RetPlans_C"
        Me.uccNonTax_RetPlans_C.ShowCalc = True
        Me.uccNonTax_RetPlans_C.ShowHelp = True
        Me.uccNonTax_RetPlans_C.Size = New System.Drawing.Size(128, 32)
        Me.uccNonTax_RetPlans_C.TabIndex = 19
        '
        'uccNonTax_CasualtyIns_NC
        '
        Me.uccNonTax_CasualtyIns_NC.BackColor = System.Drawing.Color.Transparent
        Me.uccNonTax_CasualtyIns_NC.Location = New System.Drawing.Point(613, 395)
        Me.uccNonTax_CasualtyIns_NC.Name = "uccNonTax_CasualtyIns_NC"
        Me.uccNonTax_CasualtyIns_NC.ShowCalc = True
        Me.uccNonTax_CasualtyIns_NC.ShowHelp = True
        Me.uccNonTax_CasualtyIns_NC.Size = New System.Drawing.Size(128, 32)
        Me.uccNonTax_CasualtyIns_NC.TabIndex = 45
        '
        'uccNonTax_BlackLung_NC
        '
        Me.uccNonTax_BlackLung_NC.BackColor = System.Drawing.Color.Transparent
        Me.uccNonTax_BlackLung_NC.Location = New System.Drawing.Point(613, 35)
        Me.uccNonTax_BlackLung_NC.Name = "uccNonTax_BlackLung_NC"
        Me.uccNonTax_BlackLung_NC.ShowCalc = True
        Me.uccNonTax_BlackLung_NC.ShowHelp = True
        Me.uccNonTax_BlackLung_NC.Size = New System.Drawing.Size(128, 32)
        Me.uccNonTax_BlackLung_NC.TabIndex = 33
        '
        'uccNonTax_VeteransBenefits_NC
        '
        Me.uccNonTax_VeteransBenefits_NC.BackColor = System.Drawing.Color.Transparent
        Me.uccNonTax_VeteransBenefits_NC.Location = New System.Drawing.Point(613, 185)
        Me.uccNonTax_VeteransBenefits_NC.Name = "uccNonTax_VeteransBenefits_NC"
        Me.uccNonTax_VeteransBenefits_NC.ShowCalc = True
        Me.uccNonTax_VeteransBenefits_NC.ShowHelp = True
        Me.uccNonTax_VeteransBenefits_NC.Size = New System.Drawing.Size(128, 32)
        Me.uccNonTax_VeteransBenefits_NC.TabIndex = 38
        '
        'uccNonTax_LifeInsProceeds_C
        '
        Me.uccNonTax_LifeInsProceeds_C.BackColor = System.Drawing.Color.Transparent
        Me.uccNonTax_LifeInsProceeds_C.Location = New System.Drawing.Point(445, 245)
        Me.uccNonTax_LifeInsProceeds_C.Name = "uccNonTax_LifeInsProceeds_C"
        Me.uccNonTax_LifeInsProceeds_C.ShowCalc = True
        Me.uccNonTax_LifeInsProceeds_C.ShowHelp = True
        Me.uccNonTax_LifeInsProceeds_C.Size = New System.Drawing.Size(128, 32)
        Me.uccNonTax_LifeInsProceeds_C.TabIndex = 17
        '
        'uccNonTax_DisabilityGrants_C
        '
        Me.uccNonTax_DisabilityGrants_C.BackColor = System.Drawing.Color.Transparent
        Me.uccNonTax_DisabilityGrants_C.Location = New System.Drawing.Point(445, 335)
        Me.uccNonTax_DisabilityGrants_C.Name = "uccNonTax_DisabilityGrants_C"
        Me.uccNonTax_DisabilityGrants_C.ShowCalc = True
        Me.uccNonTax_DisabilityGrants_C.ShowHelp = True
        Me.uccNonTax_DisabilityGrants_C.Size = New System.Drawing.Size(128, 32)
        Me.uccNonTax_DisabilityGrants_C.TabIndex = 23
        '
        'uccNonTax_AllOtherIncome_C
        '
        Me.uccNonTax_AllOtherIncome_C.BackColor = System.Drawing.Color.Transparent
        Me.uccNonTax_AllOtherIncome_C.Location = New System.Drawing.Point(445, 455)
        Me.uccNonTax_AllOtherIncome_C.Name = "uccNonTax_AllOtherIncome_C"
        Me.uccNonTax_AllOtherIncome_C.ShowCalc = True
        Me.uccNonTax_AllOtherIncome_C.ShowHelp = True
        Me.uccNonTax_AllOtherIncome_C.Size = New System.Drawing.Size(128, 32)
        Me.uccNonTax_AllOtherIncome_C.TabIndex = 31
        '
        'uccNonTax_IntOnObligation_C
        '
        Me.uccNonTax_IntOnObligation_C.BackColor = System.Drawing.Color.Transparent
        Me.uccNonTax_IntOnObligation_C.Location = New System.Drawing.Point(445, 125)
        Me.uccNonTax_IntOnObligation_C.Name = "uccNonTax_IntOnObligation_C"
        Me.uccNonTax_IntOnObligation_C.ShowCalc = True
        Me.uccNonTax_IntOnObligation_C.ShowHelp = True
        Me.uccNonTax_IntOnObligation_C.Size = New System.Drawing.Size(128, 32)
        Me.uccNonTax_IntOnObligation_C.TabIndex = 9
        '
        'NonTaxableIncome
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(96.0!, 96.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Dpi
        Me.AutoScroll = True
        Me.BackColor = System.Drawing.Color.Transparent
        Me.Controls.Add(Me.pnlNonTaxableIncome)
        Me.Name = "NonTaxableIncome"
        Me.Size = New System.Drawing.Size(780, 497)
        Me.pnlNonTaxableIncome.ResumeLayout(False)
        Me.pnlNonTaxableIncome.PerformLayout()
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents uccNonTax_RetPlans_NC As CISCalcAmountCtl.ucCalcAmount
    Friend WithEvents uccNonTax_DisabilityGrants_NC As CISCalcAmountCtl.ucCalcAmount
    Friend WithEvents uccNonTax_IntOnObligation_NC As CISCalcAmountCtl.ucCalcAmount
    Friend WithEvents Label34 As System.Windows.Forms.Label
    Friend WithEvents Label35 As System.Windows.Forms.Label
    Friend WithEvents Label36 As System.Windows.Forms.Label
    Friend WithEvents uccNonTax_AllOtherIncome_NC As CISCalcAmountCtl.ucCalcAmount
    Friend WithEvents uccNonTax_LifeInsProceeds_NC As CISCalcAmountCtl.ucCalcAmount
    Friend WithEvents Label37 As System.Windows.Forms.Label
    Friend WithEvents Label38 As System.Windows.Forms.Label
    Friend WithEvents uccNonTax_PersInjury_NC As CISCalcAmountCtl.ucCalcAmount
    Friend WithEvents uccNonTax_FedEmpComp_NC As CISCalcAmountCtl.ucCalcAmount
    Friend WithEvents uccNonTax_Bonds_NC As CISCalcAmountCtl.ucCalcAmount
    Friend WithEvents uccNonTax_WorkersComp_NC As CISCalcAmountCtl.ucCalcAmount
    Friend WithEvents Label39 As System.Windows.Forms.Label
    Friend WithEvents Label40 As System.Windows.Forms.Label
    Friend WithEvents Label41 As System.Windows.Forms.Label
    Friend WithEvents Label43 As System.Windows.Forms.Label
    Friend WithEvents uccNonTax_ChildSup_NC As CISCalcAmountCtl.ucCalcAmount
    Friend WithEvents uccNonTax_RetPlans_C As CISCalcAmountCtl.ucCalcAmount
    Friend WithEvents Label44 As System.Windows.Forms.Label
    Friend WithEvents uccNonTax_CasualtyIns_NC As CISCalcAmountCtl.ucCalcAmount
    Friend WithEvents uccNonTax_VeteransBenefits_NC As CISCalcAmountCtl.ucCalcAmount
    Friend WithEvents uccNonTax_DisabilityGrants_C As CISCalcAmountCtl.ucCalcAmount
    Friend WithEvents uccNonTax_IntOnObligation_C As CISCalcAmountCtl.ucCalcAmount
    Friend WithEvents uccNonTax_AllOtherIncome_C As CISCalcAmountCtl.ucCalcAmount
    Friend WithEvents uccNonTax_LifeInsProceeds_C As CISCalcAmountCtl.ucCalcAmount
    Friend WithEvents uccNonTax_BlackLung_NC As CISCalcAmountCtl.ucCalcAmount
    Friend WithEvents Label45 As System.Windows.Forms.Label
    Friend WithEvents Label46 As System.Windows.Forms.Label
    Friend WithEvents uccNonTax_PersInjury_C As CISCalcAmountCtl.ucCalcAmount
    Friend WithEvents uccNonTax_Bonds_C As CISCalcAmountCtl.ucCalcAmount
    Friend WithEvents uccNonTax_FedEmpComp_C As CISCalcAmountCtl.ucCalcAmount
    Friend WithEvents uccNonTax_WorkersComp_C As CISCalcAmountCtl.ucCalcAmount
    Friend WithEvents uccNonTax_IncomeTaxCredits_NC As CISCalcAmountCtl.ucCalcAmount
    Friend WithEvents Label47 As System.Windows.Forms.Label
    Friend WithEvents uccNonTax_ScholarshipGrants_NC As CISCalcAmountCtl.ucCalcAmount
    Friend WithEvents uccNonTax_CasualtyIns_C As CISCalcAmountCtl.ucCalcAmount
    Friend WithEvents uccNonTax_ChildSup_C As CISCalcAmountCtl.ucCalcAmount
    Friend WithEvents uccNonTax_VeteransBenefits_C As CISCalcAmountCtl.ucCalcAmount
    Friend WithEvents Label48 As System.Windows.Forms.Label
    Friend WithEvents uccNonTax_Accident_NC As CISCalcAmountCtl.ucCalcAmount
    Friend WithEvents Label49 As System.Windows.Forms.Label
    Friend WithEvents uccNonTax_IncomeTaxCredits_C As CISCalcAmountCtl.ucCalcAmount
    Friend WithEvents uccNonTax_BlackLung_C As CISCalcAmountCtl.ucCalcAmount
    Friend WithEvents uccNonTax_ScholarshipGrants_C As CISCalcAmountCtl.ucCalcAmount
    Friend WithEvents Label50 As System.Windows.Forms.Label
    Friend WithEvents uccNonTax_Accident_C As CISCalcAmountCtl.ucCalcAmount
    Friend WithEvents pnlNonTaxableIncome As System.Windows.Forms.Panel

End Class
End Namespace
