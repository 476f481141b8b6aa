Namespace Controls
Partial Class PartDAToDB
    Inherits System.Windows.Forms.UserControl

    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponentPart3()
        Dim appearance8 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        ' 
        'uccDA_T_Other3_F
        ' 
        Me.uccDA_T_Other3_F.Name = "uccDA_T_Other3_F"
        Me.uccDA_T_Other3_F.ShowCalc = True
        Me.uccDA_T_Other3_F.ShowHelp = True
        Me.uccDA_T_Other3_F.Size = New System.Drawing.Size(128, 25)
        Me.uccDA_T_Other3_F.TabIndex = 25
        ' 
        'uccDA_H_Other4_Child
        ' 
        Me.uccDA_H_Other4_Child.BackColor = System.Drawing.Color.Transparent
        Me.uccDA_H_Other4_Child.Location = New System.Drawing.Point(250, 858)
        Me.uccDA_H_Other4_Child.Name = "uccDA_H_Other4_Child"
        Me.uccDA_H_Other4_Child.ShowCalc = True
        Me.uccDA_H_Other4_Child.ShowHelp = True
        Me.uccDA_H_Other4_Child.Size = New System.Drawing.Size(128, 25)
        Me.uccDA_H_Other4_Child.TabIndex = 86
        ' 
        'uccDA_TOrH_Other3_Child
        ' 
        Me.uccDA_TOrH_Other3_Child.BackColor = System.Drawing.Color.Transparent
        Me.uccDA_TOrH_Other3_Child.Location = New System.Drawing.Point(250, 1176)
        Me.uccDA_TOrH_Other3_Child.Name = "uccDA_TOrH_Other3_Child"
        Me.uccDA_TOrH_Other3_Child.ShowCalc = True
        Me.uccDA_TOrH_Other3_Child.ShowHelp = True
        Me.uccDA_TOrH_Other3_Child.Size = New System.Drawing.Size(128, 25)
        Me.uccDA_TOrH_Other3_Child.TabIndex = 119
        ' 
        'uccDA_H_RealEstateTax_F
        ' 
        Me.uccDA_H_RealEstateTax_F.BackColor = System.Drawing.Color.Transparent
        Me.uccDA_H_RealEstateTax_F.Location = New System.Drawing.Point(125, 387)
        Me.uccDA_H_RealEstateTax_F.Name = "uccDA_H_RealEstateTax_F"
        Me.uccDA_H_RealEstateTax_F.ShowCalc = True
        Me.uccDA_H_RealEstateTax_F.ShowHelp = True
        Me.uccDA_H_RealEstateTax_F.Size = New System.Drawing.Size(128, 25)
        Me.uccDA_H_RealEstateTax_F.TabIndex = 34
        ' 
        'uccDA_H_Other3_Child
        ' 
        Me.uccDA_H_Other3_Child.BackColor = System.Drawing.Color.Transparent
        Me.uccDA_H_Other3_Child.Location = New System.Drawing.Point(250, 831)
        Me.uccDA_H_Other3_Child.Name = "uccDA_H_Other3_Child"
        Me.uccDA_H_Other3_Child.ShowCalc = True
        Me.uccDA_H_Other3_Child.ShowHelp = True
        Me.uccDA_H_Other3_Child.Size = New System.Drawing.Size(128, 25)
        Me.uccDA_H_Other3_Child.TabIndex = 83
        ' 
        'uccDA_TOrH_Other_Child
        ' 
        Me.uccDA_TOrH_Other_Child.BackColor = System.Drawing.Color.Transparent
        Me.uccDA_TOrH_Other_Child.Location = New System.Drawing.Point(250, 1092)
        Me.uccDA_TOrH_Other_Child.Name = "uccDA_TOrH_Other_Child"
        Me.uccDA_TOrH_Other_Child.ShowCalc = True
        Me.uccDA_TOrH_Other_Child.ShowHelp = True
        Me.uccDA_TOrH_Other_Child.Size = New System.Drawing.Size(128, 25)
        Me.uccDA_TOrH_Other_Child.TabIndex = 110
        ' 
        'uccDA_T_Other1_M
        ' 
        Me.uccDA_T_Other1_M.BackColor = System.Drawing.Color.Transparent
        Me.uccDA_T_Other1_M.Location = New System.Drawing.Point(0, 247)
        Me.uccDA_T_Other1_M.Name = "uccDA_T_Other1_M"
        Me.uccDA_T_Other1_M.ShowCalc = True
        Me.uccDA_T_Other1_M.ShowHelp = True
        Me.uccDA_T_Other1_M.Size = New System.Drawing.Size(128, 25)
        Me.uccDA_T_Other1_M.TabIndex = 18
        ' 
        'uccDA_H_Other_Child
        ' 
        Me.uccDA_H_Other_Child.BackColor = System.Drawing.Color.Transparent
        Me.uccDA_H_Other_Child.Location = New System.Drawing.Point(250, 747)
        Me.uccDA_H_Other_Child.Name = "uccDA_H_Other_Child"
        Me.uccDA_H_Other_Child.ShowCalc = True
        Me.uccDA_H_Other_Child.ShowHelp = True
        Me.uccDA_H_Other_Child.Size = New System.Drawing.Size(128, 25)
        Me.uccDA_H_Other_Child.TabIndex = 74
        ' 
        'uccDA_TOrH_Plumber_Child
        ' 
        Me.uccDA_TOrH_Plumber_Child.BackColor = System.Drawing.Color.Transparent
        Me.uccDA_TOrH_Plumber_Child.Location = New System.Drawing.Point(250, 1010)
        Me.uccDA_TOrH_Plumber_Child.Name = "uccDA_TOrH_Plumber_Child"
        Me.uccDA_TOrH_Plumber_Child.ShowCalc = True
        Me.uccDA_TOrH_Plumber_Child.ShowHelp = True
        Me.uccDA_TOrH_Plumber_Child.Size = New System.Drawing.Size(128, 25)
        Me.uccDA_TOrH_Plumber_Child.TabIndex = 101
        ' 
        'uccDA_T_Other3_M
        ' 
        Me.uccDA_T_Other3_M.BackColor = System.Drawing.Color.Transparent
        Me.uccDA_T_Other3_M.Location = New System.Drawing.Point(0, 299)
        Me.uccDA_T_Other3_M.Name = "uccDA_T_Other3_M"
        Me.uccDA_T_Other3_M.ShowCalc = True
        Me.uccDA_T_Other3_M.ShowHelp = True
        Me.uccDA_T_Other3_M.Size = New System.Drawing.Size(128, 25)
        Me.uccDA_T_Other3_M.TabIndex = 24
        ' 
        'uccDA_H_LawnCare_Child
        ' 
        Me.uccDA_H_LawnCare_Child.BackColor = System.Drawing.Color.Transparent
        Me.uccDA_H_LawnCare_Child.Location = New System.Drawing.Point(250, 665)
        Me.uccDA_H_LawnCare_Child.Name = "uccDA_H_LawnCare_Child"
        Me.uccDA_H_LawnCare_Child.ShowCalc = True
        Me.uccDA_H_LawnCare_Child.ShowHelp = True
        Me.uccDA_H_LawnCare_Child.Size = New System.Drawing.Size(128, 25)
        Me.uccDA_H_LawnCare_Child.TabIndex = 65
        ' 
        'uccDA_TOrH_Mobile_Child
        ' 
        Me.uccDA_TOrH_Mobile_Child.BackColor = System.Drawing.Color.Transparent
        Me.uccDA_TOrH_Mobile_Child.Location = New System.Drawing.Point(250, 930)
        Me.uccDA_TOrH_Mobile_Child.Name = "uccDA_TOrH_Mobile_Child"
        Me.uccDA_TOrH_Mobile_Child.ShowCalc = True
        Me.uccDA_TOrH_Mobile_Child.ShowHelp = True
        Me.uccDA_TOrH_Mobile_Child.Size = New System.Drawing.Size(128, 25)
        Me.uccDA_TOrH_Mobile_Child.TabIndex = 92
        ' 
        'uccDA_T_Gas_M
        ' 
        Me.uccDA_T_Gas_M.BackColor = System.Drawing.Color.Transparent
        Me.uccDA_T_Gas_M.Location = New System.Drawing.Point(0, 143)
        Me.uccDA_T_Gas_M.Name = "uccDA_T_Gas_M"
        Me.uccDA_T_Gas_M.ShowCalc = True
        Me.uccDA_T_Gas_M.ShowHelp = True
        Me.uccDA_T_Gas_M.Size = New System.Drawing.Size(128, 25)
        Me.uccDA_T_Gas_M.TabIndex = 6
        ' 
        'uccDA_H_Water_Child
        ' 
        Me.uccDA_H_Water_Child.BackColor = System.Drawing.Color.Transparent
        Me.uccDA_H_Water_Child.Location = New System.Drawing.Point(250, 585)
        Me.uccDA_H_Water_Child.Name = "uccDA_H_Water_Child"
        Me.uccDA_H_Water_Child.ShowCalc = True
        Me.uccDA_H_Water_Child.ShowHelp = True
        Me.uccDA_H_Water_Child.Size = New System.Drawing.Size(128, 25)
        Me.uccDA_H_Water_Child.TabIndex = 56
        ' 
        'uccDA_TOrH_Other1_Child
        ' 
        Me.uccDA_TOrH_Other1_Child.BackColor = System.Drawing.Color.Transparent
        Me.uccDA_TOrH_Other1_Child.Location = New System.Drawing.Point(250, 1120)
        Me.uccDA_TOrH_Other1_Child.Name = "uccDA_TOrH_Other1_Child"
        Me.uccDA_TOrH_Other1_Child.ShowCalc = True
        Me.uccDA_TOrH_Other1_Child.ShowHelp = True
        Me.uccDA_TOrH_Other1_Child.Size = New System.Drawing.Size(128, 25)
        Me.uccDA_TOrH_Other1_Child.TabIndex = 113
        ' 
        'uccDA_T_Other1_F
        ' 
        Me.uccDA_T_Other1_F.BackColor = System.Drawing.Color.Transparent
        Me.uccDA_T_Other1_F.Location = New System.Drawing.Point(125, 247)
        Me.uccDA_T_Other1_F.Name = "uccDA_T_Other1_F"
        Me.uccDA_T_Other1_F.ShowCalc = True
        Me.uccDA_T_Other1_F.ShowHelp = True
        Me.uccDA_T_Other1_F.Size = New System.Drawing.Size(128, 25)
        Me.uccDA_T_Other1_F.TabIndex = 19
        ' 
        'uccDA_H_Other1_Child
        ' 
        Me.uccDA_H_Other1_Child.BackColor = System.Drawing.Color.Transparent
        Me.uccDA_H_Other1_Child.Location = New System.Drawing.Point(250, 775)
        Me.uccDA_H_Other1_Child.Name = "uccDA_H_Other1_Child"
        Me.uccDA_H_Other1_Child.ShowCalc = True
        Me.uccDA_H_Other1_Child.ShowHelp = True
        Me.uccDA_H_Other1_Child.Size = New System.Drawing.Size(128, 25)
        Me.uccDA_H_Other1_Child.TabIndex = 77
        ' 
        'uccDA_TOrH_Equipment_Child
        ' 
        Me.uccDA_TOrH_Equipment_Child.BackColor = System.Drawing.Color.Transparent
        Me.uccDA_TOrH_Equipment_Child.Location = New System.Drawing.Point(250, 1037)
        Me.uccDA_TOrH_Equipment_Child.Name = "uccDA_TOrH_Equipment_Child"
        Me.uccDA_TOrH_Equipment_Child.ShowCalc = True
        Me.uccDA_TOrH_Equipment_Child.ShowHelp = True
        Me.uccDA_TOrH_Equipment_Child.Size = New System.Drawing.Size(128, 25)
        Me.uccDA_TOrH_Equipment_Child.TabIndex = 104
        ' 
        'uccDA_H_OtherMortLoan3_Child
        ' 
        Me.uccDA_H_OtherMortLoan3_Child.BackColor = System.Drawing.Color.Transparent
        Me.uccDA_H_OtherMortLoan3_Child.Location = New System.Drawing.Point(250, 503)
        Me.uccDA_H_OtherMortLoan3_Child.Name = "uccDA_H_OtherMortLoan3_Child"
        Me.uccDA_H_OtherMortLoan3_Child.ShowCalc = True
        Me.uccDA_H_OtherMortLoan3_Child.ShowHelp = True
        Me.uccDA_H_OtherMortLoan3_Child.Size = New System.Drawing.Size(128, 25)
        Me.uccDA_H_OtherMortLoan3_Child.TabIndex = 47
        ' 
        'uccDA_H_Maint_Child
        ' 
        Me.uccDA_H_Maint_Child.BackColor = System.Drawing.Color.Transparent
        Me.uccDA_H_Maint_Child.Location = New System.Drawing.Point(250, 692)
        Me.uccDA_H_Maint_Child.Name = "uccDA_H_Maint_Child"
        Me.uccDA_H_Maint_Child.ShowCalc = True
        Me.uccDA_H_Maint_Child.ShowHelp = True
        Me.uccDA_H_Maint_Child.Size = New System.Drawing.Size(128, 25)
        Me.uccDA_H_Maint_Child.TabIndex = 68
        ' 
        'uccDA_TOrH_SvcContracts_Child
        ' 
        Me.uccDA_TOrH_SvcContracts_Child.BackColor = System.Drawing.Color.Transparent
        Me.uccDA_TOrH_SvcContracts_Child.Location = New System.Drawing.Point(250, 957)
        Me.uccDA_TOrH_SvcContracts_Child.Name = "uccDA_TOrH_SvcContracts_Child"
        Me.uccDA_TOrH_SvcContracts_Child.ShowCalc = True
        Me.uccDA_TOrH_SvcContracts_Child.ShowHelp = True
        Me.uccDA_TOrH_SvcContracts_Child.Size = New System.Drawing.Size(128, 25)
        Me.uccDA_TOrH_SvcContracts_Child.TabIndex = 95
        ' 
        'uccDA_T_Gas_F
        ' 
        Me.uccDA_T_Gas_F.BackColor = System.Drawing.Color.Transparent
        Me.uccDA_T_Gas_F.Location = New System.Drawing.Point(125, 143)
        Me.uccDA_T_Gas_F.Name = "uccDA_T_Gas_F"
        Me.uccDA_T_Gas_F.ShowCalc = True
        Me.uccDA_T_Gas_F.ShowHelp = True
        Me.uccDA_T_Gas_F.Size = New System.Drawing.Size(128, 25)
        Me.uccDA_T_Gas_F.TabIndex = 7
        ' 
        'uccDA_H_GarbageRemoval_Child
        ' 
        Me.uccDA_H_GarbageRemoval_Child.BackColor = System.Drawing.Color.Transparent
        Me.uccDA_H_GarbageRemoval_Child.Location = New System.Drawing.Point(250, 612)
        Me.uccDA_H_GarbageRemoval_Child.Name = "uccDA_H_GarbageRemoval_Child"
        Me.uccDA_H_GarbageRemoval_Child.ShowCalc = True
        Me.uccDA_H_GarbageRemoval_Child.ShowHelp = True
        Me.uccDA_H_GarbageRemoval_Child.Size = New System.Drawing.Size(128, 25)
        Me.uccDA_H_GarbageRemoval_Child.TabIndex = 59
        ' 
        'uccDA_H_HomeIns_Child
        ' 
        Me.uccDA_H_HomeIns_Child.BackColor = System.Drawing.Color.Transparent
        Me.uccDA_H_HomeIns_Child.Location = New System.Drawing.Point(250, 413)
        Me.uccDA_H_HomeIns_Child.Name = "uccDA_H_HomeIns_Child"
        Me.uccDA_H_HomeIns_Child.ShowCalc = True
        Me.uccDA_H_HomeIns_Child.ShowHelp = True
        Me.uccDA_H_HomeIns_Child.Size = New System.Drawing.Size(128, 25)
        Me.uccDA_H_HomeIns_Child.TabIndex = 38
        ' 
        'uccDA_H_Heat_Child
        ' 
        Me.uccDA_H_Heat_Child.BackColor = System.Drawing.Color.Transparent
        Me.uccDA_H_Heat_Child.Location = New System.Drawing.Point(250, 533)
        Me.uccDA_H_Heat_Child.Name = "uccDA_H_Heat_Child"
        Me.uccDA_H_Heat_Child.ShowCalc = True
        Me.uccDA_H_Heat_Child.ShowHelp = True
        Me.uccDA_H_Heat_Child.Size = New System.Drawing.Size(128, 25)
        Me.uccDA_H_Heat_Child.TabIndex = 50
        ' 
        'uccDA_T_Other_M
        ' 
        Me.uccDA_T_Other_M.BackColor = System.Drawing.Color.Transparent
        Me.uccDA_T_Other_M.Location = New System.Drawing.Point(0, 221)
        Me.uccDA_T_Other_M.Name = "uccDA_T_Other_M"
        Me.uccDA_T_Other_M.ShowCalc = True
        Me.uccDA_T_Other_M.ShowHelp = True
        Me.uccDA_T_Other_M.Size = New System.Drawing.Size(128, 25)
        Me.uccDA_T_Other_M.TabIndex = 15
        ' 
        'uccDA_TOrH_Other2_Child
        ' 
        Me.uccDA_TOrH_Other2_Child.BackColor = System.Drawing.Color.Transparent
        Me.uccDA_TOrH_Other2_Child.Location = New System.Drawing.Point(250, 1148)
        Me.uccDA_TOrH_Other2_Child.Name = "uccDA_TOrH_Other2_Child"
        Me.uccDA_TOrH_Other2_Child.ShowCalc = True
        Me.uccDA_TOrH_Other2_Child.ShowHelp = True
        Me.uccDA_TOrH_Other2_Child.Size = New System.Drawing.Size(128, 25)
        Me.uccDA_TOrH_Other2_Child.TabIndex = 116
        ' 
        'uccDA_H_OtherMortLoan1_Child
        ' 
        Me.uccDA_H_OtherMortLoan1_Child.BackColor = System.Drawing.Color.Transparent
        Me.uccDA_H_OtherMortLoan1_Child.Location = New System.Drawing.Point(250, 451)
        Me.uccDA_H_OtherMortLoan1_Child.Name = "uccDA_H_OtherMortLoan1_Child"
        Me.uccDA_H_OtherMortLoan1_Child.ShowCalc = True
        Me.uccDA_H_OtherMortLoan1_Child.ShowHelp = True
        Me.uccDA_H_OtherMortLoan1_Child.Size = New System.Drawing.Size(128, 25)
        Me.uccDA_H_OtherMortLoan1_Child.TabIndex = 41
        ' 
        'uccDA_H_Other2_Child
        ' 
        Me.uccDA_H_Other2_Child.BackColor = System.Drawing.Color.Transparent
        Me.uccDA_H_Other2_Child.Location = New System.Drawing.Point(250, 803)
        Me.uccDA_H_Other2_Child.Name = "uccDA_H_Other2_Child"
        Me.uccDA_H_Other2_Child.ShowCalc = True
        Me.uccDA_H_Other2_Child.ShowHelp = True
        Me.uccDA_H_Other2_Child.Size = New System.Drawing.Size(128, 25)
        Me.uccDA_H_Other2_Child.TabIndex = 80
        ' 
        'uccDA_TOrH_IntenetChg_Child
        ' 
        Me.uccDA_TOrH_IntenetChg_Child.BackColor = System.Drawing.Color.Transparent
        Me.uccDA_TOrH_IntenetChg_Child.Location = New System.Drawing.Point(250, 1064)
        Me.uccDA_TOrH_IntenetChg_Child.Name = "uccDA_TOrH_IntenetChg_Child"
        Me.uccDA_TOrH_IntenetChg_Child.ShowCalc = True
        Me.uccDA_TOrH_IntenetChg_Child.ShowHelp = True
        Me.uccDA_TOrH_IntenetChg_Child.Size = New System.Drawing.Size(128, 25)
        Me.uccDA_TOrH_IntenetChg_Child.TabIndex = 107
        ' 
        'uccDA_T_Other4_Child
        ' 
        Me.uccDA_T_Other4_Child.BackColor = System.Drawing.Color.Transparent
        Me.uccDA_T_Other4_Child.Location = New System.Drawing.Point(250, 325)
        Me.uccDA_T_Other4_Child.Name = "uccDA_T_Other4_Child"
        Me.uccDA_T_Other4_Child.ShowCalc = True
        Me.uccDA_T_Other4_Child.ShowHelp = True
        Me.uccDA_T_Other4_Child.Size = New System.Drawing.Size(128, 25)
        Me.uccDA_T_Other4_Child.TabIndex = 29
        ' 
        'uccDA_H_Repairs_Child
        ' 
        Me.uccDA_H_Repairs_Child.BackColor = System.Drawing.Color.Transparent
        Me.uccDA_H_Repairs_Child.Location = New System.Drawing.Point(250, 719)
        Me.uccDA_H_Repairs_Child.Name = "uccDA_H_Repairs_Child"
        Me.uccDA_H_Repairs_Child.ShowCalc = True
        Me.uccDA_H_Repairs_Child.ShowHelp = True
        Me.uccDA_H_Repairs_Child.Size = New System.Drawing.Size(128, 25)
        Me.uccDA_H_Repairs_Child.TabIndex = 71
        ' 
        'uccDA_TOrH_CableTV_Child
        ' 
        Me.uccDA_TOrH_CableTV_Child.BackColor = System.Drawing.Color.Transparent
        Me.uccDA_TOrH_CableTV_Child.Location = New System.Drawing.Point(250, 983)
        Me.uccDA_TOrH_CableTV_Child.Name = "uccDA_TOrH_CableTV_Child"
        Me.uccDA_TOrH_CableTV_Child.ShowCalc = True
        Me.uccDA_TOrH_CableTV_Child.ShowHelp = True
        Me.uccDA_TOrH_CableTV_Child.Size = New System.Drawing.Size(128, 25)
        Me.uccDA_TOrH_CableTV_Child.TabIndex = 98
        ' 
        'uccDA_H_Mortgage_Child
        ' 
        Me.uccDA_H_Mortgage_Child.BackColor = System.Drawing.Color.Transparent
        Me.uccDA_H_Mortgage_Child.Location = New System.Drawing.Point(250, 361)
        Me.uccDA_H_Mortgage_Child.Name = "uccDA_H_Mortgage_Child"
        Me.uccDA_H_Mortgage_Child.ShowCalc = True
        Me.uccDA_H_Mortgage_Child.ShowHelp = True
        Me.uccDA_H_Mortgage_Child.Size = New System.Drawing.Size(128, 25)
        Me.uccDA_H_Mortgage_Child.TabIndex = 32
        ' 
        'uccDA_H_SnowRemoval_Child
        ' 
        Me.uccDA_H_SnowRemoval_Child.BackColor = System.Drawing.Color.Transparent
        Me.uccDA_H_SnowRemoval_Child.Location = New System.Drawing.Point(250, 638)
        Me.uccDA_H_SnowRemoval_Child.Name = "uccDA_H_SnowRemoval_Child"
        Me.uccDA_H_SnowRemoval_Child.ShowCalc = True
        Me.uccDA_H_SnowRemoval_Child.ShowHelp = True
        Me.uccDA_H_SnowRemoval_Child.Size = New System.Drawing.Size(128, 25)
        Me.uccDA_H_SnowRemoval_Child.TabIndex = 62
        ' 
        'uneDA_Total_Child
        ' 
        appearance8.BackColor = System.Drawing.Color.Red
        appearance8.BackColorDisabled = System.Drawing.Color.Red
        appearance8.FontData.BoldAsString = "False"
        appearance8.FontData.Name = "Courier New"
        appearance8.ForeColorDisabled = System.Drawing.Color.White
        Me.uneDA_Total_Child.Appearance = appearance8
        Me.uneDA_Total_Child.BackColor = System.Drawing.Color.Red
        Me.uneDA_Total_Child.Enabled = False
        Me.uneDA_Total_Child.Font = New System.Drawing.Font("Courier New", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.uneDA_Total_Child.FormatString = "#,##0;-#,##0"
        Me.uneDA_Total_Child.Location = New System.Drawing.Point(264, 1238)
        Me.uneDA_Total_Child.MaskInput = "-nnn,nnn,nnn,nnn,nnn"
        Me.uneDA_Total_Child.Name = "uneDA_Total_Child"
        Me.uneDA_Total_Child.PromptChar = " "c
        Me.uneDA_Total_Child.Size = New System.Drawing.Size(92, 23)
        Me.uneDA_Total_Child.TabIndex = 125
        Me.uneDA_Total_Child.TabNavigation = Infragistics.Win.UltraWinMaskedEdit.MaskedEditTabNavigation.NextControl
        Me.uneDA_Total_Child.TabStop = False
        ' 
        'uccDA_TOrH_Tel_Child
        ' 
        Me.uccDA_TOrH_Tel_Child.BackColor = System.Drawing.Color.Transparent
        Me.uccDA_TOrH_Tel_Child.Location = New System.Drawing.Point(250, 903)
        Me.uccDA_TOrH_Tel_Child.Name = "uccDA_TOrH_Tel_Child"
        Me.uccDA_TOrH_Tel_Child.ShowCalc = True
        Me.uccDA_TOrH_Tel_Child.ShowHelp = True
        Me.uccDA_TOrH_Tel_Child.Size = New System.Drawing.Size(128, 25)
        Me.uccDA_TOrH_Tel_Child.TabIndex = 89
        ' 
        'uccDA_T_Heat_M
        ' 
        Me.uccDA_T_Heat_M.BackColor = System.Drawing.Color.Transparent
        Me.uccDA_T_Heat_M.Location = New System.Drawing.Point(0, 117)
        Me.uccDA_T_Heat_M.Name = "uccDA_T_Heat_M"
        Me.uccDA_T_Heat_M.ShowCalc = True
        Me.uccDA_T_Heat_M.ShowHelp = True
        Me.uccDA_T_Heat_M.Size = New System.Drawing.Size(128, 25)
        Me.uccDA_T_Heat_M.TabIndex = 3
        ' 
        'uccDA_H_Gas_Child
        ' 
        Me.uccDA_H_Gas_Child.BackColor = System.Drawing.Color.Transparent
        Me.uccDA_H_Gas_Child.Location = New System.Drawing.Point(250, 558)
        Me.uccDA_H_Gas_Child.Name = "uccDA_H_Gas_Child"
        Me.uccDA_H_Gas_Child.ShowCalc = True
        Me.uccDA_H_Gas_Child.ShowHelp = True
        Me.uccDA_H_Gas_Child.Size = New System.Drawing.Size(128, 25)
        Me.uccDA_H_Gas_Child.TabIndex = 53
        ' 
        'uccDA_T_Other2_Child
        ' 
        Me.uccDA_T_Other2_Child.BackColor = System.Drawing.Color.Transparent
        Me.uccDA_T_Other2_Child.Location = New System.Drawing.Point(250, 273)
        Me.uccDA_T_Other2_Child.Name = "uccDA_T_Other2_Child"
        Me.uccDA_T_Other2_Child.ShowCalc = True
        Me.uccDA_T_Other2_Child.ShowHelp = True
        Me.uccDA_T_Other2_Child.Size = New System.Drawing.Size(128, 25)
        Me.uccDA_T_Other2_Child.TabIndex = 23
        ' 
        'uccDA_H_OtherMortLoan2_Child
        ' 
        Me.uccDA_H_OtherMortLoan2_Child.BackColor = System.Drawing.Color.Transparent
        Me.uccDA_H_OtherMortLoan2_Child.Location = New System.Drawing.Point(250, 477)
        Me.uccDA_H_OtherMortLoan2_Child.Name = "uccDA_H_OtherMortLoan2_Child"
        Me.uccDA_H_OtherMortLoan2_Child.ShowCalc = True
        Me.uccDA_H_OtherMortLoan2_Child.ShowHelp = True
        Me.uccDA_H_OtherMortLoan2_Child.Size = New System.Drawing.Size(128, 25)
        Me.uccDA_H_OtherMortLoan2_Child.TabIndex = 44
        ' 
        'uccDA_T_Ins_Child
        ' 
        Me.uccDA_T_Ins_Child.BackColor = System.Drawing.Color.Transparent
        Me.uccDA_T_Ins_Child.Location = New System.Drawing.Point(250, 169)
        Me.uccDA_T_Ins_Child.Name = "uccDA_T_Ins_Child"
        Me.uccDA_T_Ins_Child.ShowCalc = True
        Me.uccDA_T_Ins_Child.ShowHelp = True
        Me.uccDA_T_Ins_Child.Size = New System.Drawing.Size(128, 25)
        Me.uccDA_T_Ins_Child.TabIndex = 11
        ' 
        'uccDA_H_RealEstateTax_Child
        ' 
        Me.uccDA_H_RealEstateTax_Child.BackColor = System.Drawing.Color.Transparent
        Me.uccDA_H_RealEstateTax_Child.Location = New System.Drawing.Point(250, 387)
        Me.uccDA_H_RealEstateTax_Child.Name = "uccDA_H_RealEstateTax_Child"
        Me.uccDA_H_RealEstateTax_Child.ShowCalc = True
        Me.uccDA_H_RealEstateTax_Child.ShowHelp = True
        Me.uccDA_H_RealEstateTax_Child.Size = New System.Drawing.Size(128, 25)
        Me.uccDA_H_RealEstateTax_Child.TabIndex = 35
        ' 
        'uccDA_T_Other_F
        ' 
        Me.uccDA_T_Other_F.BackColor = System.Drawing.Color.Transparent
        Me.uccDA_T_Other_F.Location = New System.Drawing.Point(125, 221)
        Me.uccDA_T_Other_F.Name = "uccDA_T_Other_F"
        Me.uccDA_T_Other_F.ShowCalc = True
        Me.uccDA_T_Other_F.ShowHelp = True
        Me.uccDA_T_Other_F.Size = New System.Drawing.Size(128, 25)
        Me.uccDA_T_Other_F.TabIndex = 16
        ' 
        'uccDA_T_Other3_Child
        ' 
        Me.uccDA_T_Other3_Child.BackColor = System.Drawing.Color.Transparent
        Me.uccDA_T_Other3_Child.Location = New System.Drawing.Point(250, 299)
        Me.uccDA_T_Other3_Child.Name = "uccDA_T_Other3_Child"
        Me.uccDA_T_Other3_Child.ShowCalc = True
        Me.uccDA_T_Other3_Child.ShowHelp = True
        Me.uccDA_T_Other3_Child.Size = New System.Drawing.Size(128, 25)
        Me.uccDA_T_Other3_Child.TabIndex = 26
        ' 
        'uccDA_T_Heat_F
        ' 
        Me.uccDA_T_Heat_F.BackColor = System.Drawing.Color.Transparent
        Me.uccDA_T_Heat_F.Location = New System.Drawing.Point(125, 117)
        Me.uccDA_T_Heat_F.Name = "uccDA_T_Heat_F"
        Me.uccDA_T_Heat_F.ShowCalc = True
        Me.uccDA_T_Heat_F.ShowHelp = True
        Me.uccDA_T_Heat_F.Size = New System.Drawing.Size(128, 25)
        Me.uccDA_T_Heat_F.TabIndex = 4
        ' 
        'uccDA_T_Other1_Child
        ' 
        Me.uccDA_T_Other1_Child.BackColor = System.Drawing.Color.Transparent
        Me.uccDA_T_Other1_Child.Location = New System.Drawing.Point(250, 247)
        Me.uccDA_T_Other1_Child.Name = "uccDA_T_Other1_Child"
        Me.uccDA_T_Other1_Child.ShowCalc = True
        Me.uccDA_T_Other1_Child.ShowHelp = True
        Me.uccDA_T_Other1_Child.Size = New System.Drawing.Size(128, 25)
        Me.uccDA_T_Other1_Child.TabIndex = 20
        ' 
        'uccDA_T_Gas_Child
        ' 
        Me.uccDA_T_Gas_Child.BackColor = System.Drawing.Color.Transparent
        Me.uccDA_T_Gas_Child.Location = New System.Drawing.Point(250, 143)
        Me.uccDA_T_Gas_Child.Name = "uccDA_T_Gas_Child"
        Me.uccDA_T_Gas_Child.ShowCalc = True
        Me.uccDA_T_Gas_Child.ShowHelp = True
        Me.uccDA_T_Gas_Child.Size = New System.Drawing.Size(128, 25)
        Me.uccDA_T_Gas_Child.TabIndex = 8
        ' 
        'uccDA_T_Parking_M
        ' 
        Me.uccDA_T_Parking_M.BackColor = System.Drawing.Color.Transparent
        Me.uccDA_T_Parking_M.Location = New System.Drawing.Point(0, 195)
        Me.uccDA_T_Parking_M.Name = "uccDA_T_Parking_M"
        Me.uccDA_T_Parking_M.ShowCalc = True
        Me.uccDA_T_Parking_M.ShowHelp = True
        Me.uccDA_T_Parking_M.Size = New System.Drawing.Size(128, 25)
        Me.uccDA_T_Parking_M.TabIndex = 12
        ' 
        'uccDA_T_Other_Child
        ' 
        Me.uccDA_T_Other_Child.BackColor = System.Drawing.Color.Transparent
        Me.uccDA_T_Other_Child.Location = New System.Drawing.Point(250, 221)
        Me.uccDA_T_Other_Child.Name = "uccDA_T_Other_Child"
        Me.uccDA_T_Other_Child.ShowCalc = True
        Me.uccDA_T_Other_Child.ShowHelp = True
        Me.uccDA_T_Other_Child.Size = New System.Drawing.Size(128, 25)
        Me.uccDA_T_Other_Child.TabIndex = 17
        ' 
        'uccDA_T_Rent_M
        ' 
        Me.uccDA_T_Rent_M.BackColor = System.Drawing.Color.Transparent
        Me.uccDA_T_Rent_M.Location = New System.Drawing.Point(0, 90)
        Me.uccDA_T_Rent_M.Name = "uccDA_T_Rent_M"
        Me.uccDA_T_Rent_M.ShowCalc = True
        Me.uccDA_T_Rent_M.ShowHelp = True
        Me.uccDA_T_Rent_M.Size = New System.Drawing.Size(128, 25)
        Me.uccDA_T_Rent_M.TabIndex = 0
        ' 
        'uccDA_T_Parking_F
        ' 
        Me.uccDA_T_Parking_F.BackColor = System.Drawing.Color.Transparent
        Me.uccDA_T_Parking_F.Location = New System.Drawing.Point(125, 195)
        Me.uccDA_T_Parking_F.Name = "uccDA_T_Parking_F"
        Me.uccDA_T_Parking_F.ShowCalc = True
        Me.uccDA_T_Parking_F.ShowHelp = True
        Me.uccDA_T_Parking_F.Size = New System.Drawing.Size(128, 25)
        Me.uccDA_T_Parking_F.TabIndex = 13
        ' 
        'uccDA_T_Heat_Child
        ' 
        Me.uccDA_T_Heat_Child.BackColor = System.Drawing.Color.Transparent
        Me.uccDA_T_Heat_Child.Location = New System.Drawing.Point(250, 117)
        Me.uccDA_T_Heat_Child.Name = "uccDA_T_Heat_Child"
        Me.uccDA_T_Heat_Child.ShowCalc = True
        Me.uccDA_T_Heat_Child.ShowHelp = True
        Me.uccDA_T_Heat_Child.Size = New System.Drawing.Size(128, 25)
        Me.uccDA_T_Heat_Child.TabIndex = 5
        ' 
        'uccDA_T_Parking_Child
        ' 
        Me.uccDA_T_Parking_Child.BackColor = System.Drawing.Color.Transparent
        Me.uccDA_T_Parking_Child.Location = New System.Drawing.Point(250, 195)
        Me.uccDA_T_Parking_Child.Name = "uccDA_T_Parking_Child"
        Me.uccDA_T_Parking_Child.ShowCalc = True
        Me.uccDA_T_Parking_Child.ShowHelp = True
        Me.uccDA_T_Parking_Child.Size = New System.Drawing.Size(128, 25)
        Me.uccDA_T_Parking_Child.TabIndex = 14
        ' 
        'uccDA_T_Rent_F
        ' 
        Me.uccDA_T_Rent_F.BackColor = System.Drawing.Color.Transparent
        Me.uccDA_T_Rent_F.Location = New System.Drawing.Point(125, 91)
        Me.uccDA_T_Rent_F.Name = "uccDA_T_Rent_F"
        Me.uccDA_T_Rent_F.ShowCalc = True
        Me.uccDA_T_Rent_F.ShowHelp = True
        Me.uccDA_T_Rent_F.Size = New System.Drawing.Size(128, 25)
        Me.uccDA_T_Rent_F.TabIndex = 1
        ' 
        'uccDA_T_Rent_Child
        ' 
        Me.uccDA_T_Rent_Child.BackColor = System.Drawing.Color.Transparent
        Me.uccDA_T_Rent_Child.Location = New System.Drawing.Point(250, 91)
        Me.uccDA_T_Rent_Child.Name = "uccDA_T_Rent_Child"
        Me.uccDA_T_Rent_Child.ShowCalc = True
        Me.uccDA_T_Rent_Child.ShowHelp = True
        Me.uccDA_T_Rent_Child.Size = New System.Drawing.Size(128, 25)
        Me.uccDA_T_Rent_Child.TabIndex = 2
        ' 
        'Label56
        ' 
        Label56.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Label56.Location = New System.Drawing.Point(108, 47)
        Label56.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Label56.Name = "Label56"
        Label56.Size = New System.Drawing.Size(162, 18)
        Label56.TabIndex = 1
        Label56.Text = "(Data Not Required For CIS)"
        ' 
        'Label55
        ' 
        Label55.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Label55.Location = New System.Drawing.Point(117, 28)
        Label55.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Label55.Name = "Label55"
        Label55.Size = New System.Drawing.Size(137, 18)
        Label55.TabIndex = 1
        Label55.Text = "Historical Expenditure"
        ' 
        'Label59
        ' 
        Label59.AutoSize = True
        Label59.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Label59.Location = New System.Drawing.Point(278, 64)
        Label59.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Label59.Name = "Label59"
        Label59.Size = New System.Drawing.Size(75, 15)
        Label59.TabIndex = 8
        Label59.Text = "For Children"
        ' 
        'Label58
        ' 
        Label58.AutoSize = True
        Label58.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Label58.Location = New System.Drawing.Point(148, 68)
        Label58.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Label58.Name = "Label58"
        Label58.Size = New System.Drawing.Size(86, 15)
        Label58.TabIndex = 8
        Label58.Text = "For Defendant"
        ' 
        'Label57
        ' 
        Label57.AutoSize = True
        Label57.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Label57.Location = New System.Drawing.Point(30, 68)
        Label57.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Label57.Name = "Label57"
        Label57.Size = New System.Drawing.Size(71, 15)
        Label57.TabIndex = 8
        Label57.Text = "For Plaintiff"
        ' 
        'uccDA_TOrH_Other4_J
        ' 
        Me.uccDA_TOrH_Other4_J.BackColor = System.Drawing.Color.Transparent
        Me.uccDA_TOrH_Other4_J.Location = New System.Drawing.Point(445, 1206)
        Me.uccDA_TOrH_Other4_J.Name = "uccDA_TOrH_Other4_J"
        Me.uccDA_TOrH_Other4_J.ShowCalc = True
        Me.uccDA_TOrH_Other4_J.ShowHelp = True
        Me.uccDA_TOrH_Other4_J.Size = New System.Drawing.Size(128, 25)
        Me.uccDA_TOrH_Other4_J.TabIndex = 122
        ' 
        'uccDA_H_Other4_J
        ' 
        Me.uccDA_H_Other4_J.BackColor = System.Drawing.Color.Transparent
        Me.uccDA_H_Other4_J.Location = New System.Drawing.Point(445, 861)
        Me.uccDA_H_Other4_J.Name = "uccDA_H_Other4_J"
        Me.uccDA_H_Other4_J.ShowCalc = True
        Me.uccDA_H_Other4_J.ShowHelp = True
        Me.uccDA_H_Other4_J.Size = New System.Drawing.Size(128, 25)
        Me.uccDA_H_Other4_J.TabIndex = 83
        ' 
        'uccDA_TOrH_Equipment_J
        ' 
        Me.uccDA_TOrH_Equipment_J.BackColor = System.Drawing.Color.Transparent
        Me.uccDA_TOrH_Equipment_J.Location = New System.Drawing.Point(445, 1040)
        Me.uccDA_TOrH_Equipment_J.Name = "uccDA_TOrH_Equipment_J"
        Me.uccDA_TOrH_Equipment_J.ShowCalc = True
        Me.uccDA_TOrH_Equipment_J.ShowHelp = True
        Me.uccDA_TOrH_Equipment_J.Size = New System.Drawing.Size(128, 25)
        Me.uccDA_TOrH_Equipment_J.TabIndex = 104
        ' 
        'DA_Total_EN
        ' 
        Me.DA_Total_EN.Location = New System.Drawing.Point(419, 1240)
        Me.DA_Total_EN.Name = "DA_Total_EN"
        Me.DA_Total_EN.Size = New System.Drawing.Size(20, 21)
        Me.DA_Total_EN.TabIndex = 164
        Me.DA_Total_EN.TabStop = False
        Me.DA_Total_EN.UseVisualStyleBackColor = True
        ' 
        'uccDA_TOrH_Other1_J
        ' 
        Me.uccDA_TOrH_Other1_J.BackColor = System.Drawing.Color.Transparent
        Me.uccDA_TOrH_Other1_J.Location = New System.Drawing.Point(445, 1122)
        Me.uccDA_TOrH_Other1_J.Name = "uccDA_TOrH_Other1_J"
        Me.uccDA_TOrH_Other1_J.ShowCalc = True
        Me.uccDA_TOrH_Other1_J.ShowHelp = True
        Me.uccDA_TOrH_Other1_J.Size = New System.Drawing.Size(128, 25)
        Me.uccDA_TOrH_Other1_J.TabIndex = 113
        ' 
        'DA_TH_Other4_EN
        ' 
        Me.DA_TH_Other4_EN.Location = New System.Drawing.Point(419, 1207)
        Me.DA_TH_Other4_EN.Name = "DA_TH_Other4_EN"
        Me.DA_TH_Other4_EN.Size = New System.Drawing.Size(20, 21)
        Me.DA_TH_Other4_EN.TabIndex = 164
        Me.DA_TH_Other4_EN.TabStop = False
        Me.DA_TH_Other4_EN.UseVisualStyleBackColor = True
        ' 
        'uccDA_TOrH_SvcContracts_J
        ' 
        Me.uccDA_TOrH_SvcContracts_J.BackColor = System.Drawing.Color.Transparent
        Me.uccDA_TOrH_SvcContracts_J.Location = New System.Drawing.Point(445, 960)
        Me.uccDA_TOrH_SvcContracts_J.Name = "uccDA_TOrH_SvcContracts_J"
        Me.uccDA_TOrH_SvcContracts_J.ShowCalc = True
        Me.uccDA_TOrH_SvcContracts_J.ShowHelp = True
        Me.uccDA_TOrH_SvcContracts_J.Size = New System.Drawing.Size(128, 25)
        Me.uccDA_TOrH_SvcContracts_J.TabIndex = 95
        ' 
        'uccDA_H_Other3_J
        ' 
        Me.uccDA_H_Other3_J.BackColor = System.Drawing.Color.Transparent
        Me.uccDA_H_Other3_J.Location = New System.Drawing.Point(445, 834)
        Me.uccDA_H_Other3_J.Name = "uccDA_H_Other3_J"
        Me.uccDA_H_Other3_J.ShowCalc = True
        Me.uccDA_H_Other3_J.ShowHelp = True
        Me.uccDA_H_Other3_J.Size = New System.Drawing.Size(128, 25)
        Me.uccDA_H_Other3_J.TabIndex = 80
        ' 
        'uccDA_TOrH_Other4_C
        ' 
        Me.uccDA_TOrH_Other4_C.BackColor = System.Drawing.Color.Transparent
        Me.uccDA_TOrH_Other4_C.Location = New System.Drawing.Point(573, 1206)
        Me.uccDA_TOrH_Other4_C.Name = "uccDA_TOrH_Other4_C"
        Me.uccDA_TOrH_Other4_C.ShowCalc = True
        Me.uccDA_TOrH_Other4_C.ShowHelp = True
        Me.uccDA_TOrH_Other4_C.Size = New System.Drawing.Size(128, 25)
        Me.uccDA_TOrH_Other4_C.TabIndex = 123
        ' 
        'DA_TH_Other3_EN
        ' 
        Me.DA_TH_Other3_EN.Location = New System.Drawing.Point(419, 1180)
        Me.DA_TH_Other3_EN.Name = "DA_TH_Other3_EN"
        Me.DA_TH_Other3_EN.Size = New System.Drawing.Size(20, 21)
        Me.DA_TH_Other3_EN.TabIndex = 164
        Me.DA_TH_Other3_EN.TabStop = False
        Me.DA_TH_Other3_EN.UseVisualStyleBackColor = True
        ' 
        'uccDA_TOrH_Equipment_C
        ' 
        Me.uccDA_TOrH_Equipment_C.BackColor = System.Drawing.Color.Transparent
        Me.uccDA_TOrH_Equipment_C.Location = New System.Drawing.Point(573, 1040)
        Me.uccDA_TOrH_Equipment_C.Name = "uccDA_TOrH_Equipment_C"
        Me.uccDA_TOrH_Equipment_C.ShowCalc = True
        Me.uccDA_TOrH_Equipment_C.ShowHelp = True
        Me.uccDA_TOrH_Equipment_C.Size = New System.Drawing.Size(128, 25)
        Me.uccDA_TOrH_Equipment_C.TabIndex = 105
        ' 
        'DA_TH_Other2_EN
        ' 
        Me.DA_TH_Other2_EN.Location = New System.Drawing.Point(419, 1153)
        Me.DA_TH_Other2_EN.Name = "DA_TH_Other2_EN"
        Me.DA_TH_Other2_EN.Size = New System.Drawing.Size(20, 21)
        Me.DA_TH_Other2_EN.TabIndex = 164
        Me.DA_TH_Other2_EN.TabStop = False
        Me.DA_TH_Other2_EN.UseVisualStyleBackColor = True
        ' 
        'uccDA_TOrH_Other1_C
        ' 
        Me.uccDA_TOrH_Other1_C.BackColor = System.Drawing.Color.Transparent
        Me.uccDA_TOrH_Other1_C.Location = New System.Drawing.Point(573, 1122)
        Me.uccDA_TOrH_Other1_C.Name = "uccDA_TOrH_Other1_C"
        Me.uccDA_TOrH_Other1_C.ShowCalc = True
        Me.uccDA_TOrH_Other1_C.ShowHelp = True
        Me.uccDA_TOrH_Other1_C.Size = New System.Drawing.Size(128, 25)
        Me.uccDA_TOrH_Other1_C.TabIndex = 114
        ' 
        'uccDA_H_LawnCare_J
        ' 
        Me.uccDA_H_LawnCare_J.BackColor = System.Drawing.Color.Transparent
        Me.uccDA_H_LawnCare_J.Location = New System.Drawing.Point(445, 668)
        Me.uccDA_H_LawnCare_J.Name = "uccDA_H_LawnCare_J"
        Me.uccDA_H_LawnCare_J.ShowCalc = True
        Me.uccDA_H_LawnCare_J.ShowHelp = True
        Me.uccDA_H_LawnCare_J.Size = New System.Drawing.Size(128, 25)
        Me.uccDA_H_LawnCare_J.TabIndex = 62
        ' 
        'uccDA_TOrH_SvcContracts_C
        ' 
        Me.uccDA_TOrH_SvcContracts_C.BackColor = System.Drawing.Color.Transparent
        Me.uccDA_TOrH_SvcContracts_C.Location = New System.Drawing.Point(573, 960)
        Me.uccDA_TOrH_SvcContracts_C.Name = "uccDA_TOrH_SvcContracts_C"
        Me.uccDA_TOrH_SvcContracts_C.ShowCalc = True
        Me.uccDA_TOrH_SvcContracts_C.ShowHelp = True
        Me.uccDA_TOrH_SvcContracts_C.Size = New System.Drawing.Size(128, 25)
        Me.uccDA_TOrH_SvcContracts_C.TabIndex = 96
        ' 
        'DA_TH_Other1_EN
        ' 
        Me.DA_TH_Other1_EN.Location = New System.Drawing.Point(419, 1125)
        Me.DA_TH_Other1_EN.Name = "DA_TH_Other1_EN"
        Me.DA_TH_Other1_EN.Size = New System.Drawing.Size(20, 21)
        Me.DA_TH_Other1_EN.TabIndex = 164
        Me.DA_TH_Other1_EN.TabStop = False
        Me.DA_TH_Other1_EN.UseVisualStyleBackColor = True
        ' 
        'uccDA_TOrH_Other3_J
        ' 
        Me.uccDA_TOrH_Other3_J.BackColor = System.Drawing.Color.Transparent
        Me.uccDA_TOrH_Other3_J.Location = New System.Drawing.Point(445, 1178)
        Me.uccDA_TOrH_Other3_J.Name = "uccDA_TOrH_Other3_J"
        Me.uccDA_TOrH_Other3_J.ShowCalc = True
        Me.uccDA_TOrH_Other3_J.ShowHelp = True
        Me.uccDA_TOrH_Other3_J.Size = New System.Drawing.Size(128, 25)
        Me.uccDA_TOrH_Other3_J.TabIndex = 119
        ' 
        'DA_TH_Other_EN
        ' 
        Me.DA_TH_Other_EN.Location = New System.Drawing.Point(419, 1099)
        Me.DA_TH_Other_EN.Name = "DA_TH_Other_EN"
    End Sub
End Class
End Namespace
