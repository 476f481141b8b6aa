Namespace Controls
<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class TaxableIncome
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
        Me.grpFedIncome = New System.Windows.Forms.GroupBox
        Me.uccFed_AllOtherIncome_NC = New CISCalcAmountCtl.ucCalcAmount
        Me.Label32 = New System.Windows.Forms.Label
        Me.uccFed_WorkersComp_NC = New CISCalcAmountCtl.ucCalcAmount
        Me.Label1 = New System.Windows.Forms.Label
        Me.uccFed_UnEmploymentComp_NC = New CISCalcAmountCtl.ucCalcAmount
        Me.Label31 = New System.Windows.Forms.Label
        Me.uccFed_RailroadBenefits_NC = New CISCalcAmountCtl.ucCalcAmount
        Me.Label28 = New System.Windows.Forms.Label
        Me.uccFed_AllOtherIncome_C = New CISCalcAmountCtl.ucCalcAmount
        Me.uccFed_WorkersComp_C = New CISCalcAmountCtl.ucCalcAmount
        Me.uccFed_SocialSecDisability_NC = New CISCalcAmountCtl.ucCalcAmount
        Me.uccFed_UnEmploymentComp_C = New CISCalcAmountCtl.ucCalcAmount
        Me.Label29 = New System.Windows.Forms.Label
        Me.uccFed_RailroadBenefits_C = New CISCalcAmountCtl.ucCalcAmount
        Me.uccFed_SocialSecRetirement_NC = New CISCalcAmountCtl.ucCalcAmount
        Me.uccFed_SocialSecDisability_C = New CISCalcAmountCtl.ucCalcAmount
        Me.Label30 = New System.Windows.Forms.Label
        Me.uccFed_SocialSecRetirement_C = New CISCalcAmountCtl.ucCalcAmount
        Me.grpFicaIncome = New System.Windows.Forms.GroupBox
        Me.btnIncomeImportFromCIS = New System.Windows.Forms.Button
        Me.uccFica_ImputedIncome_NC = New CISCalcAmountCtl.ucCalcAmount
        Me.Label8 = New System.Windows.Forms.Label
        Me.uccFica_Overtime_NC = New CISCalcAmountCtl.ucCalcAmount
        Me.Label6 = New System.Windows.Forms.Label
        Me.uccFica_Bonuses_NC = New CISCalcAmountCtl.ucCalcAmount
        Me.Label5 = New System.Windows.Forms.Label
        Me.uccFica_ImputedIncome_C = New CISCalcAmountCtl.ucCalcAmount
        Me.uccFica_Business_NC = New CISCalcAmountCtl.ucCalcAmount
        Me.uccFica_Overtime_C = New CISCalcAmountCtl.ucCalcAmount
        Me.Label4 = New System.Windows.Forms.Label
        Me.uccFica_Bonuses_C = New CISCalcAmountCtl.ucCalcAmount
        Me.uccFica_Salaries_NC = New CISCalcAmountCtl.ucCalcAmount
        Me.uccFica_Business_C = New CISCalcAmountCtl.ucCalcAmount
        Me.Label3 = New System.Windows.Forms.Label
        Me.uccFica_Salaries_C = New CISCalcAmountCtl.ucCalcAmount
        Me.Panel1 = New System.Windows.Forms.Panel
        Me.grpNJIncome = New System.Windows.Forms.GroupBox
        Me.uccNJ_AllOtherTaxableIncome_NC = New CISCalcAmountCtl.ucCalcAmount
        Me.uccNJ_DisabilityGrants_NC = New CISCalcAmountCtl.ucCalcAmount
        Me.uccNJ_NetGambling_NC = New CISCalcAmountCtl.ucCalcAmount
        Me.uccNJ_Annuities_NC = New CISCalcAmountCtl.ucCalcAmount
        Me.Label25 = New System.Windows.Forms.Label
        Me.Label18 = New System.Windows.Forms.Label
        Me.Label24 = New System.Windows.Forms.Label
        Me.Label9 = New System.Windows.Forms.Label
        Me.uccNJ_InKindBenefits_NC = New CISCalcAmountCtl.ucCalcAmount
        Me.uccNJ_DecedentInt_NC = New CISCalcAmountCtl.ucCalcAmount
        Me.Label23 = New System.Windows.Forms.Label
        Me.Label17 = New System.Windows.Forms.Label
        Me.uccNJ_ProfitSharing_NC = New CISCalcAmountCtl.ucCalcAmount
        Me.uccNJ_CashPayments_NC = New CISCalcAmountCtl.ucCalcAmount
        Me.uccNJ_PersonalInjury_NC = New CISCalcAmountCtl.ucCalcAmount
        Me.Label22 = New System.Windows.Forms.Label
        Me.Label21 = New System.Windows.Forms.Label
        Me.Label16 = New System.Windows.Forms.Label
        Me.uccNJ_Rents_NC = New CISCalcAmountCtl.ucCalcAmount
        Me.uccNJ_AllOtherTaxableIncome_C = New CISCalcAmountCtl.ucCalcAmount
        Me.uccNJ_DisabilityGrants_C = New CISCalcAmountCtl.ucCalcAmount
        Me.Label11 = New System.Windows.Forms.Label
        Me.uccNJ_IncomeTaxCredits_NC = New CISCalcAmountCtl.ucCalcAmount
        Me.uccNJ_RetirementPlans_NC = New CISCalcAmountCtl.ucCalcAmount
        Me.uccNJ_NetGambling_C = New CISCalcAmountCtl.ucCalcAmount
        Me.uccNJ_Annuities_C = New CISCalcAmountCtl.ucCalcAmount
        Me.uccNJ_InKindBenefits_C = New CISCalcAmountCtl.ucCalcAmount
        Me.uccNJ_DecedentInt_C = New CISCalcAmountCtl.ucCalcAmount
        Me.uccNJ_Interests_NC = New CISCalcAmountCtl.ucCalcAmount
        Me.Label20 = New System.Windows.Forms.Label
        Me.Label15 = New System.Windows.Forms.Label
        Me.uccNJ_ProfitSharing_C = New CISCalcAmountCtl.ucCalcAmount
        Me.uccNJ_CashPayments_C = New CISCalcAmountCtl.ucCalcAmount
        Me.uccNJ_PersonalInjury_C = New CISCalcAmountCtl.ucCalcAmount
        Me.uccNJ_CapitalAssets_NC = New CISCalcAmountCtl.ucCalcAmount
        Me.Label12 = New System.Windows.Forms.Label
        Me.uccNJ_LifeIns_NC = New CISCalcAmountCtl.ucCalcAmount
        Me.uccNJ_IncomeTaxCredits_C = New CISCalcAmountCtl.ucCalcAmount
        Me.uccNJ_Rents_C = New CISCalcAmountCtl.ucCalcAmount
        Me.uccNJ_RetirementPlans_C = New CISCalcAmountCtl.ucCalcAmount
        Me.Label19 = New System.Windows.Forms.Label
        Me.uccNJ_PropertyGains_NC = New CISCalcAmountCtl.ucCalcAmount
        Me.Label14 = New System.Windows.Forms.Label
        Me.uccNJ_CapitalAssets_C = New CISCalcAmountCtl.ucCalcAmount
        Me.uccNJ_Interests_C = New CISCalcAmountCtl.ucCalcAmount
        Me.uccNJ_LifeIns_C = New CISCalcAmountCtl.ucCalcAmount
        Me.Label13 = New System.Windows.Forms.Label
        Me.uccNJ_PropertyGains_C = New CISCalcAmountCtl.ucCalcAmount
        Me.grpFedIncome.SuspendLayout()
        Me.grpFicaIncome.SuspendLayout()
        Me.Panel1.SuspendLayout()
        Me.grpNJIncome.SuspendLayout()
        Me.SuspendLayout()
        '
        'grpFedIncome
        '
        Me.grpFedIncome.Controls.Add(Me.uccFed_AllOtherIncome_NC)
        Me.grpFedIncome.Controls.Add(Me.Label32)
        Me.grpFedIncome.Controls.Add(Me.uccFed_WorkersComp_NC)
        Me.grpFedIncome.Controls.Add(Me.Label1)
        Me.grpFedIncome.Controls.Add(Me.uccFed_UnEmploymentComp_NC)
        Me.grpFedIncome.Controls.Add(Me.Label31)
        Me.grpFedIncome.Controls.Add(Me.uccFed_RailroadBenefits_NC)
        Me.grpFedIncome.Controls.Add(Me.Label28)
        Me.grpFedIncome.Controls.Add(Me.uccFed_AllOtherIncome_C)
        Me.grpFedIncome.Controls.Add(Me.uccFed_WorkersComp_C)
        Me.grpFedIncome.Controls.Add(Me.uccFed_SocialSecDisability_NC)
        Me.grpFedIncome.Controls.Add(Me.uccFed_UnEmploymentComp_C)
        Me.grpFedIncome.Controls.Add(Me.Label29)
        Me.grpFedIncome.Controls.Add(Me.uccFed_RailroadBenefits_C)
        Me.grpFedIncome.Controls.Add(Me.uccFed_SocialSecRetirement_NC)
        Me.grpFedIncome.Controls.Add(Me.uccFed_SocialSecDisability_C)
        Me.grpFedIncome.Controls.Add(Me.Label30)
        Me.grpFedIncome.Controls.Add(Me.uccFed_SocialSecRetirement_C)
        Me.grpFedIncome.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.grpFedIncome.Location = New System.Drawing.Point(3, 653)
        Me.grpFedIncome.Name = "grpFedIncome"
        Me.grpFedIncome.Size = New System.Drawing.Size(740, 190)
        Me.grpFedIncome.TabIndex = 2
        Me.grpFedIncome.TabStop = False
        Me.grpFedIncome.Text = "FED Only Tax"
        '
        'uccFed_AllOtherIncome_NC
        '
        Me.uccFed_AllOtherIncome_NC.BackColor = System.Drawing.Color.Transparent
        Me.uccFed_AllOtherIncome_NC.Location = New System.Drawing.Point(611, 158)
        Me.uccFed_AllOtherIncome_NC.Name = "uccFed_AllOtherIncome_NC"
        Me.uccFed_AllOtherIncome_NC.ShowCalc = True
        Me.uccFed_AllOtherIncome_NC.ShowHelp = True
        Me.uccFed_AllOtherIncome_NC.Size = New System.Drawing.Size(128, 32)
        Me.uccFed_AllOtherIncome_NC.TabIndex = 17
        '
        'Label32
        '
        Me.Label32.AutoSize = True
        Me.Label32.Location = New System.Drawing.Point(7, 166)
        Me.Label32.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label32.Name = "Label32"
        Me.Label32.Size = New System.Drawing.Size(201, 15)
        Me.Label32.TabIndex = 10
        Me.Label32.Text = "All Other Income not Taxable in NJ"
        '
        'uccFed_WorkersComp_NC
        '
        Me.uccFed_WorkersComp_NC.BackColor = System.Drawing.Color.Transparent
        Me.uccFed_WorkersComp_NC.Location = New System.Drawing.Point(611, 128)
        Me.uccFed_WorkersComp_NC.Name = "uccFed_WorkersComp_NC"
        Me.uccFed_WorkersComp_NC.ShowCalc = True
        Me.uccFed_WorkersComp_NC.ShowHelp = True
        Me.uccFed_WorkersComp_NC.Size = New System.Drawing.Size(128, 32)
        Me.uccFed_WorkersComp_NC.TabIndex = 16
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.Location = New System.Drawing.Point(7, 136)
        Me.Label1.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(193, 15)
        Me.Label1.TabIndex = 8
        Me.Label1.Text = "Taxable Worker's Compensation"
        '
        'uccFed_UnEmploymentComp_NC
        '
        Me.uccFed_UnEmploymentComp_NC.BackColor = System.Drawing.Color.Transparent
        Me.uccFed_UnEmploymentComp_NC.Location = New System.Drawing.Point(611, 98)
        Me.uccFed_UnEmploymentComp_NC.Name = "uccFed_UnEmploymentComp_NC"
        Me.uccFed_UnEmploymentComp_NC.ShowCalc = True
        Me.uccFed_UnEmploymentComp_NC.ShowHelp = True
        Me.uccFed_UnEmploymentComp_NC.Size = New System.Drawing.Size(128, 32)
        Me.uccFed_UnEmploymentComp_NC.TabIndex = 15
        '
        'Label31
        '
        Me.Label31.AutoSize = True
        Me.Label31.Location = New System.Drawing.Point(7, 106)
        Me.Label31.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label31.Name = "Label31"
        Me.Label31.Size = New System.Drawing.Size(177, 15)
        Me.Label31.TabIndex = 6
        Me.Label31.Text = "Unemployment Compensation"
        '
        'uccFed_RailroadBenefits_NC
        '
        Me.uccFed_RailroadBenefits_NC.BackColor = System.Drawing.Color.Transparent
        Me.uccFed_RailroadBenefits_NC.Location = New System.Drawing.Point(611, 68)
        Me.uccFed_RailroadBenefits_NC.Name = "uccFed_RailroadBenefits_NC"
        Me.uccFed_RailroadBenefits_NC.ShowCalc = True
        Me.uccFed_RailroadBenefits_NC.ShowHelp = True
        Me.uccFed_RailroadBenefits_NC.Size = New System.Drawing.Size(128, 32)
        Me.uccFed_RailroadBenefits_NC.TabIndex = 14
        '
        'Label28
        '
        Me.Label28.AutoSize = True
        Me.Label28.Location = New System.Drawing.Point(7, 76)
        Me.Label28.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label28.Name = "Label28"
        Me.Label28.Size = New System.Drawing.Size(170, 15)
        Me.Label28.TabIndex = 4
        Me.Label28.Text = "Railroad Retirement Benefits"
        '
        'uccFed_AllOtherIncome_C
        '
        Me.uccFed_AllOtherIncome_C.BackColor = System.Drawing.Color.Transparent
        Me.uccFed_AllOtherIncome_C.Location = New System.Drawing.Point(443, 158)
        Me.uccFed_AllOtherIncome_C.Name = "uccFed_AllOtherIncome_C"
        Me.uccFed_AllOtherIncome_C.ShowCalc = True
        Me.uccFed_AllOtherIncome_C.ShowHelp = True
        Me.uccFed_AllOtherIncome_C.Size = New System.Drawing.Size(128, 32)
        Me.uccFed_AllOtherIncome_C.TabIndex = 11
        '
        'uccFed_WorkersComp_C
        '
        Me.uccFed_WorkersComp_C.BackColor = System.Drawing.Color.Transparent
        Me.uccFed_WorkersComp_C.Location = New System.Drawing.Point(443, 128)
        Me.uccFed_WorkersComp_C.Name = "uccFed_WorkersComp_C"
        Me.uccFed_WorkersComp_C.ShowCalc = True
        Me.uccFed_WorkersComp_C.ShowHelp = True
        Me.uccFed_WorkersComp_C.Size = New System.Drawing.Size(128, 32)
        Me.uccFed_WorkersComp_C.TabIndex = 9
        '
        'uccFed_SocialSecDisability_NC
        '
        Me.uccFed_SocialSecDisability_NC.BackColor = System.Drawing.Color.Transparent
        Me.uccFed_SocialSecDisability_NC.Location = New System.Drawing.Point(611, 39)
        Me.uccFed_SocialSecDisability_NC.Name = "uccFed_SocialSecDisability_NC"
        Me.uccFed_SocialSecDisability_NC.ShowCalc = True
        Me.uccFed_SocialSecDisability_NC.ShowHelp = True
        Me.uccFed_SocialSecDisability_NC.Size = New System.Drawing.Size(128, 32)
        Me.uccFed_SocialSecDisability_NC.TabIndex = 13
        '
        'uccFed_UnEmploymentComp_C
        '
        Me.uccFed_UnEmploymentComp_C.BackColor = System.Drawing.Color.Transparent
        Me.uccFed_UnEmploymentComp_C.Location = New System.Drawing.Point(443, 98)
        Me.uccFed_UnEmploymentComp_C.Name = "uccFed_UnEmploymentComp_C"
        Me.uccFed_UnEmploymentComp_C.ShowCalc = True
        Me.uccFed_UnEmploymentComp_C.ShowHelp = True
        Me.uccFed_UnEmploymentComp_C.Size = New System.Drawing.Size(128, 32)
        Me.uccFed_UnEmploymentComp_C.TabIndex = 7
        '
        'Label29
        '
        Me.Label29.AutoSize = True
        Me.Label29.Location = New System.Drawing.Point(7, 47)
        Me.Label29.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label29.Name = "Label29"
        Me.Label29.Size = New System.Drawing.Size(146, 15)
        Me.Label29.TabIndex = 2
        Me.Label29.Text = "Social Security Disability"
        '
        'uccFed_RailroadBenefits_C
        '
        Me.uccFed_RailroadBenefits_C.BackColor = System.Drawing.Color.Transparent
        Me.uccFed_RailroadBenefits_C.Location = New System.Drawing.Point(443, 68)
        Me.uccFed_RailroadBenefits_C.Name = "uccFed_RailroadBenefits_C"
        Me.uccFed_RailroadBenefits_C.ShowCalc = True
        Me.uccFed_RailroadBenefits_C.ShowHelp = True
        Me.uccFed_RailroadBenefits_C.Size = New System.Drawing.Size(128, 32)
        Me.uccFed_RailroadBenefits_C.TabIndex = 5
        '
        'uccFed_SocialSecRetirement_NC
        '
        Me.uccFed_SocialSecRetirement_NC.BackColor = System.Drawing.Color.Transparent
        Me.uccFed_SocialSecRetirement_NC.Location = New System.Drawing.Point(611, 10)
        Me.uccFed_SocialSecRetirement_NC.Name = "uccFed_SocialSecRetirement_NC"
        Me.uccFed_SocialSecRetirement_NC.ShowCalc = True
        Me.uccFed_SocialSecRetirement_NC.ShowHelp = True
        Me.uccFed_SocialSecRetirement_NC.Size = New System.Drawing.Size(128, 32)
        Me.uccFed_SocialSecRetirement_NC.TabIndex = 12
        '
        'uccFed_SocialSecDisability_C
        '
        Me.uccFed_SocialSecDisability_C.BackColor = System.Drawing.Color.Transparent
        Me.uccFed_SocialSecDisability_C.Location = New System.Drawing.Point(443, 39)
        Me.uccFed_SocialSecDisability_C.Name = "uccFed_SocialSecDisability_C"
        Me.uccFed_SocialSecDisability_C.ShowCalc = True
        Me.uccFed_SocialSecDisability_C.ShowHelp = True
        Me.uccFed_SocialSecDisability_C.Size = New System.Drawing.Size(128, 32)
        Me.uccFed_SocialSecDisability_C.TabIndex = 3
        '
        'Label30
        '
        Me.Label30.AutoSize = True
        Me.Label30.Location = New System.Drawing.Point(7, 18)
        Me.Label30.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label30.Name = "Label30"
        Me.Label30.Size = New System.Drawing.Size(158, 15)
        Me.Label30.TabIndex = 0
        Me.Label30.Text = "Social Security Retirement"
        '
        'uccFed_SocialSecRetirement_C
        '
        Me.uccFed_SocialSecRetirement_C.BackColor = System.Drawing.Color.Transparent
        Me.uccFed_SocialSecRetirement_C.Location = New System.Drawing.Point(443, 10)
        Me.uccFed_SocialSecRetirement_C.Name = "uccFed_SocialSecRetirement_C"
        Me.uccFed_SocialSecRetirement_C.ShowCalc = True
        Me.uccFed_SocialSecRetirement_C.ShowHelp = True
        Me.uccFed_SocialSecRetirement_C.Size = New System.Drawing.Size(128, 32)
        Me.uccFed_SocialSecRetirement_C.TabIndex = 1
        '
        'grpFicaIncome
        '
        Me.grpFicaIncome.Controls.Add(Me.btnIncomeImportFromCIS)
        Me.grpFicaIncome.Controls.Add(Me.uccFica_ImputedIncome_NC)
        Me.grpFicaIncome.Controls.Add(Me.Label8)
        Me.grpFicaIncome.Controls.Add(Me.uccFica_Overtime_NC)
        Me.grpFicaIncome.Controls.Add(Me.Label6)
        Me.grpFicaIncome.Controls.Add(Me.uccFica_Bonuses_NC)
        Me.grpFicaIncome.Controls.Add(Me.Label5)
        Me.grpFicaIncome.Controls.Add(Me.uccFica_ImputedIncome_C)
        Me.grpFicaIncome.Controls.Add(Me.uccFica_Business_NC)
        Me.grpFicaIncome.Controls.Add(Me.uccFica_Overtime_C)
        Me.grpFicaIncome.Controls.Add(Me.Label4)
        Me.grpFicaIncome.Controls.Add(Me.uccFica_Bonuses_C)
        Me.grpFicaIncome.Controls.Add(Me.uccFica_Salaries_NC)
        Me.grpFicaIncome.Controls.Add(Me.uccFica_Business_C)
        Me.grpFicaIncome.Controls.Add(Me.Label3)
        Me.grpFicaIncome.Controls.Add(Me.uccFica_Salaries_C)
        Me.grpFicaIncome.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.grpFicaIncome.Location = New System.Drawing.Point(3, 4)
        Me.grpFicaIncome.Name = "grpFicaIncome"
        Me.grpFicaIncome.Size = New System.Drawing.Size(740, 159)
        Me.grpFicaIncome.TabIndex = 0
        Me.grpFicaIncome.TabStop = False
        Me.grpFicaIncome.Text = "Fed, NJ && FICA Taxable "
        '
        'btnIncomeImportFromCIS
        '
        Me.btnIncomeImportFromCIS.BackColor = System.Drawing.Color.LightSkyBlue
        Me.btnIncomeImportFromCIS.Location = New System.Drawing.Point(192, 13)
        Me.btnIncomeImportFromCIS.Name = "btnIncomeImportFromCIS"
        Me.btnIncomeImportFromCIS.Size = New System.Drawing.Size(247, 25)
        Me.btnIncomeImportFromCIS.TabIndex = 1
        Me.btnIncomeImportFromCIS.Text = "Import from CIS Present Earned Income"
        Me.btnIncomeImportFromCIS.UseVisualStyleBackColor = False
        '
        'uccFica_ImputedIncome_NC
        '
        Me.uccFica_ImputedIncome_NC.BackColor = System.Drawing.Color.Transparent
        Me.uccFica_ImputedIncome_NC.Location = New System.Drawing.Point(610, 126)
        Me.uccFica_ImputedIncome_NC.Name = "uccFica_ImputedIncome_NC"
        Me.uccFica_ImputedIncome_NC.ShowCalc = True
        Me.uccFica_ImputedIncome_NC.ShowHelp = True
        Me.uccFica_ImputedIncome_NC.Size = New System.Drawing.Size(128, 32)
        Me.uccFica_ImputedIncome_NC.TabIndex = 15
        '
        'Label8
        '
        Me.Label8.AutoSize = True
        Me.Label8.Location = New System.Drawing.Point(7, 134)
        Me.Label8.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label8.Name = "Label8"
        Me.Label8.Size = New System.Drawing.Size(98, 15)
        Me.Label8.TabIndex = 9
        Me.Label8.Text = "Imputed Income"
        '
        'uccFica_Overtime_NC
        '
        Me.uccFica_Overtime_NC.BackColor = System.Drawing.Color.Transparent
        Me.uccFica_Overtime_NC.Location = New System.Drawing.Point(610, 97)
        Me.uccFica_Overtime_NC.Name = "uccFica_Overtime_NC"
        Me.uccFica_Overtime_NC.ShowCalc = True
        Me.uccFica_Overtime_NC.ShowHelp = True
        Me.uccFica_Overtime_NC.Size = New System.Drawing.Size(128, 32)
        Me.uccFica_Overtime_NC.TabIndex = 14
        '
        'Label6
        '
        Me.Label6.AutoSize = True
        Me.Label6.Location = New System.Drawing.Point(7, 105)
        Me.Label6.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label6.Name = "Label6"
        Me.Label6.Size = New System.Drawing.Size(203, 15)
        Me.Label6.TabIndex = 7
        Me.Label6.Text = "Overtime/Part-time/Severance Pay"
        '
        'uccFica_Bonuses_NC
        '
        Me.uccFica_Bonuses_NC.BackColor = System.Drawing.Color.Transparent
        Me.uccFica_Bonuses_NC.Location = New System.Drawing.Point(610, 68)
        Me.uccFica_Bonuses_NC.Name = "uccFica_Bonuses_NC"
        Me.uccFica_Bonuses_NC.ShowCalc = True
        Me.uccFica_Bonuses_NC.ShowHelp = True
        Me.uccFica_Bonuses_NC.Size = New System.Drawing.Size(128, 32)
        Me.uccFica_Bonuses_NC.TabIndex = 13
        '
        'Label5
        '
        Me.Label5.AutoSize = True
        Me.Label5.Location = New System.Drawing.Point(7, 76)
        Me.Label5.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label5.Name = "Label5"
        Me.Label5.Size = New System.Drawing.Size(136, 15)
        Me.Label5.TabIndex = 5
        Me.Label5.Text = "Bonuses and Royalties"
        '
        'uccFica_ImputedIncome_C
        '
        Me.uccFica_ImputedIncome_C.BackColor = System.Drawing.Color.Transparent
        Me.uccFica_ImputedIncome_C.Location = New System.Drawing.Point(442, 126)
        Me.uccFica_ImputedIncome_C.Name = "uccFica_ImputedIncome_C"
        Me.uccFica_ImputedIncome_C.ShowCalc = True
        Me.uccFica_ImputedIncome_C.ShowHelp = True
        Me.uccFica_ImputedIncome_C.Size = New System.Drawing.Size(128, 32)
        Me.uccFica_ImputedIncome_C.TabIndex = 10
        '
        'uccFica_Business_NC
        '
        Me.uccFica_Business_NC.BackColor = System.Drawing.Color.Transparent
        Me.uccFica_Business_NC.Location = New System.Drawing.Point(610, 39)
        Me.uccFica_Business_NC.Name = "uccFica_Business_NC"
        Me.uccFica_Business_NC.ShowCalc = True
        Me.uccFica_Business_NC.ShowHelp = True
        Me.uccFica_Business_NC.Size = New System.Drawing.Size(128, 32)
        Me.uccFica_Business_NC.TabIndex = 12
        '
        'uccFica_Overtime_C
        '
        Me.uccFica_Overtime_C.BackColor = System.Drawing.Color.Transparent
        Me.uccFica_Overtime_C.Location = New System.Drawing.Point(442, 97)
        Me.uccFica_Overtime_C.Name = "uccFica_Overtime_C"
        Me.uccFica_Overtime_C.ShowCalc = True
        Me.uccFica_Overtime_C.ShowHelp = True
        Me.uccFica_Overtime_C.Size = New System.Drawing.Size(128, 32)
        Me.uccFica_Overtime_C.TabIndex = 8
        '
        'Label4
        '
        Me.Label4.AutoSize = True
        Me.Label4.Location = New System.Drawing.Point(7, 47)
        Me.Label4.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(282, 15)
        Me.Label4.TabIndex = 3
        Me.Label4.Text = "Business/Self-employment (Double FICA Applied)"
        '
        'uccFica_Bonuses_C
        '
        Me.uccFica_Bonuses_C.BackColor = System.Drawing.Color.Transparent
        Me.uccFica_Bonuses_C.Location = New System.Drawing.Point(442, 68)
        Me.uccFica_Bonuses_C.Name = "uccFica_Bonuses_C"
        Me.uccFica_Bonuses_C.ShowCalc = True
        Me.uccFica_Bonuses_C.ShowHelp = True
        Me.uccFica_Bonuses_C.Size = New System.Drawing.Size(128, 32)
        Me.uccFica_Bonuses_C.TabIndex = 6
        '
        'uccFica_Salaries_NC
        '
        Me.uccFica_Salaries_NC.BackColor = System.Drawing.Color.Transparent
        Me.uccFica_Salaries_NC.Location = New System.Drawing.Point(610, 10)
        Me.uccFica_Salaries_NC.Name = "uccFica_Salaries_NC"
        Me.uccFica_Salaries_NC.ShowCalc = True
        Me.uccFica_Salaries_NC.ShowHelp = True
        Me.uccFica_Salaries_NC.Size = New System.Drawing.Size(128, 32)
        Me.uccFica_Salaries_NC.TabIndex = 11
        '
        'uccFica_Business_C
        '
        Me.uccFica_Business_C.BackColor = System.Drawing.Color.Transparent
        Me.uccFica_Business_C.Location = New System.Drawing.Point(442, 39)
        Me.uccFica_Business_C.Name = "uccFica_Business_C"
        Me.uccFica_Business_C.ShowCalc = True
        Me.uccFica_Business_C.ShowHelp = True
        Me.uccFica_Business_C.Size = New System.Drawing.Size(128, 32)
        Me.uccFica_Business_C.TabIndex = 4
        '
        'Label3
        '
        Me.Label3.AutoSize = True
        Me.Label3.Location = New System.Drawing.Point(7, 18)
        Me.Label3.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(178, 15)
        Me.Label3.TabIndex = 0
        Me.Label3.Text = "Salaries/Wages/Commissions"
        '
        'uccFica_Salaries_C
        '
        Me.uccFica_Salaries_C.BackColor = System.Drawing.Color.Transparent
        Me.uccFica_Salaries_C.Location = New System.Drawing.Point(442, 10)
        Me.uccFica_Salaries_C.Name = "uccFica_Salaries_C"
        Me.uccFica_Salaries_C.ShowCalc = True
        Me.uccFica_Salaries_C.ShowHelp = True
        Me.uccFica_Salaries_C.Size = New System.Drawing.Size(128, 32)
        Me.uccFica_Salaries_C.TabIndex = 2
        '
        'Panel1
        '
        Me.Panel1.Controls.Add(Me.grpFedIncome)
        Me.Panel1.Controls.Add(Me.grpNJIncome)
        Me.Panel1.Controls.Add(Me.grpFicaIncome)
        Me.Panel1.Location = New System.Drawing.Point(0, 0)
        Me.Panel1.Name = "Panel1"
        Me.Panel1.Size = New System.Drawing.Size(749, 856)
        Me.Panel1.TabIndex = 0
        '
        'grpNJIncome
        '
        Me.grpNJIncome.Controls.Add(Me.uccNJ_AllOtherTaxableIncome_NC)
        Me.grpNJIncome.Controls.Add(Me.uccNJ_DisabilityGrants_NC)
        Me.grpNJIncome.Controls.Add(Me.uccNJ_NetGambling_NC)
        Me.grpNJIncome.Controls.Add(Me.uccNJ_Annuities_NC)
        Me.grpNJIncome.Controls.Add(Me.Label25)
        Me.grpNJIncome.Controls.Add(Me.Label18)
        Me.grpNJIncome.Controls.Add(Me.Label24)
        Me.grpNJIncome.Controls.Add(Me.Label9)
        Me.grpNJIncome.Controls.Add(Me.uccNJ_InKindBenefits_NC)
        Me.grpNJIncome.Controls.Add(Me.uccNJ_DecedentInt_NC)
        Me.grpNJIncome.Controls.Add(Me.Label23)
        Me.grpNJIncome.Controls.Add(Me.Label17)
        Me.grpNJIncome.Controls.Add(Me.uccNJ_ProfitSharing_NC)
        Me.grpNJIncome.Controls.Add(Me.uccNJ_CashPayments_NC)
        Me.grpNJIncome.Controls.Add(Me.uccNJ_PersonalInjury_NC)
        Me.grpNJIncome.Controls.Add(Me.Label22)
        Me.grpNJIncome.Controls.Add(Me.Label21)
        Me.grpNJIncome.Controls.Add(Me.Label16)
        Me.grpNJIncome.Controls.Add(Me.uccNJ_Rents_NC)
        Me.grpNJIncome.Controls.Add(Me.uccNJ_AllOtherTaxableIncome_C)
        Me.grpNJIncome.Controls.Add(Me.uccNJ_DisabilityGrants_C)
        Me.grpNJIncome.Controls.Add(Me.Label11)
        Me.grpNJIncome.Controls.Add(Me.uccNJ_IncomeTaxCredits_NC)
        Me.grpNJIncome.Controls.Add(Me.uccNJ_RetirementPlans_NC)
        Me.grpNJIncome.Controls.Add(Me.uccNJ_NetGambling_C)
        Me.grpNJIncome.Controls.Add(Me.uccNJ_Annuities_C)
        Me.grpNJIncome.Controls.Add(Me.uccNJ_InKindBenefits_C)
        Me.grpNJIncome.Controls.Add(Me.uccNJ_DecedentInt_C)
        Me.grpNJIncome.Controls.Add(Me.uccNJ_Interests_NC)
        Me.grpNJIncome.Controls.Add(Me.Label20)
        Me.grpNJIncome.Controls.Add(Me.Label15)
        Me.grpNJIncome.Controls.Add(Me.uccNJ_ProfitSharing_C)
        Me.grpNJIncome.Controls.Add(Me.uccNJ_CashPayments_C)
        Me.grpNJIncome.Controls.Add(Me.uccNJ_PersonalInjury_C)
        Me.grpNJIncome.Controls.Add(Me.uccNJ_CapitalAssets_NC)
        Me.grpNJIncome.Controls.Add(Me.Label12)
        Me.grpNJIncome.Controls.Add(Me.uccNJ_LifeIns_NC)
        Me.grpNJIncome.Controls.Add(Me.uccNJ_IncomeTaxCredits_C)
        Me.grpNJIncome.Controls.Add(Me.uccNJ_Rents_C)
        Me.grpNJIncome.Controls.Add(Me.uccNJ_RetirementPlans_C)
        Me.grpNJIncome.Controls.Add(Me.Label19)
        Me.grpNJIncome.Controls.Add(Me.uccNJ_PropertyGains_NC)
        Me.grpNJIncome.Controls.Add(Me.Label14)
        Me.grpNJIncome.Controls.Add(Me.uccNJ_CapitalAssets_C)
        Me.grpNJIncome.Controls.Add(Me.uccNJ_Interests_C)
        Me.grpNJIncome.Controls.Add(Me.uccNJ_LifeIns_C)
        Me.grpNJIncome.Controls.Add(Me.Label13)
        Me.grpNJIncome.Controls.Add(Me.uccNJ_PropertyGains_C)
        Me.grpNJIncome.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.grpNJIncome.Location = New System.Drawing.Point(3, 169)
        Me.grpNJIncome.Name = "grpNJIncome"
        Me.grpNJIncome.Size = New System.Drawing.Size(740, 483)
        Me.grpNJIncome.TabIndex = 1
        Me.grpNJIncome.TabStop = False
        Me.grpNJIncome.Text = "Fed && NJ Taxable  "
        '
        'uccNJ_AllOtherTaxableIncome_NC
        '
        Me.uccNJ_AllOtherTaxableIncome_NC.BackColor = System.Drawing.Color.Transparent
        Me.uccNJ_AllOtherTaxableIncome_NC.Location = New System.Drawing.Point(611, 448)
        Me.uccNJ_AllOtherTaxableIncome_NC.Name = "uccNJ_AllOtherTaxableIncome_NC"
        Me.uccNJ_AllOtherTaxableIncome_NC.ShowCalc = True
        Me.uccNJ_AllOtherTaxableIncome_NC.ShowHelp = True
        Me.uccNJ_AllOtherTaxableIncome_NC.Size = New System.Drawing.Size(128, 32)
        Me.uccNJ_AllOtherTaxableIncome_NC.TabIndex = 47
        '
        'uccNJ_DisabilityGrants_NC
        '
        Me.uccNJ_DisabilityGrants_NC.BackColor = System.Drawing.Color.Transparent
        Me.uccNJ_DisabilityGrants_NC.Location = New System.Drawing.Point(611, 243)
        Me.uccNJ_DisabilityGrants_NC.Name = "uccNJ_DisabilityGrants_NC"
        Me.uccNJ_DisabilityGrants_NC.ShowCalc = True
        Me.uccNJ_DisabilityGrants_NC.ShowHelp = True
        Me.uccNJ_DisabilityGrants_NC.Size = New System.Drawing.Size(128, 32)
        Me.uccNJ_DisabilityGrants_NC.TabIndex = 40
        '
        'uccNJ_NetGambling_NC
        '
        Me.uccNJ_NetGambling_NC.BackColor = System.Drawing.Color.Transparent
        Me.uccNJ_NetGambling_NC.Location = New System.Drawing.Point(611, 302)
        Me.uccNJ_NetGambling_NC.Name = "uccNJ_NetGambling_NC"
        Me.uccNJ_NetGambling_NC.ShowCalc = True
        Me.uccNJ_NetGambling_NC.ShowHelp = True
        Me.uccNJ_NetGambling_NC.Size = New System.Drawing.Size(128, 32)
        Me.uccNJ_NetGambling_NC.TabIndex = 42
        '
        'uccNJ_Annuities_NC
        '
        Me.uccNJ_Annuities_NC.BackColor = System.Drawing.Color.Transparent
        Me.uccNJ_Annuities_NC.Location = New System.Drawing.Point(611, 97)
        Me.uccNJ_Annuities_NC.Name = "uccNJ_Annuities_NC"
        Me.uccNJ_Annuities_NC.ShowCalc = True
        Me.uccNJ_Annuities_NC.ShowHelp = True
        Me.uccNJ_Annuities_NC.Size = New System.Drawing.Size(128, 32)
        Me.uccNJ_Annuities_NC.TabIndex = 35
        '
        'Label25
        '
        Me.Label25.AutoSize = True
        Me.Label25.Location = New System.Drawing.Point(7, 456)
        Me.Label25.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label25.Name = "Label25"
        Me.Label25.Size = New System.Drawing.Size(149, 15)
        Me.Label25.TabIndex = 30
        Me.Label25.Text = "All Other Taxable Income"
        '
        'Label18
        '
        Me.Label18.AutoSize = True
        Me.Label18.Location = New System.Drawing.Point(7, 251)
        Me.Label18.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label18.Name = "Label18"
        Me.Label18.Size = New System.Drawing.Size(207, 15)
        Me.Label18.TabIndex = 16
        Me.Label18.Text = "Taxable Disability Grants/Payments"
        '
        'Label24
        '
        Me.Label24.AutoSize = True
        Me.Label24.Location = New System.Drawing.Point(7, 310)
        Me.Label24.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label24.Name = "Label24"
        Me.Label24.Size = New System.Drawing.Size(138, 15)
        Me.Label24.TabIndex = 20
        Me.Label24.Text = "Net Gambling Winnings"
        '
        'Label9
        '
        Me.Label9.AutoSize = True
        Me.Label9.Location = New System.Drawing.Point(7, 105)
        Me.Label9.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label9.Name = "Label9"
        Me.Label9.Size = New System.Drawing.Size(155, 15)
        Me.Label9.TabIndex = 6
        Me.Label9.Text = "Annuities/Income in trusts"
        '
        'uccNJ_InKindBenefits_NC
        '
        Me.uccNJ_InKindBenefits_NC.BackColor = System.Drawing.Color.Transparent
        Me.uccNJ_InKindBenefits_NC.Location = New System.Drawing.Point(611, 419)
        Me.uccNJ_InKindBenefits_NC.Name = "uccNJ_InKindBenefits_NC"
        Me.uccNJ_InKindBenefits_NC.ShowCalc = True
        Me.uccNJ_InKindBenefits_NC.ShowHelp = True
        Me.uccNJ_InKindBenefits_NC.Size = New System.Drawing.Size(128, 32)
        Me.uccNJ_InKindBenefits_NC.TabIndex = 46
        '
        'uccNJ_DecedentInt_NC
        '
        Me.uccNJ_DecedentInt_NC.BackColor = System.Drawing.Color.Transparent
        Me.uccNJ_DecedentInt_NC.Location = New System.Drawing.Point(611, 214)
        Me.uccNJ_DecedentInt_NC.Name = "uccNJ_DecedentInt_NC"
        Me.uccNJ_DecedentInt_NC.ShowCalc = True
        Me.uccNJ_DecedentInt_NC.ShowHelp = True
        Me.uccNJ_DecedentInt_NC.Size = New System.Drawing.Size(128, 32)
        Me.uccNJ_DecedentInt_NC.TabIndex = 39
        '
        'Label23
        '
        Me.Label23.AutoSize = True
        Me.Label23.Location = New System.Drawing.Point(7, 427)
        Me.Label23.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label23.Name = "Label23"
        Me.Label23.Size = New System.Drawing.Size(144, 15)
        Me.Label23.TabIndex = 28
        Me.Label23.Text = "Value of In-kind Benefits"
        '
        'Label17
        '
        Me.Label17.AutoSize = True
        Me.Label17.Location = New System.Drawing.Point(7, 222)
        Me.Label17.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label17.Name = "Label17"
        Me.Label17.Size = New System.Drawing.Size(200, 15)
        Me.Label17.TabIndex = 14
        Me.Label17.Text = "Interest in Decedents Estate/Trust"
        '
        'uccNJ_ProfitSharing_NC
        '
        Me.uccNJ_ProfitSharing_NC.BackColor = System.Drawing.Color.Transparent
        Me.uccNJ_ProfitSharing_NC.Location = New System.Drawing.Point(611, 273)
        Me.uccNJ_ProfitSharing_NC.Name = "uccNJ_ProfitSharing_NC"
        Me.uccNJ_ProfitSharing_NC.ShowCalc = True
        Me.uccNJ_ProfitSharing_NC.ShowHelp = True
        Me.uccNJ_ProfitSharing_NC.Size = New System.Drawing.Size(128, 32)
        Me.uccNJ_ProfitSharing_NC.TabIndex = 41
        '
        'uccNJ_CashPayments_NC
        '
        Me.uccNJ_CashPayments_NC.BackColor = System.Drawing.Color.Transparent
        Me.uccNJ_CashPayments_NC.Location = New System.Drawing.Point(611, 390)
        Me.uccNJ_CashPayments_NC.Name = "uccNJ_CashPayments_NC"
        Me.uccNJ_CashPayments_NC.ShowCalc = True
        Me.uccNJ_CashPayments_NC.ShowHelp = True
        Me.uccNJ_CashPayments_NC.Size = New System.Drawing.Size(128, 32)
        Me.uccNJ_CashPayments_NC.TabIndex = 45
        '
        'uccNJ_PersonalInjury_NC
        '
        Me.uccNJ_PersonalInjury_NC.BackColor = System.Drawing.Color.Transparent
        Me.uccNJ_PersonalInjury_NC.Location = New System.Drawing.Point(611, 185)
        Me.uccNJ_PersonalInjury_NC.Name = "uccNJ_PersonalInjury_NC"
        Me.uccNJ_PersonalInjury_NC.ShowCalc = True
        Me.uccNJ_PersonalInjury_NC.ShowHelp = True
        Me.uccNJ_PersonalInjury_NC.Size = New System.Drawing.Size(128, 32)
        Me.uccNJ_PersonalInjury_NC.TabIndex = 38
        '
        'Label22
        '
        Me.Label22.AutoSize = True
        Me.Label22.Location = New System.Drawing.Point(7, 281)
        Me.Label22.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label22.Name = "Label22"
        Me.Label22.Size = New System.Drawing.Size(120, 15)
        Me.Label22.TabIndex = 18
        Me.Label22.Text = "Profit Sharing Plans"
        '
        'Label21
        '
        Me.Label21.AutoSize = True
        Me.Label21.Location = New System.Drawing.Point(7, 398)
        Me.Label21.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label21.Name = "Label21"
        Me.Label21.Size = New System.Drawing.Size(163, 15)
        Me.Label21.TabIndex = 26
        Me.Label21.Text = "Unreported Cash Payments"
        '
        'Label16
        '
        Me.Label16.AutoSize = True
        Me.Label16.Location = New System.Drawing.Point(7, 193)
        Me.Label16.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label16.Name = "Label16"
        Me.Label16.Size = New System.Drawing.Size(214, 15)
        Me.Label16.TabIndex = 12
        Me.Label16.Text = "Taxable Personal Injury/Civil Lawsuit"
        '
        'uccNJ_Rents_NC
        '
        Me.uccNJ_Rents_NC.BackColor = System.Drawing.Color.Transparent
        Me.uccNJ_Rents_NC.Location = New System.Drawing.Point(611, 68)
        Me.uccNJ_Rents_NC.Name = "uccNJ_Rents_NC"
        Me.uccNJ_Rents_NC.ShowCalc = True
        Me.uccNJ_Rents_NC.ShowHelp = True
        Me.uccNJ_Rents_NC.Size = New System.Drawing.Size(128, 32)
        Me.uccNJ_Rents_NC.TabIndex = 34
        '
        'uccNJ_AllOtherTaxableIncome_C
        '
        Me.uccNJ_AllOtherTaxableIncome_C.BackColor = System.Drawing.Color.Transparent
        Me.uccNJ_AllOtherTaxableIncome_C.Location = New System.Drawing.Point(443, 448)
        Me.uccNJ_AllOtherTaxableIncome_C.Name = "uccNJ_AllOtherTaxableIncome_C"
        Me.uccNJ_AllOtherTaxableIncome_C.ShowCalc = True
        Me.uccNJ_AllOtherTaxableIncome_C.ShowHelp = True
        Me.uccNJ_AllOtherTaxableIncome_C.Size = New System.Drawing.Size(128, 32)
        Me.uccNJ_AllOtherTaxableIncome_C.TabIndex = 31
        '
        'uccNJ_DisabilityGrants_C
        '
        Me.uccNJ_DisabilityGrants_C.BackColor = System.Drawing.Color.Transparent
        Me.uccNJ_DisabilityGrants_C.Location = New System.Drawing.Point(443, 243)
        Me.uccNJ_DisabilityGrants_C.Name = "uccNJ_DisabilityGrants_C"
        Me.uccNJ_DisabilityGrants_C.ShowCalc = True
        Me.uccNJ_DisabilityGrants_C.ShowHelp = True
        Me.uccNJ_DisabilityGrants_C.Size = New System.Drawing.Size(128, 32)
        Me.uccNJ_DisabilityGrants_C.TabIndex = 17
        '
        'Label11
        '
        Me.Label11.AutoSize = True
        Me.Label11.Location = New System.Drawing.Point(7, 76)
        Me.Label11.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label11.Name = "Label11"
        Me.Label11.Size = New System.Drawing.Size(40, 15)
        Me.Label11.TabIndex = 4
        Me.Label11.Text = "Rents"
        '
        'uccNJ_IncomeTaxCredits_NC
        '
        Me.uccNJ_IncomeTaxCredits_NC.BackColor = System.Drawing.Color.Transparent
        Me.uccNJ_IncomeTaxCredits_NC.Location = New System.Drawing.Point(611, 361)
        Me.uccNJ_IncomeTaxCredits_NC.Name = "uccNJ_IncomeTaxCredits_NC"
        Me.uccNJ_IncomeTaxCredits_NC.ShowCalc = True
        Me.uccNJ_IncomeTaxCredits_NC.ShowHelp = True
        Me.uccNJ_IncomeTaxCredits_NC.Size = New System.Drawing.Size(128, 32)
        Me.uccNJ_IncomeTaxCredits_NC.TabIndex = 44
        '
        'uccNJ_RetirementPlans_NC
        '
        Me.uccNJ_RetirementPlans_NC.BackColor = System.Drawing.Color.Transparent
        Me.uccNJ_RetirementPlans_NC.Location = New System.Drawing.Point(611, 156)
        Me.uccNJ_RetirementPlans_NC.Name = "uccNJ_RetirementPlans_NC"
        Me.uccNJ_RetirementPlans_NC.ShowCalc = True
        Me.uccNJ_RetirementPlans_NC.ShowHelp = True
        Me.uccNJ_RetirementPlans_NC.Size = New System.Drawing.Size(128, 32)
        Me.uccNJ_RetirementPlans_NC.TabIndex = 37
        '
        'uccNJ_NetGambling_C
        '
        Me.uccNJ_NetGambling_C.BackColor = System.Drawing.Color.Transparent
        Me.uccNJ_NetGambling_C.Location = New System.Drawing.Point(443, 302)
        Me.uccNJ_NetGambling_C.Name = "uccNJ_NetGambling_C"
        Me.uccNJ_NetGambling_C.ShowCalc = True
        Me.uccNJ_NetGambling_C.ShowHelp = True
        Me.uccNJ_NetGambling_C.Size = New System.Drawing.Size(128, 32)
        Me.uccNJ_NetGambling_C.TabIndex = 21
        '
        'uccNJ_Annuities_C
        '
        Me.uccNJ_Annuities_C.BackColor = System.Drawing.Color.Transparent
        Me.uccNJ_Annuities_C.Location = New System.Drawing.Point(443, 97)
        Me.uccNJ_Annuities_C.Name = "uccNJ_Annuities_C"
        Me.uccNJ_Annuities_C.ShowCalc = True
        Me.uccNJ_Annuities_C.ShowHelp = True
        Me.uccNJ_Annuities_C.Size = New System.Drawing.Size(128, 32)
        Me.uccNJ_Annuities_C.TabIndex = 7
        '
        'uccNJ_InKindBenefits_C
        '
        Me.uccNJ_InKindBenefits_C.BackColor = System.Drawing.Color.Transparent
        Me.uccNJ_InKindBenefits_C.Location = New System.Drawing.Point(443, 419)
        Me.uccNJ_InKindBenefits_C.Name = "uccNJ_InKindBenefits_C"
        Me.uccNJ_InKindBenefits_C.ShowCalc = True
        Me.uccNJ_InKindBenefits_C.ShowHelp = True
        Me.uccNJ_InKindBenefits_C.Size = New System.Drawing.Size(128, 32)
        Me.uccNJ_InKindBenefits_C.TabIndex = 29
        '
        'uccNJ_DecedentInt_C
        '
        Me.uccNJ_DecedentInt_C.BackColor = System.Drawing.Color.Transparent
        Me.uccNJ_DecedentInt_C.Location = New System.Drawing.Point(443, 214)
        Me.uccNJ_DecedentInt_C.Name = "uccNJ_DecedentInt_C"
        Me.uccNJ_DecedentInt_C.ShowCalc = True
        Me.uccNJ_DecedentInt_C.ShowHelp = True
        Me.uccNJ_DecedentInt_C.Size = New System.Drawing.Size(128, 32)
        Me.uccNJ_DecedentInt_C.TabIndex = 15
        '
        'uccNJ_Interests_NC
        '
        Me.uccNJ_Interests_NC.BackColor = System.Drawing.Color.Transparent
        Me.uccNJ_Interests_NC.Location = New System.Drawing.Point(611, 39)
        Me.uccNJ_Interests_NC.Name = "uccNJ_Interests_NC"
        Me.uccNJ_Interests_NC.ShowCalc = True
        Me.uccNJ_Interests_NC.ShowHelp = True
        Me.uccNJ_Interests_NC.Size = New System.Drawing.Size(128, 32)
        Me.uccNJ_Interests_NC.TabIndex = 33
        '
        'Label20
        '
        Me.Label20.AutoSize = True
        Me.Label20.Location = New System.Drawing.Point(7, 369)
        Me.Label20.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label20.Name = "Label20"
        Me.Label20.Size = New System.Drawing.Size(215, 15)
        Me.Label20.TabIndex = 24
        Me.Label20.Text = "Taxable Income Tax Credits/Rebates"
        '
        'Label15
        '
        Me.Label15.AutoSize = True
        Me.Label15.Location = New System.Drawing.Point(7, 164)
        Me.Label15.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label15.Name = "Label15"
        Me.Label15.Size = New System.Drawing.Size(214, 15)
        Me.Label15.TabIndex = 10
        Me.Label15.Text = "Taxable Retirement Plan Distribution"
        '
        'uccNJ_ProfitSharing_C
        '
        Me.uccNJ_ProfitSharing_C.BackColor = System.Drawing.Color.Transparent
        Me.uccNJ_ProfitSharing_C.Location = New System.Drawing.Point(443, 273)
        Me.uccNJ_ProfitSharing_C.Name = "uccNJ_ProfitSharing_C"
        Me.uccNJ_ProfitSharing_C.ShowCalc = True
        Me.uccNJ_ProfitSharing_C.ShowHelp = True
        Me.uccNJ_ProfitSharing_C.Size = New System.Drawing.Size(128, 32)
        Me.uccNJ_ProfitSharing_C.TabIndex = 19
        '
        'uccNJ_CashPayments_C
        '
        Me.uccNJ_CashPayments_C.BackColor = System.Drawing.Color.Transparent
        Me.uccNJ_CashPayments_C.Location = New System.Drawing.Point(443, 390)
        Me.uccNJ_CashPayments_C.Name = "uccNJ_CashPayments_C"
        Me.uccNJ_CashPayments_C.ShowCalc = True
        Me.uccNJ_CashPayments_C.ShowHelp = True
        Me.uccNJ_CashPayments_C.Size = New System.Drawing.Size(128, 32)
        Me.uccNJ_CashPayments_C.TabIndex = 27
        '
        'uccNJ_PersonalInjury_C
        '
        Me.uccNJ_PersonalInjury_C.BackColor = System.Drawing.Color.Transparent
        Me.uccNJ_PersonalInjury_C.Location = New System.Drawing.Point(443, 185)
        Me.uccNJ_PersonalInjury_C.Name = "uccNJ_PersonalInjury_C"
        Me.uccNJ_PersonalInjury_C.ShowCalc = True
        Me.uccNJ_PersonalInjury_C.ShowHelp = True
        Me.uccNJ_PersonalInjury_C.Size = New System.Drawing.Size(128, 32)
        Me.uccNJ_PersonalInjury_C.TabIndex = 13
        '
        'uccNJ_CapitalAssets_NC
        '
        Me.uccNJ_CapitalAssets_NC.BackColor = System.Drawing.Color.Transparent
        Me.uccNJ_CapitalAssets_NC.Location = New System.Drawing.Point(611, 332)
        Me.uccNJ_CapitalAssets_NC.Name = "uccNJ_CapitalAssets_NC"
        Me.uccNJ_CapitalAssets_NC.ShowCalc = True
        Me.uccNJ_CapitalAssets_NC.ShowHelp = True
        Me.uccNJ_CapitalAssets_NC.Size = New System.Drawing.Size(128, 32)
        Me.uccNJ_CapitalAssets_NC.TabIndex = 43
        '
        'Label12
        '
        Me.Label12.AutoSize = True
        Me.Label12.Location = New System.Drawing.Point(7, 47)
        Me.Label12.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label12.Name = "Label12"
        Me.Label12.Size = New System.Drawing.Size(133, 15)
        Me.Label12.TabIndex = 2
        Me.Label12.Text = "Interest and Dividends"
        '
        'uccNJ_LifeIns_NC
        '
        Me.uccNJ_LifeIns_NC.BackColor = System.Drawing.Color.Transparent
        Me.uccNJ_LifeIns_NC.Location = New System.Drawing.Point(611, 127)
        Me.uccNJ_LifeIns_NC.Name = "uccNJ_LifeIns_NC"
        Me.uccNJ_LifeIns_NC.ShowCalc = True
        Me.uccNJ_LifeIns_NC.ShowHelp = True
        Me.uccNJ_LifeIns_NC.Size = New System.Drawing.Size(128, 32)
        Me.uccNJ_LifeIns_NC.TabIndex = 36
        '
        'uccNJ_IncomeTaxCredits_C
        '
        Me.uccNJ_IncomeTaxCredits_C.BackColor = System.Drawing.Color.Transparent
        Me.uccNJ_IncomeTaxCredits_C.Location = New System.Drawing.Point(443, 361)
        Me.uccNJ_IncomeTaxCredits_C.Name = "uccNJ_IncomeTaxCredits_C"
        Me.uccNJ_IncomeTaxCredits_C.ShowCalc = True
        Me.uccNJ_IncomeTaxCredits_C.ShowHelp = True
        Me.uccNJ_IncomeTaxCredits_C.Size = New System.Drawing.Size(128, 32)
        Me.uccNJ_IncomeTaxCredits_C.TabIndex = 25
        '
        'uccNJ_Rents_C
        '
        Me.uccNJ_Rents_C.BackColor = System.Drawing.Color.Transparent
        Me.uccNJ_Rents_C.Location = New System.Drawing.Point(443, 68)
        Me.uccNJ_Rents_C.Name = "uccNJ_Rents_C"
        Me.uccNJ_Rents_C.ShowCalc = True
        Me.uccNJ_Rents_C.ShowHelp = True
        Me.uccNJ_Rents_C.Size = New System.Drawing.Size(128, 32)
        Me.uccNJ_Rents_C.TabIndex = 5
        '
        'uccNJ_RetirementPlans_C
        '
        Me.uccNJ_RetirementPlans_C.BackColor = System.Drawing.Color.Transparent
        Me.uccNJ_RetirementPlans_C.Location = New System.Drawing.Point(443, 156)
        Me.uccNJ_RetirementPlans_C.Name = "uccNJ_RetirementPlans_C"
        Me.uccNJ_RetirementPlans_C.ShowCalc = True
        Me.uccNJ_RetirementPlans_C.ShowHelp = True
        Me.uccNJ_RetirementPlans_C.Size = New System.Drawing.Size(128, 32)
        Me.uccNJ_RetirementPlans_C.TabIndex = 11
        '
        'Label19
        '
        Me.Label19.AutoSize = True
        Me.Label19.Location = New System.Drawing.Point(7, 340)
        Me.Label19.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label19.Name = "Label19"
        Me.Label19.Size = New System.Drawing.Size(192, 15)
        Me.Label19.TabIndex = 22
        Me.Label19.Text = "Sale/trade/conv.of capital assets"
        '
        'uccNJ_PropertyGains_NC
        '
        Me.uccNJ_PropertyGains_NC.BackColor = System.Drawing.Color.Transparent
        Me.uccNJ_PropertyGains_NC.Location = New System.Drawing.Point(611, 10)
        Me.uccNJ_PropertyGains_NC.Name = "uccNJ_PropertyGains_NC"
        Me.uccNJ_PropertyGains_NC.ShowCalc = True
        Me.uccNJ_PropertyGains_NC.ShowHelp = True
        Me.uccNJ_PropertyGains_NC.Size = New System.Drawing.Size(128, 32)
        Me.uccNJ_PropertyGains_NC.TabIndex = 32
        '
        'Label14
        '
        Me.Label14.AutoSize = True
        Me.Label14.Location = New System.Drawing.Point(7, 135)
        Me.Label14.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label14.Name = "Label14"
        Me.Label14.Size = New System.Drawing.Size(217, 15)
        Me.Label14.TabIndex = 8
        Me.Label14.Text = "Life Insurance/Endowment Contracts"
        '
        'uccNJ_CapitalAssets_C
        '
        Me.uccNJ_CapitalAssets_C.BackColor = System.Drawing.Color.Transparent
        Me.uccNJ_CapitalAssets_C.Location = New System.Drawing.Point(443, 332)
        Me.uccNJ_CapitalAssets_C.Name = "uccNJ_CapitalAssets_C"
        Me.uccNJ_CapitalAssets_C.ShowCalc = True
        Me.uccNJ_CapitalAssets_C.ShowHelp = True
        Me.uccNJ_CapitalAssets_C.Size = New System.Drawing.Size(128, 32)
        Me.uccNJ_CapitalAssets_C.TabIndex = 23
        '
        'uccNJ_Interests_C
        '
        Me.uccNJ_Interests_C.BackColor = System.Drawing.Color.Transparent
        Me.uccNJ_Interests_C.Location = New System.Drawing.Point(443, 39)
        Me.uccNJ_Interests_C.Name = "uccNJ_Interests_C"
        Me.uccNJ_Interests_C.ShowCalc = True
        Me.uccNJ_Interests_C.ShowHelp = True
        Me.uccNJ_Interests_C.Size = New System.Drawing.Size(128, 32)
        Me.uccNJ_Interests_C.TabIndex = 3
        '
        'uccNJ_LifeIns_C
        '
        Me.uccNJ_LifeIns_C.BackColor = System.Drawing.Color.Transparent
        Me.uccNJ_LifeIns_C.Location = New System.Drawing.Point(443, 127)
        Me.uccNJ_LifeIns_C.Name = "uccNJ_LifeIns_C"
        Me.uccNJ_LifeIns_C.ShowCalc = True
        Me.uccNJ_LifeIns_C.ShowHelp = True
        Me.uccNJ_LifeIns_C.Size = New System.Drawing.Size(128, 32)
        Me.uccNJ_LifeIns_C.TabIndex = 9
        '
        'Label13
        '
        Me.Label13.AutoSize = True
        Me.Label13.Location = New System.Drawing.Point(7, 18)
        Me.Label13.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label13.Name = "Label13"
        Me.Label13.Size = New System.Drawing.Size(121, 15)
        Me.Label13.TabIndex = 0
        Me.Label13.Text = "Gains from Property"
        '
        'uccNJ_PropertyGains_C
        '
        Me.uccNJ_PropertyGains_C.BackColor = System.Drawing.Color.Transparent
        Me.uccNJ_PropertyGains_C.Location = New System.Drawing.Point(443, 10)
        Me.uccNJ_PropertyGains_C.Name = "uccNJ_PropertyGains_C"
        Me.uccNJ_PropertyGains_C.ShowCalc = True
        Me.uccNJ_PropertyGains_C.ShowHelp = True
        Me.uccNJ_PropertyGains_C.Size = New System.Drawing.Size(128, 32)
        Me.uccNJ_PropertyGains_C.TabIndex = 1
        '
        'TaxableIncome
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(96.0!, 96.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Dpi
        Me.AutoScroll = True
        Me.BackColor = System.Drawing.Color.Transparent
        Me.Controls.Add(Me.Panel1)
        Me.Name = "TaxableIncome"
        Me.Size = New System.Drawing.Size(780, 867)
        Me.grpFedIncome.ResumeLayout(False)
        Me.grpFedIncome.PerformLayout()
        Me.grpFicaIncome.ResumeLayout(False)
        Me.grpFicaIncome.PerformLayout()
        Me.Panel1.ResumeLayout(False)
        Me.grpNJIncome.ResumeLayout(False)
        Me.grpNJIncome.PerformLayout()
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents grpFedIncome As System.Windows.Forms.GroupBox
    Friend WithEvents uccFed_AllOtherIncome_NC As CISCalcAmountCtl.ucCalcAmount
    Friend WithEvents Label32 As System.Windows.Forms.Label
    Friend WithEvents uccFed_UnEmploymentComp_NC As CISCalcAmountCtl.ucCalcAmount
    Friend WithEvents Label31 As System.Windows.Forms.Label
    Friend WithEvents uccFed_RailroadBenefits_NC As CISCalcAmountCtl.ucCalcAmount
    Friend WithEvents Label28 As System.Windows.Forms.Label
    Friend WithEvents uccFed_AllOtherIncome_C As CISCalcAmountCtl.ucCalcAmount
    Friend WithEvents uccFed_SocialSecDisability_NC As CISCalcAmountCtl.ucCalcAmount
    Friend WithEvents uccFed_UnEmploymentComp_C As CISCalcAmountCtl.ucCalcAmount
    Friend WithEvents Label29 As System.Windows.Forms.Label
    Friend WithEvents uccFed_RailroadBenefits_C As CISCalcAmountCtl.ucCalcAmount
    Friend WithEvents uccFed_SocialSecRetirement_NC As CISCalcAmountCtl.ucCalcAmount
    Friend WithEvents uccFed_SocialSecDisability_C As CISCalcAmountCtl.ucCalcAmount
    Friend WithEvents Label30 As System.Windows.Forms.Label
    Friend WithEvents uccFed_SocialSecRetirement_C As CISCalcAmountCtl.ucCalcAmount
    Friend WithEvents grpFicaIncome As System.Windows.Forms.GroupBox
    Friend WithEvents uccFica_ImputedIncome_NC As CISCalcAmountCtl.ucCalcAmount
    Friend WithEvents Label8 As System.Windows.Forms.Label
    Friend WithEvents uccFica_Overtime_NC As CISCalcAmountCtl.ucCalcAmount
    Friend WithEvents Label6 As System.Windows.Forms.Label
    Friend WithEvents uccFica_Bonuses_NC As CISCalcAmountCtl.ucCalcAmount
    Friend WithEvents Label5 As System.Windows.Forms.Label
    Friend WithEvents uccFica_ImputedIncome_C As CISCalcAmountCtl.ucCalcAmount
    Friend WithEvents uccFica_Business_NC As CISCalcAmountCtl.ucCalcAmount
    Friend WithEvents uccFica_Overtime_C As CISCalcAmountCtl.ucCalcAmount
    Friend WithEvents Label4 As System.Windows.Forms.Label
    Friend WithEvents uccFica_Bonuses_C As CISCalcAmountCtl.ucCalcAmount
    Friend WithEvents uccFica_Salaries_NC As CISCalcAmountCtl.ucCalcAmount
    Friend WithEvents uccFica_Business_C As CISCalcAmountCtl.ucCalcAmount
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents uccFica_Salaries_C As CISCalcAmountCtl.ucCalcAmount
    Friend WithEvents Panel1 As System.Windows.Forms.Panel
    Friend WithEvents grpNJIncome As System.Windows.Forms.GroupBox
    Friend WithEvents uccNJ_AllOtherTaxableIncome_NC As CISCalcAmountCtl.ucCalcAmount
    Friend WithEvents uccNJ_DisabilityGrants_NC As CISCalcAmountCtl.ucCalcAmount
    Friend WithEvents uccNJ_NetGambling_NC As CISCalcAmountCtl.ucCalcAmount
    Friend WithEvents uccNJ_Annuities_NC As CISCalcAmountCtl.ucCalcAmount
    Friend WithEvents Label25 As System.Windows.Forms.Label
    Friend WithEvents Label18 As System.Windows.Forms.Label
    Friend WithEvents Label24 As System.Windows.Forms.Label
    Friend WithEvents Label9 As System.Windows.Forms.Label
    Friend WithEvents uccNJ_InKindBenefits_NC As CISCalcAmountCtl.ucCalcAmount
    Friend WithEvents uccNJ_DecedentInt_NC As CISCalcAmountCtl.ucCalcAmount
    Friend WithEvents Label23 As System.Windows.Forms.Label
    Friend WithEvents Label17 As System.Windows.Forms.Label
    Friend WithEvents uccNJ_ProfitSharing_NC As CISCalcAmountCtl.ucCalcAmount
    Friend WithEvents uccNJ_CashPayments_NC As CISCalcAmountCtl.ucCalcAmount
    Friend WithEvents uccNJ_PersonalInjury_NC As CISCalcAmountCtl.ucCalcAmount
    Friend WithEvents Label22 As System.Windows.Forms.Label
    Friend WithEvents Label21 As System.Windows.Forms.Label
    Friend WithEvents Label16 As System.Windows.Forms.Label
    Friend WithEvents uccNJ_Rents_NC As CISCalcAmountCtl.ucCalcAmount
    Friend WithEvents uccNJ_AllOtherTaxableIncome_C As CISCalcAmountCtl.ucCalcAmount
    Friend WithEvents uccNJ_DisabilityGrants_C As CISCalcAmountCtl.ucCalcAmount
    Friend WithEvents Label11 As System.Windows.Forms.Label
    Friend WithEvents uccNJ_IncomeTaxCredits_NC As CISCalcAmountCtl.ucCalcAmount
    Friend WithEvents uccNJ_RetirementPlans_NC As CISCalcAmountCtl.ucCalcAmount
    Friend WithEvents uccNJ_NetGambling_C As CISCalcAmountCtl.ucCalcAmount
    Friend WithEvents uccNJ_Annuities_C As CISCalcAmountCtl.ucCalcAmount
    Friend WithEvents uccNJ_InKindBenefits_C As CISCalcAmountCtl.ucCalcAmount
    Friend WithEvents uccNJ_DecedentInt_C As CISCalcAmountCtl.ucCalcAmount
    Friend WithEvents uccNJ_Interests_NC As CISCalcAmountCtl.ucCalcAmount
    Friend WithEvents Label20 As System.Windows.Forms.Label
    Friend WithEvents Label15 As System.Windows.Forms.Label
    Friend WithEvents uccNJ_ProfitSharing_C As CISCalcAmountCtl.ucCalcAmount
    Friend WithEvents uccNJ_CashPayments_C As CISCalcAmountCtl.ucCalcAmount
    Friend WithEvents uccNJ_PersonalInjury_C As CISCalcAmountCtl.ucCalcAmount
    Friend WithEvents uccNJ_CapitalAssets_NC As CISCalcAmountCtl.ucCalcAmount
    Friend WithEvents Label12 As System.Windows.Forms.Label
    Friend WithEvents uccNJ_LifeIns_NC As CISCalcAmountCtl.ucCalcAmount
    Friend WithEvents uccNJ_IncomeTaxCredits_C As CISCalcAmountCtl.ucCalcAmount
    Friend WithEvents uccNJ_Rents_C As CISCalcAmountCtl.ucCalcAmount
    Friend WithEvents uccNJ_RetirementPlans_C As CISCalcAmountCtl.ucCalcAmount
    Friend WithEvents Label19 As System.Windows.Forms.Label
    Friend WithEvents uccNJ_PropertyGains_NC As CISCalcAmountCtl.ucCalcAmount
    Friend WithEvents Label14 As System.Windows.Forms.Label
    Friend WithEvents uccNJ_CapitalAssets_C As CISCalcAmountCtl.ucCalcAmount
    Friend WithEvents uccNJ_Interests_C As CISCalcAmountCtl.ucCalcAmount
    Friend WithEvents uccNJ_LifeIns_C As CISCalcAmountCtl.ucCalcAmount
    Friend WithEvents Label13 As System.Windows.Forms.Label
    Friend WithEvents uccNJ_PropertyGains_C As CISCalcAmountCtl.ucCalcAmount
    Friend WithEvents btnIncomeImportFromCIS As System.Windows.Forms.Button
    Friend WithEvents uccFed_WorkersComp_NC As CISCalcAmountCtl.ucCalcAmount
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents uccFed_WorkersComp_C As CISCalcAmountCtl.ucCalcAmount

End Class
End Namespace
