<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class Income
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
        Me.Panel1 = New System.Windows.Forms.Panel
        Me.Label25 = New System.Windows.Forms.Label
        Me.Label18 = New System.Windows.Forms.Label
        Me.Label1 = New System.Windows.Forms.Label
        Me.Label24 = New System.Windows.Forms.Label
        Me.Label9 = New System.Windows.Forms.Label
        Me.uccOtherIncome_M = New ElbeZa.SupportAZ.CalcAmountCtl.ucCalcAmount
        Me.uccInKindBenfit_M = New ElbeZa.SupportAZ.CalcAmountCtl.ucCalcAmount
        Me.uccCash_M = New ElbeZa.SupportAZ.CalcAmountCtl.ucCalcAmount
        Me.uccGifts_M = New ElbeZa.SupportAZ.CalcAmountCtl.ucCalcAmount
        Me.uccInterest_M = New ElbeZa.SupportAZ.CalcAmountCtl.ucCalcAmount
        Me.uccOtherIncome_F = New ElbeZa.SupportAZ.CalcAmountCtl.ucCalcAmount
        Me.uccDisabilityIns_M = New ElbeZa.SupportAZ.CalcAmountCtl.ucCalcAmount
        Me.uccInKindBenfit_F = New ElbeZa.SupportAZ.CalcAmountCtl.ucCalcAmount
        Me.uccUnEmpMent_M = New ElbeZa.SupportAZ.CalcAmountCtl.ucCalcAmount
        Me.uccCash_F = New ElbeZa.SupportAZ.CalcAmountCtl.ucCalcAmount
        Me.uccWorkersComp_M = New ElbeZa.SupportAZ.CalcAmountCtl.ucCalcAmount
        Me.uccGifts_F = New ElbeZa.SupportAZ.CalcAmountCtl.ucCalcAmount
        Me.uccSSDisability_M = New ElbeZa.SupportAZ.CalcAmountCtl.ucCalcAmount
        Me.uccInterest_F = New ElbeZa.SupportAZ.CalcAmountCtl.ucCalcAmount
        Me.uccSSRetire_M = New ElbeZa.SupportAZ.CalcAmountCtl.ucCalcAmount
        Me.uccDisabilityIns_F = New ElbeZa.SupportAZ.CalcAmountCtl.ucCalcAmount
        Me.uccTrust_M = New ElbeZa.SupportAZ.CalcAmountCtl.ucCalcAmount
        Me.uccUnEmpMent_F = New ElbeZa.SupportAZ.CalcAmountCtl.ucCalcAmount
        Me.uccPension_M = New ElbeZa.SupportAZ.CalcAmountCtl.ucCalcAmount
        Me.uccWorkersComp_F = New ElbeZa.SupportAZ.CalcAmountCtl.ucCalcAmount
        Me.uccSeverance_M = New ElbeZa.SupportAZ.CalcAmountCtl.ucCalcAmount
        Me.uccSSDisability_F = New ElbeZa.SupportAZ.CalcAmountCtl.ucCalcAmount
        Me.uccRents_M = New ElbeZa.SupportAZ.CalcAmountCtl.ucCalcAmount
        Me.uccSSRetire_F = New ElbeZa.SupportAZ.CalcAmountCtl.ucCalcAmount
        Me.uccBonuses_M = New ElbeZa.SupportAZ.CalcAmountCtl.ucCalcAmount
        Me.uccCapitalGain_M = New ElbeZa.SupportAZ.CalcAmountCtl.ucCalcAmount
        Me.uccTrust_F = New ElbeZa.SupportAZ.CalcAmountCtl.ucCalcAmount
        Me.uccSalaries_M = New ElbeZa.SupportAZ.CalcAmountCtl.ucCalcAmount
        Me.uccBusiness_M = New ElbeZa.SupportAZ.CalcAmountCtl.ucCalcAmount
        Me.uccPension_F = New ElbeZa.SupportAZ.CalcAmountCtl.ucCalcAmount
        Me.Label23 = New System.Windows.Forms.Label
        Me.uccSeverance_F = New ElbeZa.SupportAZ.CalcAmountCtl.ucCalcAmount
        Me.Label17 = New System.Windows.Forms.Label
        Me.uccRents_F = New ElbeZa.SupportAZ.CalcAmountCtl.ucCalcAmount
        Me.Label22 = New System.Windows.Forms.Label
        Me.uccBonuses_F = New ElbeZa.SupportAZ.CalcAmountCtl.ucCalcAmount
        Me.uccCapitalGain_F = New ElbeZa.SupportAZ.CalcAmountCtl.ucCalcAmount
        Me.uccSalaries_F = New ElbeZa.SupportAZ.CalcAmountCtl.ucCalcAmount
        Me.Label21 = New System.Windows.Forms.Label
        Me.uccBusiness_F = New ElbeZa.SupportAZ.CalcAmountCtl.ucCalcAmount
        Me.Label16 = New System.Windows.Forms.Label
        Me.Label11 = New System.Windows.Forms.Label
        Me.Label20 = New System.Windows.Forms.Label
        Me.Label15 = New System.Windows.Forms.Label
        Me.Label3 = New System.Windows.Forms.Label
        Me.Label12 = New System.Windows.Forms.Label
        Me.Label2 = New System.Windows.Forms.Label
        Me.Label14 = New System.Windows.Forms.Label
        Me.Label13 = New System.Windows.Forms.Label
        Me.Panel1.SuspendLayout()
        Me.SuspendLayout()
        '
        'Panel1
        '
        Me.Panel1.Controls.Add(Me.Label25)
        Me.Panel1.Controls.Add(Me.Label18)
        Me.Panel1.Controls.Add(Me.Label1)
        Me.Panel1.Controls.Add(Me.Label24)
        Me.Panel1.Controls.Add(Me.Label9)
        Me.Panel1.Controls.Add(Me.uccOtherIncome_M)
        Me.Panel1.Controls.Add(Me.uccInKindBenfit_M)
        Me.Panel1.Controls.Add(Me.uccCash_M)
        Me.Panel1.Controls.Add(Me.uccGifts_M)
        Me.Panel1.Controls.Add(Me.uccInterest_M)
        Me.Panel1.Controls.Add(Me.uccOtherIncome_F)
        Me.Panel1.Controls.Add(Me.uccDisabilityIns_M)
        Me.Panel1.Controls.Add(Me.uccInKindBenfit_F)
        Me.Panel1.Controls.Add(Me.uccUnEmpMent_M)
        Me.Panel1.Controls.Add(Me.uccCash_F)
        Me.Panel1.Controls.Add(Me.uccWorkersComp_M)
        Me.Panel1.Controls.Add(Me.uccGifts_F)
        Me.Panel1.Controls.Add(Me.uccSSDisability_M)
        Me.Panel1.Controls.Add(Me.uccInterest_F)
        Me.Panel1.Controls.Add(Me.uccSSRetire_M)
        Me.Panel1.Controls.Add(Me.uccDisabilityIns_F)
        Me.Panel1.Controls.Add(Me.uccTrust_M)
        Me.Panel1.Controls.Add(Me.uccUnEmpMent_F)
        Me.Panel1.Controls.Add(Me.uccPension_M)
        Me.Panel1.Controls.Add(Me.uccWorkersComp_F)
        Me.Panel1.Controls.Add(Me.uccSeverance_M)
        Me.Panel1.Controls.Add(Me.uccSSDisability_F)
        Me.Panel1.Controls.Add(Me.uccRents_M)
        Me.Panel1.Controls.Add(Me.uccSSRetire_F)
        Me.Panel1.Controls.Add(Me.uccBonuses_M)
        Me.Panel1.Controls.Add(Me.uccCapitalGain_M)
        Me.Panel1.Controls.Add(Me.uccTrust_F)
        Me.Panel1.Controls.Add(Me.uccSalaries_M)
        Me.Panel1.Controls.Add(Me.uccBusiness_M)
        Me.Panel1.Controls.Add(Me.uccPension_F)
        Me.Panel1.Controls.Add(Me.Label23)
        Me.Panel1.Controls.Add(Me.uccSeverance_F)
        Me.Panel1.Controls.Add(Me.Label17)
        Me.Panel1.Controls.Add(Me.uccRents_F)
        Me.Panel1.Controls.Add(Me.Label22)
        Me.Panel1.Controls.Add(Me.uccBonuses_F)
        Me.Panel1.Controls.Add(Me.uccCapitalGain_F)
        Me.Panel1.Controls.Add(Me.uccSalaries_F)
        Me.Panel1.Controls.Add(Me.Label21)
        Me.Panel1.Controls.Add(Me.uccBusiness_F)
        Me.Panel1.Controls.Add(Me.Label16)
        Me.Panel1.Controls.Add(Me.Label11)
        Me.Panel1.Controls.Add(Me.Label20)
        Me.Panel1.Controls.Add(Me.Label15)
        Me.Panel1.Controls.Add(Me.Label3)
        Me.Panel1.Controls.Add(Me.Label12)
        Me.Panel1.Controls.Add(Me.Label2)
        Me.Panel1.Controls.Add(Me.Label14)
        Me.Panel1.Controls.Add(Me.Label13)
        Me.Panel1.Location = New System.Drawing.Point(1, 2)
        Me.Panel1.Name = "Panel1"
        Me.Panel1.Size = New System.Drawing.Size(749, 535)
        Me.Panel1.TabIndex = 0
        '
        'Label25
        '
        Me.Label25.AutoSize = True
        Me.Label25.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Bold)
        Me.Label25.Location = New System.Drawing.Point(9, 505)
        Me.Label25.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label25.Name = "Label25"
        Me.Label25.Size = New System.Drawing.Size(160, 15)
        Me.Label25.TabIndex = 80
        Me.Label25.Text = "All Other Recurring Income"
        '
        'Label18
        '
        Me.Label18.AutoSize = True
        Me.Label18.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Bold)
        Me.Label18.Location = New System.Drawing.Point(9, 327)
        Me.Label18.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label18.Name = "Label18"
        Me.Label18.Size = New System.Drawing.Size(145, 15)
        Me.Label18.TabIndex = 66
        Me.Label18.Text = "Worker’s Compensation"
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Bold)
        Me.Label1.Location = New System.Drawing.Point(9, 124)
        Me.Label1.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(121, 15)
        Me.Label1.TabIndex = 70
        Me.Label1.Text = "Interest && Dividends"
        '
        'Label24
        '
        Me.Label24.AutoSize = True
        Me.Label24.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Bold)
        Me.Label24.Location = New System.Drawing.Point(9, 385)
        Me.Label24.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label24.Name = "Label24"
        Me.Label24.Size = New System.Drawing.Size(168, 15)
        Me.Label24.TabIndex = 70
        Me.Label24.Text = "Disability Insurance Benefits"
        '
        'Label9
        '
        Me.Label9.AutoSize = True
        Me.Label9.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Bold)
        Me.Label9.Location = New System.Drawing.Point(9, 182)
        Me.Label9.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label9.Name = "Label9"
        Me.Label9.Size = New System.Drawing.Size(92, 15)
        Me.Label9.TabIndex = 56
        Me.Label9.Text = "Severance Pay"
        '
        'uccOtherIncome_M
        '
        Me.uccOtherIncome_M.BackColor = System.Drawing.Color.Transparent
        Me.uccOtherIncome_M.Location = New System.Drawing.Point(610, 501)
        Me.uccOtherIncome_M.Name = "uccOtherIncome_M"
        Me.uccOtherIncome_M.ShowCalc = True
        Me.uccOtherIncome_M.ShowHelp = True
        Me.uccOtherIncome_M.Size = New System.Drawing.Size(128, 27)
        Me.uccOtherIncome_M.TabIndex = 35
        '
        'uccInKindBenfit_M
        '
        Me.uccInKindBenfit_M.BackColor = System.Drawing.Color.Transparent
        Me.uccInKindBenfit_M.Location = New System.Drawing.Point(610, 472)
        Me.uccInKindBenfit_M.Name = "uccInKindBenfit_M"
        Me.uccInKindBenfit_M.ShowCalc = True
        Me.uccInKindBenfit_M.ShowHelp = True
        Me.uccInKindBenfit_M.Size = New System.Drawing.Size(128, 27)
        Me.uccInKindBenfit_M.TabIndex = 34
        '
        'uccCash_M
        '
        Me.uccCash_M.BackColor = System.Drawing.Color.Transparent
        Me.uccCash_M.Location = New System.Drawing.Point(610, 443)
        Me.uccCash_M.Name = "uccCash_M"
        Me.uccCash_M.ShowCalc = True
        Me.uccCash_M.ShowHelp = True
        Me.uccCash_M.Size = New System.Drawing.Size(128, 27)
        Me.uccCash_M.TabIndex = 33
        '
        'uccGifts_M
        '
        Me.uccGifts_M.BackColor = System.Drawing.Color.Transparent
        Me.uccGifts_M.Location = New System.Drawing.Point(610, 414)
        Me.uccGifts_M.Name = "uccGifts_M"
        Me.uccGifts_M.ShowCalc = True
        Me.uccGifts_M.ShowHelp = True
        Me.uccGifts_M.Size = New System.Drawing.Size(128, 27)
        Me.uccGifts_M.TabIndex = 32
        '
        'uccInterest_M
        '
        Me.uccInterest_M.BackColor = System.Drawing.Color.Transparent
        Me.uccInterest_M.Location = New System.Drawing.Point(610, 124)
        Me.uccInterest_M.Name = "uccInterest_M"
        Me.uccInterest_M.ShowCalc = True
        Me.uccInterest_M.ShowHelp = True
        Me.uccInterest_M.Size = New System.Drawing.Size(128, 27)
        Me.uccInterest_M.TabIndex = 22
        '
        'uccOtherIncome_F
        '
        Me.uccOtherIncome_F.BackColor = System.Drawing.Color.Transparent
        Me.uccOtherIncome_F.Location = New System.Drawing.Point(444, 501)
        Me.uccOtherIncome_F.Name = "uccOtherIncome_F"
        Me.uccOtherIncome_F.ShowCalc = True
        Me.uccOtherIncome_F.ShowHelp = True
        Me.uccOtherIncome_F.Size = New System.Drawing.Size(128, 27)
        Me.uccOtherIncome_F.TabIndex = 17
        '
        'uccDisabilityIns_M
        '
        Me.uccDisabilityIns_M.BackColor = System.Drawing.Color.Transparent
        Me.uccDisabilityIns_M.Location = New System.Drawing.Point(610, 385)
        Me.uccDisabilityIns_M.Name = "uccDisabilityIns_M"
        Me.uccDisabilityIns_M.ShowCalc = True
        Me.uccDisabilityIns_M.ShowHelp = True
        Me.uccDisabilityIns_M.Size = New System.Drawing.Size(128, 27)
        Me.uccDisabilityIns_M.TabIndex = 31
        '
        'uccInKindBenfit_F
        '
        Me.uccInKindBenfit_F.BackColor = System.Drawing.Color.Transparent
        Me.uccInKindBenfit_F.Location = New System.Drawing.Point(444, 472)
        Me.uccInKindBenfit_F.Name = "uccInKindBenfit_F"
        Me.uccInKindBenfit_F.ShowCalc = True
        Me.uccInKindBenfit_F.ShowHelp = True
        Me.uccInKindBenfit_F.Size = New System.Drawing.Size(128, 27)
        Me.uccInKindBenfit_F.TabIndex = 16
        '
        'uccUnEmpMent_M
        '
        Me.uccUnEmpMent_M.BackColor = System.Drawing.Color.Transparent
        Me.uccUnEmpMent_M.Location = New System.Drawing.Point(610, 356)
        Me.uccUnEmpMent_M.Name = "uccUnEmpMent_M"
        Me.uccUnEmpMent_M.ShowCalc = True
        Me.uccUnEmpMent_M.ShowHelp = True
        Me.uccUnEmpMent_M.Size = New System.Drawing.Size(128, 27)
        Me.uccUnEmpMent_M.TabIndex = 30
        '
        'uccCash_F
        '
        Me.uccCash_F.BackColor = System.Drawing.Color.Transparent
        Me.uccCash_F.Location = New System.Drawing.Point(444, 443)
        Me.uccCash_F.Name = "uccCash_F"
        Me.uccCash_F.ShowCalc = True
        Me.uccCash_F.ShowHelp = True
        Me.uccCash_F.Size = New System.Drawing.Size(128, 27)
        Me.uccCash_F.TabIndex = 15
        '
        'uccWorkersComp_M
        '
        Me.uccWorkersComp_M.BackColor = System.Drawing.Color.Transparent
        Me.uccWorkersComp_M.Location = New System.Drawing.Point(610, 327)
        Me.uccWorkersComp_M.Name = "uccWorkersComp_M"
        Me.uccWorkersComp_M.ShowCalc = True
        Me.uccWorkersComp_M.ShowHelp = True
        Me.uccWorkersComp_M.Size = New System.Drawing.Size(128, 27)
        Me.uccWorkersComp_M.TabIndex = 29
        '
        'uccGifts_F
        '
        Me.uccGifts_F.BackColor = System.Drawing.Color.Transparent
        Me.uccGifts_F.Location = New System.Drawing.Point(444, 414)
        Me.uccGifts_F.Name = "uccGifts_F"
        Me.uccGifts_F.ShowCalc = True
        Me.uccGifts_F.ShowHelp = True
        Me.uccGifts_F.Size = New System.Drawing.Size(128, 27)
        Me.uccGifts_F.TabIndex = 14
        '
        'uccSSDisability_M
        '
        Me.uccSSDisability_M.BackColor = System.Drawing.Color.Transparent
        Me.uccSSDisability_M.Location = New System.Drawing.Point(611, 298)
        Me.uccSSDisability_M.Name = "uccSSDisability_M"
        Me.uccSSDisability_M.ShowCalc = True
        Me.uccSSDisability_M.ShowHelp = True
        Me.uccSSDisability_M.Size = New System.Drawing.Size(128, 27)
        Me.uccSSDisability_M.TabIndex = 28
        '
        'uccInterest_F
        '
        Me.uccInterest_F.BackColor = System.Drawing.Color.Transparent
        Me.uccInterest_F.Location = New System.Drawing.Point(444, 124)
        Me.uccInterest_F.Name = "uccInterest_F"
        Me.uccInterest_F.ShowCalc = True
        Me.uccInterest_F.ShowHelp = True
        Me.uccInterest_F.Size = New System.Drawing.Size(128, 27)
        Me.uccInterest_F.TabIndex = 4
        '
        'uccSSRetire_M
        '
        Me.uccSSRetire_M.BackColor = System.Drawing.Color.Transparent
        Me.uccSSRetire_M.Location = New System.Drawing.Point(611, 269)
        Me.uccSSRetire_M.Name = "uccSSRetire_M"
        Me.uccSSRetire_M.ShowCalc = True
        Me.uccSSRetire_M.ShowHelp = True
        Me.uccSSRetire_M.Size = New System.Drawing.Size(128, 27)
        Me.uccSSRetire_M.TabIndex = 27
        '
        'uccDisabilityIns_F
        '
        Me.uccDisabilityIns_F.BackColor = System.Drawing.Color.Transparent
        Me.uccDisabilityIns_F.Location = New System.Drawing.Point(444, 385)
        Me.uccDisabilityIns_F.Name = "uccDisabilityIns_F"
        Me.uccDisabilityIns_F.ShowCalc = True
        Me.uccDisabilityIns_F.ShowHelp = True
        Me.uccDisabilityIns_F.Size = New System.Drawing.Size(128, 27)
        Me.uccDisabilityIns_F.TabIndex = 13
        '
        'uccTrust_M
        '
        Me.uccTrust_M.BackColor = System.Drawing.Color.Transparent
        Me.uccTrust_M.Location = New System.Drawing.Point(611, 240)
        Me.uccTrust_M.Name = "uccTrust_M"
        Me.uccTrust_M.ShowCalc = True
        Me.uccTrust_M.ShowHelp = True
        Me.uccTrust_M.Size = New System.Drawing.Size(128, 27)
        Me.uccTrust_M.TabIndex = 26
        '
        'uccUnEmpMent_F
        '
        Me.uccUnEmpMent_F.BackColor = System.Drawing.Color.Transparent
        Me.uccUnEmpMent_F.Location = New System.Drawing.Point(444, 356)
        Me.uccUnEmpMent_F.Name = "uccUnEmpMent_F"
        Me.uccUnEmpMent_F.ShowCalc = True
        Me.uccUnEmpMent_F.ShowHelp = True
        Me.uccUnEmpMent_F.Size = New System.Drawing.Size(128, 27)
        Me.uccUnEmpMent_F.TabIndex = 12
        '
        'uccPension_M
        '
        Me.uccPension_M.BackColor = System.Drawing.Color.Transparent
        Me.uccPension_M.Location = New System.Drawing.Point(611, 211)
        Me.uccPension_M.Name = "uccPension_M"
        Me.uccPension_M.ShowCalc = True
        Me.uccPension_M.ShowHelp = True
        Me.uccPension_M.Size = New System.Drawing.Size(128, 27)
        Me.uccPension_M.TabIndex = 25
        '
        'uccWorkersComp_F
        '
        Me.uccWorkersComp_F.BackColor = System.Drawing.Color.Transparent
        Me.uccWorkersComp_F.Location = New System.Drawing.Point(444, 327)
        Me.uccWorkersComp_F.Name = "uccWorkersComp_F"
        Me.uccWorkersComp_F.ShowCalc = True
        Me.uccWorkersComp_F.ShowHelp = True
        Me.uccWorkersComp_F.Size = New System.Drawing.Size(128, 27)
        Me.uccWorkersComp_F.TabIndex = 11
        '
        'uccSeverance_M
        '
        Me.uccSeverance_M.BackColor = System.Drawing.Color.Transparent
        Me.uccSeverance_M.Location = New System.Drawing.Point(611, 182)
        Me.uccSeverance_M.Name = "uccSeverance_M"
        Me.uccSeverance_M.ShowCalc = True
        Me.uccSeverance_M.ShowHelp = True
        Me.uccSeverance_M.Size = New System.Drawing.Size(128, 27)
        Me.uccSeverance_M.TabIndex = 24
        '
        'uccSSDisability_F
        '
        Me.uccSSDisability_F.BackColor = System.Drawing.Color.Transparent
        Me.uccSSDisability_F.Location = New System.Drawing.Point(445, 298)
        Me.uccSSDisability_F.Name = "uccSSDisability_F"
        Me.uccSSDisability_F.ShowCalc = True
        Me.uccSSDisability_F.ShowHelp = True
        Me.uccSSDisability_F.Size = New System.Drawing.Size(128, 27)
        Me.uccSSDisability_F.TabIndex = 10
        '
        'uccRents_M
        '
        Me.uccRents_M.BackColor = System.Drawing.Color.Transparent
        Me.uccRents_M.Location = New System.Drawing.Point(611, 153)
        Me.uccRents_M.Name = "uccRents_M"
        Me.uccRents_M.ShowCalc = True
        Me.uccRents_M.ShowHelp = True
        Me.uccRents_M.Size = New System.Drawing.Size(128, 27)
        Me.uccRents_M.TabIndex = 23
        '
        'uccSSRetire_F
        '
        Me.uccSSRetire_F.BackColor = System.Drawing.Color.Transparent
        Me.uccSSRetire_F.Location = New System.Drawing.Point(445, 269)
        Me.uccSSRetire_F.Name = "uccSSRetire_F"
        Me.uccSSRetire_F.ShowCalc = True
        Me.uccSSRetire_F.ShowHelp = True
        Me.uccSSRetire_F.Size = New System.Drawing.Size(128, 27)
        Me.uccSSRetire_F.TabIndex = 9
        '
        'uccBonuses_M
        '
        Me.uccBonuses_M.BackColor = System.Drawing.Color.Transparent
        Me.uccBonuses_M.Location = New System.Drawing.Point(611, 66)
        Me.uccBonuses_M.Name = "uccBonuses_M"
        Me.uccBonuses_M.ShowCalc = True
        Me.uccBonuses_M.ShowHelp = True
        Me.uccBonuses_M.Size = New System.Drawing.Size(128, 27)
        Me.uccBonuses_M.TabIndex = 20
        '
        'uccCapitalGain_M
        '
        Me.uccCapitalGain_M.BackColor = System.Drawing.Color.Transparent
        Me.uccCapitalGain_M.Location = New System.Drawing.Point(611, 95)
        Me.uccCapitalGain_M.Name = "uccCapitalGain_M"
        Me.uccCapitalGain_M.ShowCalc = True
        Me.uccCapitalGain_M.ShowHelp = True
        Me.uccCapitalGain_M.Size = New System.Drawing.Size(128, 27)
        Me.uccCapitalGain_M.TabIndex = 21
        '
        'uccTrust_F
        '
        Me.uccTrust_F.BackColor = System.Drawing.Color.Transparent
        Me.uccTrust_F.Location = New System.Drawing.Point(445, 240)
        Me.uccTrust_F.Name = "uccTrust_F"
        Me.uccTrust_F.ShowCalc = True
        Me.uccTrust_F.ShowHelp = True
        Me.uccTrust_F.Size = New System.Drawing.Size(128, 27)
        Me.uccTrust_F.TabIndex = 8
        '
        'uccSalaries_M
        '
        Me.uccSalaries_M.BackColor = System.Drawing.Color.Transparent
        Me.uccSalaries_M.Location = New System.Drawing.Point(611, 7)
        Me.uccSalaries_M.Name = "uccSalaries_M"
        Me.uccSalaries_M.ShowCalc = True
        Me.uccSalaries_M.ShowHelp = True
        Me.uccSalaries_M.Size = New System.Drawing.Size(128, 27)
        Me.uccSalaries_M.TabIndex = 18
        '
        'uccBusiness_M
        '
        Me.uccBusiness_M.BackColor = System.Drawing.Color.Transparent
        Me.uccBusiness_M.Location = New System.Drawing.Point(611, 37)
        Me.uccBusiness_M.Name = "uccBusiness_M"
        Me.uccBusiness_M.ShowCalc = True
        Me.uccBusiness_M.ShowHelp = True
        Me.uccBusiness_M.Size = New System.Drawing.Size(128, 27)
        Me.uccBusiness_M.TabIndex = 19
        '
        'uccPension_F
        '
        Me.uccPension_F.BackColor = System.Drawing.Color.Transparent
        Me.uccPension_F.Location = New System.Drawing.Point(445, 211)
        Me.uccPension_F.Name = "uccPension_F"
        Me.uccPension_F.ShowCalc = True
        Me.uccPension_F.ShowHelp = True
        Me.uccPension_F.Size = New System.Drawing.Size(128, 27)
        Me.uccPension_F.TabIndex = 7
        '
        'Label23
        '
        Me.Label23.AutoSize = True
        Me.Label23.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Bold)
        Me.Label23.Location = New System.Drawing.Point(9, 472)
        Me.Label23.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label23.Name = "Label23"
        Me.Label23.Size = New System.Drawing.Size(144, 15)
        Me.Label23.TabIndex = 78
        Me.Label23.Text = "Value of In-kind Benefits"
        '
        'uccSeverance_F
        '
        Me.uccSeverance_F.BackColor = System.Drawing.Color.Transparent
        Me.uccSeverance_F.Location = New System.Drawing.Point(445, 182)
        Me.uccSeverance_F.Name = "uccSeverance_F"
        Me.uccSeverance_F.ShowCalc = True
        Me.uccSeverance_F.ShowHelp = True
        Me.uccSeverance_F.Size = New System.Drawing.Size(128, 27)
        Me.uccSeverance_F.TabIndex = 6
        '
        'Label17
        '
        Me.Label17.AutoSize = True
        Me.Label17.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Bold)
        Me.Label17.Location = New System.Drawing.Point(9, 298)
        Me.Label17.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label17.Name = "Label17"
        Me.Label17.Size = New System.Drawing.Size(213, 15)
        Me.Label17.TabIndex = 64
        Me.Label17.Text = "Social Security Disability (for parent)"
        '
        'uccRents_F
        '
        Me.uccRents_F.BackColor = System.Drawing.Color.Transparent
        Me.uccRents_F.Location = New System.Drawing.Point(445, 153)
        Me.uccRents_F.Name = "uccRents_F"
        Me.uccRents_F.ShowCalc = True
        Me.uccRents_F.ShowHelp = True
        Me.uccRents_F.Size = New System.Drawing.Size(128, 27)
        Me.uccRents_F.TabIndex = 5
        '
        'Label22
        '
        Me.Label22.AutoSize = True
        Me.Label22.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Bold)
        Me.Label22.Location = New System.Drawing.Point(9, 356)
        Me.Label22.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label22.Name = "Label22"
        Me.Label22.Size = New System.Drawing.Size(177, 15)
        Me.Label22.TabIndex = 68
        Me.Label22.Text = "Unemployment Compensation"
        '
        'uccBonuses_F
        '
        Me.uccBonuses_F.BackColor = System.Drawing.Color.Transparent
        Me.uccBonuses_F.Location = New System.Drawing.Point(445, 66)
        Me.uccBonuses_F.Name = "uccBonuses_F"
        Me.uccBonuses_F.ShowCalc = True
        Me.uccBonuses_F.ShowHelp = True
        Me.uccBonuses_F.Size = New System.Drawing.Size(128, 27)
        Me.uccBonuses_F.TabIndex = 2
        '
        'uccCapitalGain_F
        '
        Me.uccCapitalGain_F.BackColor = System.Drawing.Color.Transparent
        Me.uccCapitalGain_F.Location = New System.Drawing.Point(445, 95)
        Me.uccCapitalGain_F.Name = "uccCapitalGain_F"
        Me.uccCapitalGain_F.ShowCalc = True
        Me.uccCapitalGain_F.ShowHelp = True
        Me.uccCapitalGain_F.Size = New System.Drawing.Size(128, 27)
        Me.uccCapitalGain_F.TabIndex = 3
        '
        'uccSalaries_F
        '
        Me.uccSalaries_F.BackColor = System.Drawing.Color.Transparent
        Me.uccSalaries_F.Location = New System.Drawing.Point(445, 7)
        Me.uccSalaries_F.Name = "uccSalaries_F"
        Me.uccSalaries_F.ShowCalc = True
        Me.uccSalaries_F.ShowHelp = True
        Me.uccSalaries_F.Size = New System.Drawing.Size(128, 27)
        Me.uccSalaries_F.TabIndex = 0
        '
        'Label21
        '
        Me.Label21.AutoSize = True
        Me.Label21.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Bold)
        Me.Label21.Location = New System.Drawing.Point(9, 443)
        Me.Label21.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label21.Name = "Label21"
        Me.Label21.Size = New System.Drawing.Size(163, 15)
        Me.Label21.TabIndex = 76
        Me.Label21.Text = "Unreported Cash Payments"
        '
        'uccBusiness_F
        '
        Me.uccBusiness_F.BackColor = System.Drawing.Color.Transparent
        Me.uccBusiness_F.Location = New System.Drawing.Point(445, 37)
        Me.uccBusiness_F.Name = "uccBusiness_F"
        Me.uccBusiness_F.ShowCalc = True
        Me.uccBusiness_F.ShowHelp = True
        Me.uccBusiness_F.Size = New System.Drawing.Size(128, 27)
        Me.uccBusiness_F.TabIndex = 1
        '
        'Label16
        '
        Me.Label16.AutoSize = True
        Me.Label16.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Bold)
        Me.Label16.Location = New System.Drawing.Point(9, 269)
        Me.Label16.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label16.Name = "Label16"
        Me.Label16.Size = New System.Drawing.Size(225, 15)
        Me.Label16.TabIndex = 62
        Me.Label16.Text = "Social Security Retirement (for parent)"
        '
        'Label11
        '
        Me.Label11.AutoSize = True
        Me.Label11.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Bold)
        Me.Label11.Location = New System.Drawing.Point(9, 153)
        Me.Label11.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label11.Name = "Label11"
        Me.Label11.Size = New System.Drawing.Size(40, 15)
        Me.Label11.TabIndex = 54
        Me.Label11.Text = "Rents"
        '
        'Label20
        '
        Me.Label20.AutoSize = True
        Me.Label20.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Bold)
        Me.Label20.Location = New System.Drawing.Point(9, 414)
        Me.Label20.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label20.Name = "Label20"
        Me.Label20.Size = New System.Drawing.Size(100, 15)
        Me.Label20.TabIndex = 74
        Me.Label20.Text = "Gifts (Recurring)"
        '
        'Label15
        '
        Me.Label15.AutoSize = True
        Me.Label15.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Bold)
        Me.Label15.Location = New System.Drawing.Point(9, 240)
        Me.Label15.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label15.Name = "Label15"
        Me.Label15.Size = New System.Drawing.Size(155, 15)
        Me.Label15.TabIndex = 60
        Me.Label15.Text = "Annuities/Income in trusts"
        '
        'Label3
        '
        Me.Label3.AutoSize = True
        Me.Label3.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Bold)
        Me.Label3.Location = New System.Drawing.Point(9, 66)
        Me.Label3.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(136, 15)
        Me.Label3.TabIndex = 52
        Me.Label3.Text = "Bonuses and Royalties"
        '
        'Label12
        '
        Me.Label12.AutoSize = True
        Me.Label12.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Bold)
        Me.Label12.Location = New System.Drawing.Point(9, 95)
        Me.Label12.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label12.Name = "Label12"
        Me.Label12.Size = New System.Drawing.Size(81, 15)
        Me.Label12.TabIndex = 52
        Me.Label12.Text = "Capital Gains"
        '
        'Label2
        '
        Me.Label2.AutoSize = True
        Me.Label2.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Bold)
        Me.Label2.Location = New System.Drawing.Point(9, 7)
        Me.Label2.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(178, 15)
        Me.Label2.TabIndex = 48
        Me.Label2.Text = "Salaries/Wages/Commissions"
        '
        'Label14
        '
        Me.Label14.AutoSize = True
        Me.Label14.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Bold)
        Me.Label14.Location = New System.Drawing.Point(9, 211)
        Me.Label14.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label14.Name = "Label14"
        Me.Label14.Size = New System.Drawing.Size(60, 15)
        Me.Label14.TabIndex = 58
        Me.Label14.Text = "Pensions"
        '
        'Label13
        '
        Me.Label13.AutoSize = True
        Me.Label13.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Bold)
        Me.Label13.Location = New System.Drawing.Point(9, 37)
        Me.Label13.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label13.Name = "Label13"
        Me.Label13.Size = New System.Drawing.Size(159, 15)
        Me.Label13.TabIndex = 49
        Me.Label13.Text = "Business/Self-employment"
        '
        'Income
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(96.0!, 96.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Dpi
        Me.AutoScroll = True
        Me.BackColor = System.Drawing.Color.Transparent
        Me.Controls.Add(Me.Panel1)
        Me.Name = "Income"
        Me.Size = New System.Drawing.Size(780, 574)
        Me.Panel1.ResumeLayout(False)
        Me.Panel1.PerformLayout()
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents Panel1 As System.Windows.Forms.Panel
    Friend WithEvents Label25 As System.Windows.Forms.Label
    Friend WithEvents Label18 As System.Windows.Forms.Label
    Friend WithEvents Label24 As System.Windows.Forms.Label
    Friend WithEvents Label9 As System.Windows.Forms.Label
    Friend WithEvents uccOtherIncome_M As ElbeZa.SupportAZ.CalcAmountCtl.ucCalcAmount
    Friend WithEvents uccInKindBenfit_M As ElbeZa.SupportAZ.CalcAmountCtl.ucCalcAmount
    Friend WithEvents uccCash_M As ElbeZa.SupportAZ.CalcAmountCtl.ucCalcAmount
    Friend WithEvents uccGifts_M As ElbeZa.SupportAZ.CalcAmountCtl.ucCalcAmount
    Friend WithEvents uccOtherIncome_F As ElbeZa.SupportAZ.CalcAmountCtl.ucCalcAmount
    Friend WithEvents uccDisabilityIns_M As ElbeZa.SupportAZ.CalcAmountCtl.ucCalcAmount
    Friend WithEvents uccInKindBenfit_F As ElbeZa.SupportAZ.CalcAmountCtl.ucCalcAmount
    Friend WithEvents uccUnEmpMent_M As ElbeZa.SupportAZ.CalcAmountCtl.ucCalcAmount
    Friend WithEvents uccCash_F As ElbeZa.SupportAZ.CalcAmountCtl.ucCalcAmount
    Friend WithEvents uccWorkersComp_M As ElbeZa.SupportAZ.CalcAmountCtl.ucCalcAmount
    Friend WithEvents uccGifts_F As ElbeZa.SupportAZ.CalcAmountCtl.ucCalcAmount
    Friend WithEvents uccSSDisability_M As ElbeZa.SupportAZ.CalcAmountCtl.ucCalcAmount
    Friend WithEvents uccSSRetire_M As ElbeZa.SupportAZ.CalcAmountCtl.ucCalcAmount
    Friend WithEvents uccDisabilityIns_F As ElbeZa.SupportAZ.CalcAmountCtl.ucCalcAmount
    Friend WithEvents uccTrust_M As ElbeZa.SupportAZ.CalcAmountCtl.ucCalcAmount
    Friend WithEvents uccUnEmpMent_F As ElbeZa.SupportAZ.CalcAmountCtl.ucCalcAmount
    Friend WithEvents uccPension_M As ElbeZa.SupportAZ.CalcAmountCtl.ucCalcAmount
    Friend WithEvents uccWorkersComp_F As ElbeZa.SupportAZ.CalcAmountCtl.ucCalcAmount
    Friend WithEvents uccSeverance_M As ElbeZa.SupportAZ.CalcAmountCtl.ucCalcAmount
    Friend WithEvents uccSSDisability_F As ElbeZa.SupportAZ.CalcAmountCtl.ucCalcAmount
    Friend WithEvents uccRents_M As ElbeZa.SupportAZ.CalcAmountCtl.ucCalcAmount
    Friend WithEvents uccSSRetire_F As ElbeZa.SupportAZ.CalcAmountCtl.ucCalcAmount
    Friend WithEvents uccCapitalGain_M As ElbeZa.SupportAZ.CalcAmountCtl.ucCalcAmount
    Friend WithEvents uccTrust_F As ElbeZa.SupportAZ.CalcAmountCtl.ucCalcAmount
    Friend WithEvents uccSalaries_M As ElbeZa.SupportAZ.CalcAmountCtl.ucCalcAmount
    Friend WithEvents uccBusiness_M As ElbeZa.SupportAZ.CalcAmountCtl.ucCalcAmount
    Friend WithEvents uccPension_F As ElbeZa.SupportAZ.CalcAmountCtl.ucCalcAmount
    Friend WithEvents Label23 As System.Windows.Forms.Label
    Friend WithEvents uccSeverance_F As ElbeZa.SupportAZ.CalcAmountCtl.ucCalcAmount
    Friend WithEvents Label17 As System.Windows.Forms.Label
    Friend WithEvents uccRents_F As ElbeZa.SupportAZ.CalcAmountCtl.ucCalcAmount
    Friend WithEvents Label22 As System.Windows.Forms.Label
    Friend WithEvents uccCapitalGain_F As ElbeZa.SupportAZ.CalcAmountCtl.ucCalcAmount
    Friend WithEvents uccSalaries_F As ElbeZa.SupportAZ.CalcAmountCtl.ucCalcAmount
    Friend WithEvents Label21 As System.Windows.Forms.Label
    Friend WithEvents uccBusiness_F As ElbeZa.SupportAZ.CalcAmountCtl.ucCalcAmount
    Friend WithEvents Label16 As System.Windows.Forms.Label
    Friend WithEvents Label11 As System.Windows.Forms.Label
    Friend WithEvents Label20 As System.Windows.Forms.Label
    Friend WithEvents Label15 As System.Windows.Forms.Label
    Friend WithEvents Label12 As System.Windows.Forms.Label
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents Label14 As System.Windows.Forms.Label
    Friend WithEvents Label13 As System.Windows.Forms.Label
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents uccInterest_M As ElbeZa.SupportAZ.CalcAmountCtl.ucCalcAmount
    Friend WithEvents uccInterest_F As ElbeZa.SupportAZ.CalcAmountCtl.ucCalcAmount
    Friend WithEvents uccBonuses_M As ElbeZa.SupportAZ.CalcAmountCtl.ucCalcAmount
    Friend WithEvents uccBonuses_F As ElbeZa.SupportAZ.CalcAmountCtl.ucCalcAmount
    Friend WithEvents Label3 As System.Windows.Forms.Label

End Class
