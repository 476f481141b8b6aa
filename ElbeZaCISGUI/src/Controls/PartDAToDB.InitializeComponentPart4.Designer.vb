Namespace Controls
Partial Class PartDAToDB
    Inherits System.Windows.Forms.UserControl

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponentPart4()

        Dim Appearance48 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        '
        'DA_TH_Other_EN
        '
        Me.DA_TH_Other_EN.Size = New System.Drawing.Size(20, 21)
        Me.DA_TH_Other_EN.TabIndex = 164
        Me.DA_TH_Other_EN.TabStop = False
        Me.DA_TH_Other_EN.UseVisualStyleBackColor = True
        '
        'uccDA_TOrH_Plumber_J
        '
        Me.uccDA_TOrH_Plumber_J.BackColor = System.Drawing.Color.Transparent
        Me.uccDA_TOrH_Plumber_J.Location = New System.Drawing.Point(445, 1014)
        Me.uccDA_TOrH_Plumber_J.Name = "uccDA_TOrH_Plumber_J"
        Me.uccDA_TOrH_Plumber_J.ShowCalc = True
        Me.uccDA_TOrH_Plumber_J.ShowHelp = True
        Me.uccDA_TOrH_Plumber_J.Size = New System.Drawing.Size(128, 25)
        Me.uccDA_TOrH_Plumber_J.TabIndex = 101
        '
        'uccDA_H_Other_J
        '
        Me.uccDA_H_Other_J.BackColor = System.Drawing.Color.Transparent
        Me.uccDA_H_Other_J.Location = New System.Drawing.Point(445, 750)
        Me.uccDA_H_Other_J.Name = "uccDA_H_Other_J"
        Me.uccDA_H_Other_J.ShowCalc = True
        Me.uccDA_H_Other_J.ShowHelp = True
        Me.uccDA_H_Other_J.Size = New System.Drawing.Size(128, 25)
        Me.uccDA_H_Other_J.TabIndex = 71
        '
        'uccDA_TOrH_Other_J
        '
        Me.uccDA_TOrH_Other_J.BackColor = System.Drawing.Color.Transparent
        Me.uccDA_TOrH_Other_J.Location = New System.Drawing.Point(445, 1094)
        Me.uccDA_TOrH_Other_J.Name = "uccDA_TOrH_Other_J"
        Me.uccDA_TOrH_Other_J.ShowCalc = True
        Me.uccDA_TOrH_Other_J.ShowHelp = True
        Me.uccDA_TOrH_Other_J.Size = New System.Drawing.Size(128, 25)
        Me.uccDA_TOrH_Other_J.TabIndex = 110
        '
        'DA_TH_InternetChgs_EN
        '
        Me.DA_TH_InternetChgs_EN.Location = New System.Drawing.Point(419, 1072)
        Me.DA_TH_InternetChgs_EN.Name = "DA_TH_InternetChgs_EN"
        Me.DA_TH_InternetChgs_EN.Size = New System.Drawing.Size(20, 21)
        Me.DA_TH_InternetChgs_EN.TabIndex = 164
        Me.DA_TH_InternetChgs_EN.TabStop = False
        Me.DA_TH_InternetChgs_EN.UseVisualStyleBackColor = True
        '
        'uccDA_TOrH_Mobile_J
        '
        Me.uccDA_TOrH_Mobile_J.BackColor = System.Drawing.Color.Transparent
        Me.uccDA_TOrH_Mobile_J.Location = New System.Drawing.Point(445, 933)
        Me.uccDA_TOrH_Mobile_J.Name = "uccDA_TOrH_Mobile_J"
        Me.uccDA_TOrH_Mobile_J.ShowCalc = True
        Me.uccDA_TOrH_Mobile_J.ShowHelp = True
        Me.uccDA_TOrH_Mobile_J.Size = New System.Drawing.Size(128, 25)
        Me.uccDA_TOrH_Mobile_J.TabIndex = 89
        '
        'DA_TH_Equipment_EN
        '
        Me.DA_TH_Equipment_EN.Location = New System.Drawing.Point(419, 1045)
        Me.DA_TH_Equipment_EN.Name = "DA_TH_Equipment_EN"
        Me.DA_TH_Equipment_EN.Size = New System.Drawing.Size(20, 21)
        Me.DA_TH_Equipment_EN.TabIndex = 164
        Me.DA_TH_Equipment_EN.TabStop = False
        Me.DA_TH_Equipment_EN.UseVisualStyleBackColor = True
        '
        'uccDA_TOrH_Other3_C
        '
        Me.uccDA_TOrH_Other3_C.BackColor = System.Drawing.Color.Transparent
        Me.uccDA_TOrH_Other3_C.Location = New System.Drawing.Point(573, 1178)
        Me.uccDA_TOrH_Other3_C.Name = "uccDA_TOrH_Other3_C"
        Me.uccDA_TOrH_Other3_C.ShowCalc = True
        Me.uccDA_TOrH_Other3_C.ShowHelp = True
        Me.uccDA_TOrH_Other3_C.Size = New System.Drawing.Size(128, 25)
        Me.uccDA_TOrH_Other3_C.TabIndex = 120
        '
        'uccDA_H_Water_J
        '
        Me.uccDA_H_Water_J.BackColor = System.Drawing.Color.Transparent
        Me.uccDA_H_Water_J.Location = New System.Drawing.Point(445, 588)
        Me.uccDA_H_Water_J.Name = "uccDA_H_Water_J"
        Me.uccDA_H_Water_J.ShowCalc = True
        Me.uccDA_H_Water_J.ShowHelp = True
        Me.uccDA_H_Water_J.Size = New System.Drawing.Size(128, 25)
        Me.uccDA_H_Water_J.TabIndex = 53
        '
        'uccDA_TOrH_Plumber_C
        '
        Me.uccDA_TOrH_Plumber_C.BackColor = System.Drawing.Color.Transparent
        Me.uccDA_TOrH_Plumber_C.Location = New System.Drawing.Point(573, 1014)
        Me.uccDA_TOrH_Plumber_C.Name = "uccDA_TOrH_Plumber_C"
        Me.uccDA_TOrH_Plumber_C.ShowCalc = True
        Me.uccDA_TOrH_Plumber_C.ShowHelp = True
        Me.uccDA_TOrH_Plumber_C.Size = New System.Drawing.Size(128, 25)
        Me.uccDA_TOrH_Plumber_C.TabIndex = 102
        '
        'DA_TH_Plumber_EN
        '
        Me.DA_TH_Plumber_EN.Location = New System.Drawing.Point(419, 1017)
        Me.DA_TH_Plumber_EN.Name = "DA_TH_Plumber_EN"
        Me.DA_TH_Plumber_EN.Size = New System.Drawing.Size(20, 21)
        Me.DA_TH_Plumber_EN.TabIndex = 164
        Me.DA_TH_Plumber_EN.TabStop = False
        Me.DA_TH_Plumber_EN.UseVisualStyleBackColor = True
        '
        'uccDA_TOrH_Other_C
        '
        Me.uccDA_TOrH_Other_C.BackColor = System.Drawing.Color.Transparent
        Me.uccDA_TOrH_Other_C.Location = New System.Drawing.Point(573, 1094)
        Me.uccDA_TOrH_Other_C.Name = "uccDA_TOrH_Other_C"
        Me.uccDA_TOrH_Other_C.ShowCalc = True
        Me.uccDA_TOrH_Other_C.ShowHelp = True
        Me.uccDA_TOrH_Other_C.Size = New System.Drawing.Size(128, 25)
        Me.uccDA_TOrH_Other_C.TabIndex = 111
        '
        'uccDA_H_OtherMortLoan3_J
        '
        Me.uccDA_H_OtherMortLoan3_J.BackColor = System.Drawing.Color.Transparent
        Me.uccDA_H_OtherMortLoan3_J.Location = New System.Drawing.Point(445, 504)
        Me.uccDA_H_OtherMortLoan3_J.Name = "uccDA_H_OtherMortLoan3_J"
        Me.uccDA_H_OtherMortLoan3_J.ShowCalc = True
        Me.uccDA_H_OtherMortLoan3_J.ShowHelp = True
        Me.uccDA_H_OtherMortLoan3_J.Size = New System.Drawing.Size(128, 25)
        Me.uccDA_H_OtherMortLoan3_J.TabIndex = 44
        '
        'uccDA_TOrH_Mobile_C
        '
        Me.uccDA_TOrH_Mobile_C.BackColor = System.Drawing.Color.Transparent
        Me.uccDA_TOrH_Mobile_C.Location = New System.Drawing.Point(573, 933)
        Me.uccDA_TOrH_Mobile_C.Name = "uccDA_TOrH_Mobile_C"
        Me.uccDA_TOrH_Mobile_C.ShowCalc = True
        Me.uccDA_TOrH_Mobile_C.ShowHelp = True
        Me.uccDA_TOrH_Mobile_C.Size = New System.Drawing.Size(128, 25)
        Me.uccDA_TOrH_Mobile_C.TabIndex = 92
        '
        'DA_TH_Cable_EN
        '
        Me.DA_TH_Cable_EN.Location = New System.Drawing.Point(419, 990)
        Me.DA_TH_Cable_EN.Name = "DA_TH_Cable_EN"
        Me.DA_TH_Cable_EN.Size = New System.Drawing.Size(20, 21)
        Me.DA_TH_Cable_EN.TabIndex = 164
        Me.DA_TH_Cable_EN.TabStop = False
        Me.DA_TH_Cable_EN.UseVisualStyleBackColor = True
        '
        'uccDA_TOrH_Other2_J
        '
        Me.uccDA_TOrH_Other2_J.BackColor = System.Drawing.Color.Transparent
        Me.uccDA_TOrH_Other2_J.Location = New System.Drawing.Point(445, 1150)
        Me.uccDA_TOrH_Other2_J.Name = "uccDA_TOrH_Other2_J"
        Me.uccDA_TOrH_Other2_J.ShowCalc = True
        Me.uccDA_TOrH_Other2_J.ShowHelp = True
        Me.uccDA_TOrH_Other2_J.Size = New System.Drawing.Size(128, 25)
        Me.uccDA_TOrH_Other2_J.TabIndex = 116
        '
        'uccDA_H_Other4_C
        '
        Me.uccDA_H_Other4_C.BackColor = System.Drawing.Color.Transparent
        Me.uccDA_H_Other4_C.Location = New System.Drawing.Point(573, 861)
        Me.uccDA_H_Other4_C.Name = "uccDA_H_Other4_C"
        Me.uccDA_H_Other4_C.ShowCalc = True
        Me.uccDA_H_Other4_C.ShowHelp = True
        Me.uccDA_H_Other4_C.Size = New System.Drawing.Size(128, 25)
        Me.uccDA_H_Other4_C.TabIndex = 84
        '
        'uccDA_TOrH_CableTV_J
        '
        Me.uccDA_TOrH_CableTV_J.BackColor = System.Drawing.Color.Transparent
        Me.uccDA_TOrH_CableTV_J.Location = New System.Drawing.Point(445, 987)
        Me.uccDA_TOrH_CableTV_J.Name = "uccDA_TOrH_CableTV_J"
        Me.uccDA_TOrH_CableTV_J.ShowCalc = True
        Me.uccDA_TOrH_CableTV_J.ShowHelp = True
        Me.uccDA_TOrH_CableTV_J.Size = New System.Drawing.Size(128, 25)
        Me.uccDA_TOrH_CableTV_J.TabIndex = 98
        '
        'uccDA_H_HomeIns_J
        '
        Me.uccDA_H_HomeIns_J.BackColor = System.Drawing.Color.Transparent
        Me.uccDA_H_HomeIns_J.Location = New System.Drawing.Point(445, 415)
        Me.uccDA_H_HomeIns_J.Name = "uccDA_H_HomeIns_J"
        Me.uccDA_H_HomeIns_J.ShowCalc = True
        Me.uccDA_H_HomeIns_J.ShowHelp = True
        Me.uccDA_H_HomeIns_J.Size = New System.Drawing.Size(128, 25)
        Me.uccDA_H_HomeIns_J.TabIndex = 35
        '
        'uccDA_TOrH_IntenetChg_J
        '
        Me.uccDA_TOrH_IntenetChg_J.BackColor = System.Drawing.Color.Transparent
        Me.uccDA_TOrH_IntenetChg_J.Location = New System.Drawing.Point(445, 1067)
        Me.uccDA_TOrH_IntenetChg_J.Name = "uccDA_TOrH_IntenetChg_J"
        Me.uccDA_TOrH_IntenetChg_J.ShowCalc = True
        Me.uccDA_TOrH_IntenetChg_J.ShowHelp = True
        Me.uccDA_TOrH_IntenetChg_J.Size = New System.Drawing.Size(128, 25)
        Me.uccDA_TOrH_IntenetChg_J.TabIndex = 107
        '
        'DA_TH_Svc_EN
        '
        Me.DA_TH_Svc_EN.Location = New System.Drawing.Point(419, 963)
        Me.DA_TH_Svc_EN.Name = "DA_TH_Svc_EN"
        Me.DA_TH_Svc_EN.Size = New System.Drawing.Size(20, 21)
        Me.DA_TH_Svc_EN.TabIndex = 164
        Me.DA_TH_Svc_EN.TabStop = False
        Me.DA_TH_Svc_EN.UseVisualStyleBackColor = True
        '
        'uccDA_TOrH_Other2_C
        '
        Me.uccDA_TOrH_Other2_C.BackColor = System.Drawing.Color.Transparent
        Me.uccDA_TOrH_Other2_C.Location = New System.Drawing.Point(573, 1150)
        Me.uccDA_TOrH_Other2_C.Name = "uccDA_TOrH_Other2_C"
        Me.uccDA_TOrH_Other2_C.ShowCalc = True
        Me.uccDA_TOrH_Other2_C.ShowHelp = True
        Me.uccDA_TOrH_Other2_C.Size = New System.Drawing.Size(128, 25)
        Me.uccDA_TOrH_Other2_C.TabIndex = 117
        '
        'uccDA_H_Other3_C
        '
        Me.uccDA_H_Other3_C.BackColor = System.Drawing.Color.Transparent
        Me.uccDA_H_Other3_C.Location = New System.Drawing.Point(573, 834)
        Me.uccDA_H_Other3_C.Name = "uccDA_H_Other3_C"
        Me.uccDA_H_Other3_C.ShowCalc = True
        Me.uccDA_H_Other3_C.ShowHelp = True
        Me.uccDA_H_Other3_C.Size = New System.Drawing.Size(128, 25)
        Me.uccDA_H_Other3_C.TabIndex = 81
        '
        'uccDA_TOrH_Tel_J
        '
        Me.uccDA_TOrH_Tel_J.BackColor = System.Drawing.Color.Transparent
        Me.uccDA_TOrH_Tel_J.Location = New System.Drawing.Point(445, 906)
        Me.uccDA_TOrH_Tel_J.Name = "uccDA_TOrH_Tel_J"
        Me.uccDA_TOrH_Tel_J.ShowCalc = True
        Me.uccDA_TOrH_Tel_J.ShowHelp = True
        Me.uccDA_TOrH_Tel_J.Size = New System.Drawing.Size(128, 25)
        Me.uccDA_TOrH_Tel_J.TabIndex = 86
        '
        'uccDA_TOrH_CableTV_C
        '
        Me.uccDA_TOrH_CableTV_C.BackColor = System.Drawing.Color.Transparent
        Me.uccDA_TOrH_CableTV_C.Location = New System.Drawing.Point(573, 987)
        Me.uccDA_TOrH_CableTV_C.Name = "uccDA_TOrH_CableTV_C"
        Me.uccDA_TOrH_CableTV_C.ShowCalc = True
        Me.uccDA_TOrH_CableTV_C.ShowHelp = True
        Me.uccDA_TOrH_CableTV_C.Size = New System.Drawing.Size(128, 25)
        Me.uccDA_TOrH_CableTV_C.TabIndex = 99
        '
        'uccDA_T_Other4_J
        '
        Me.uccDA_T_Other4_J.BackColor = System.Drawing.Color.Transparent
        Me.uccDA_T_Other4_J.Location = New System.Drawing.Point(445, 326)
        Me.uccDA_T_Other4_J.Name = "uccDA_T_Other4_J"
        Me.uccDA_T_Other4_J.ShowCalc = True
        Me.uccDA_T_Other4_J.ShowHelp = True
        Me.uccDA_T_Other4_J.Size = New System.Drawing.Size(128, 25)
        Me.uccDA_T_Other4_J.TabIndex = 28
        '
        'uccDA_TOrH_IntenetChg_C
        '
        Me.uccDA_TOrH_IntenetChg_C.BackColor = System.Drawing.Color.Transparent
        Me.uccDA_TOrH_IntenetChg_C.Location = New System.Drawing.Point(573, 1067)
        Me.uccDA_TOrH_IntenetChg_C.Name = "uccDA_TOrH_IntenetChg_C"
        Me.uccDA_TOrH_IntenetChg_C.ShowCalc = True
        Me.uccDA_TOrH_IntenetChg_C.ShowHelp = True
        Me.uccDA_TOrH_IntenetChg_C.Size = New System.Drawing.Size(128, 25)
        Me.uccDA_TOrH_IntenetChg_C.TabIndex = 108
        '
        'DA_TH_Mobile_EN
        '
        Me.DA_TH_Mobile_EN.Location = New System.Drawing.Point(419, 936)
        Me.DA_TH_Mobile_EN.Name = "DA_TH_Mobile_EN"
        Me.DA_TH_Mobile_EN.Size = New System.Drawing.Size(20, 21)
        Me.DA_TH_Mobile_EN.TabIndex = 164
        Me.DA_TH_Mobile_EN.TabStop = False
        Me.DA_TH_Mobile_EN.UseVisualStyleBackColor = True
        '
        'uccDA_TOrH_Tel_C
        '
        Me.uccDA_TOrH_Tel_C.BackColor = System.Drawing.Color.Transparent
        Me.uccDA_TOrH_Tel_C.Location = New System.Drawing.Point(573, 906)
        Me.uccDA_TOrH_Tel_C.Name = "uccDA_TOrH_Tel_C"
        Me.uccDA_TOrH_Tel_C.ShowCalc = True
        Me.uccDA_TOrH_Tel_C.ShowHelp = True
        Me.uccDA_TOrH_Tel_C.Size = New System.Drawing.Size(128, 25)
        Me.uccDA_TOrH_Tel_C.TabIndex = 87
        '
        'uccDA_H_LawnCare_C
        '
        Me.uccDA_H_LawnCare_C.BackColor = System.Drawing.Color.Transparent
        Me.uccDA_H_LawnCare_C.Location = New System.Drawing.Point(573, 668)
        Me.uccDA_H_LawnCare_C.Name = "uccDA_H_LawnCare_C"
        Me.uccDA_H_LawnCare_C.ShowCalc = True
        Me.uccDA_H_LawnCare_C.ShowHelp = True
        Me.uccDA_H_LawnCare_C.Size = New System.Drawing.Size(128, 25)
        Me.uccDA_H_LawnCare_C.TabIndex = 63
        '
        'DA_TH_Tel_EN
        '
        Me.DA_TH_Tel_EN.Location = New System.Drawing.Point(419, 909)
        Me.DA_TH_Tel_EN.Name = "DA_TH_Tel_EN"
        Me.DA_TH_Tel_EN.Size = New System.Drawing.Size(20, 21)
        Me.DA_TH_Tel_EN.TabIndex = 164
        Me.DA_TH_Tel_EN.TabStop = False
        Me.DA_TH_Tel_EN.UseVisualStyleBackColor = True
        '
        'uccDA_T_Other_J
        '
        Me.uccDA_T_Other_J.BackColor = System.Drawing.Color.Transparent
        Me.uccDA_T_Other_J.Location = New System.Drawing.Point(445, 222)
        Me.uccDA_T_Other_J.Name = "uccDA_T_Other_J"
        Me.uccDA_T_Other_J.ShowCalc = True
        Me.uccDA_T_Other_J.ShowHelp = True
        Me.uccDA_T_Other_J.Size = New System.Drawing.Size(128, 25)
        Me.uccDA_T_Other_J.TabIndex = 16
        '
        'uccDA_H_Other_C
        '
        Me.uccDA_H_Other_C.BackColor = System.Drawing.Color.Transparent
        Me.uccDA_H_Other_C.Location = New System.Drawing.Point(573, 750)
        Me.uccDA_H_Other_C.Name = "uccDA_H_Other_C"
        Me.uccDA_H_Other_C.ShowCalc = True
        Me.uccDA_H_Other_C.ShowHelp = True
        Me.uccDA_H_Other_C.Size = New System.Drawing.Size(128, 25)
        Me.uccDA_H_Other_C.TabIndex = 72
        '
        'DA_H_Other4_EN
        '
        Me.DA_H_Other4_EN.Location = New System.Drawing.Point(419, 860)
        Me.DA_H_Other4_EN.Name = "DA_H_Other4_EN"
        Me.DA_H_Other4_EN.Size = New System.Drawing.Size(20, 21)
        Me.DA_H_Other4_EN.TabIndex = 164
        Me.DA_H_Other4_EN.TabStop = False
        Me.DA_H_Other4_EN.UseVisualStyleBackColor = True
        '
        'DA_H_Other3_EN
        '
        Me.DA_H_Other3_EN.Location = New System.Drawing.Point(419, 833)
        Me.DA_H_Other3_EN.Name = "DA_H_Other3_EN"
        Me.DA_H_Other3_EN.Size = New System.Drawing.Size(20, 21)
        Me.DA_H_Other3_EN.TabIndex = 164
        Me.DA_H_Other3_EN.TabStop = False
        Me.DA_H_Other3_EN.UseVisualStyleBackColor = True
        '
        'uccDA_H_Water_C
        '
        Me.uccDA_H_Water_C.BackColor = System.Drawing.Color.Transparent
        Me.uccDA_H_Water_C.Location = New System.Drawing.Point(573, 588)
        Me.uccDA_H_Water_C.Name = "uccDA_H_Water_C"
        Me.uccDA_H_Water_C.ShowCalc = True
        Me.uccDA_H_Water_C.ShowHelp = True
        Me.uccDA_H_Water_C.Size = New System.Drawing.Size(128, 25)
        Me.uccDA_H_Water_C.TabIndex = 54
        '
        'DA_H_Other2_EN
        '
        Me.DA_H_Other2_EN.Location = New System.Drawing.Point(419, 806)
        Me.DA_H_Other2_EN.Name = "DA_H_Other2_EN"
        Me.DA_H_Other2_EN.Size = New System.Drawing.Size(20, 21)
        Me.DA_H_Other2_EN.TabIndex = 164
        Me.DA_H_Other2_EN.TabStop = False
        Me.DA_H_Other2_EN.UseVisualStyleBackColor = True
        '
        'uccDA_H_OtherMortLoan3_C
        '
        Me.uccDA_H_OtherMortLoan3_C.BackColor = System.Drawing.Color.Transparent
        Me.uccDA_H_OtherMortLoan3_C.Location = New System.Drawing.Point(573, 504)
        Me.uccDA_H_OtherMortLoan3_C.Name = "uccDA_H_OtherMortLoan3_C"
        Me.uccDA_H_OtherMortLoan3_C.ShowCalc = True
        Me.uccDA_H_OtherMortLoan3_C.ShowHelp = True
        Me.uccDA_H_OtherMortLoan3_C.Size = New System.Drawing.Size(128, 25)
        Me.uccDA_H_OtherMortLoan3_C.TabIndex = 45
        '
        'DA_H_Other1_EN
        '
        Me.DA_H_Other1_EN.Location = New System.Drawing.Point(419, 778)
        Me.DA_H_Other1_EN.Name = "DA_H_Other1_EN"
        Me.DA_H_Other1_EN.Size = New System.Drawing.Size(20, 21)
        Me.DA_H_Other1_EN.TabIndex = 164
        Me.DA_H_Other1_EN.TabStop = False
        Me.DA_H_Other1_EN.UseVisualStyleBackColor = True
        '
        'DA_H_Other_EN
        '
        Me.DA_H_Other_EN.Location = New System.Drawing.Point(419, 751)
        Me.DA_H_Other_EN.Name = "DA_H_Other_EN"
        Me.DA_H_Other_EN.Size = New System.Drawing.Size(20, 21)
        Me.DA_H_Other_EN.TabIndex = 164
        Me.DA_H_Other_EN.TabStop = False
        Me.DA_H_Other_EN.UseVisualStyleBackColor = True
        '
        'uccDA_H_Other2_J
        '
        Me.uccDA_H_Other2_J.BackColor = System.Drawing.Color.Transparent
        Me.uccDA_H_Other2_J.Location = New System.Drawing.Point(445, 806)
        Me.uccDA_H_Other2_J.Name = "uccDA_H_Other2_J"
        Me.uccDA_H_Other2_J.ShowCalc = True
        Me.uccDA_H_Other2_J.ShowHelp = True
        Me.uccDA_H_Other2_J.Size = New System.Drawing.Size(128, 25)
        Me.uccDA_H_Other2_J.TabIndex = 77
        '
        'DA_H_Repairs_EN
        '
        Me.DA_H_Repairs_EN.Location = New System.Drawing.Point(419, 725)
        Me.DA_H_Repairs_EN.Name = "DA_H_Repairs_EN"
        Me.DA_H_Repairs_EN.Size = New System.Drawing.Size(20, 21)
        Me.DA_H_Repairs_EN.TabIndex = 164
        Me.DA_H_Repairs_EN.TabStop = False
        Me.DA_H_Repairs_EN.UseVisualStyleBackColor = True
        '
        'uccDA_H_HomeIns_C
        '
        Me.uccDA_H_HomeIns_C.BackColor = System.Drawing.Color.Transparent
        Me.uccDA_H_HomeIns_C.Location = New System.Drawing.Point(573, 415)
        Me.uccDA_H_HomeIns_C.Name = "uccDA_H_HomeIns_C"
        Me.uccDA_H_HomeIns_C.ShowCalc = True
        Me.uccDA_H_HomeIns_C.ShowHelp = True
        Me.uccDA_H_HomeIns_C.Size = New System.Drawing.Size(128, 25)
        Me.uccDA_H_HomeIns_C.TabIndex = 36
        '
        'DA_H_Maint_EN
        '
        Me.DA_H_Maint_EN.Location = New System.Drawing.Point(419, 697)
        Me.DA_H_Maint_EN.Name = "DA_H_Maint_EN"
        Me.DA_H_Maint_EN.Size = New System.Drawing.Size(20, 21)
        Me.DA_H_Maint_EN.TabIndex = 164
        Me.DA_H_Maint_EN.TabStop = False
        Me.DA_H_Maint_EN.UseVisualStyleBackColor = True
        '
        'uccDA_H_SnowRemoval_J
        '
        Me.uccDA_H_SnowRemoval_J.BackColor = System.Drawing.Color.Transparent
        Me.uccDA_H_SnowRemoval_J.Location = New System.Drawing.Point(445, 642)
        Me.uccDA_H_SnowRemoval_J.Name = "uccDA_H_SnowRemoval_J"
        Me.uccDA_H_SnowRemoval_J.ShowCalc = True
        Me.uccDA_H_SnowRemoval_J.ShowHelp = True
        Me.uccDA_H_SnowRemoval_J.Size = New System.Drawing.Size(128, 25)
        Me.uccDA_H_SnowRemoval_J.TabIndex = 59
        '
        'DA_H_LawnCare_EN
        '
        Me.DA_H_LawnCare_EN.Location = New System.Drawing.Point(419, 670)
        Me.DA_H_LawnCare_EN.Name = "DA_H_LawnCare_EN"
        Me.DA_H_LawnCare_EN.Size = New System.Drawing.Size(20, 21)
        Me.DA_H_LawnCare_EN.TabIndex = 164
        Me.DA_H_LawnCare_EN.TabStop = False
        Me.DA_H_LawnCare_EN.UseVisualStyleBackColor = True
        '
        'DA_H_SnowRemoval_EN
        '
        Me.DA_H_SnowRemoval_EN.Location = New System.Drawing.Point(419, 643)
        Me.DA_H_SnowRemoval_EN.Name = "DA_H_SnowRemoval_EN"
        Me.DA_H_SnowRemoval_EN.Size = New System.Drawing.Size(20, 21)
        Me.DA_H_SnowRemoval_EN.TabIndex = 164
        Me.DA_H_SnowRemoval_EN.TabStop = False
        Me.DA_H_SnowRemoval_EN.UseVisualStyleBackColor = True
        '
        'uccDA_H_Repairs_J
        '
        Me.uccDA_H_Repairs_J.BackColor = System.Drawing.Color.Transparent
        Me.uccDA_H_Repairs_J.Location = New System.Drawing.Point(445, 722)
        Me.uccDA_H_Repairs_J.Name = "uccDA_H_Repairs_J"
        Me.uccDA_H_Repairs_J.ShowCalc = True
        Me.uccDA_H_Repairs_J.ShowHelp = True
        Me.uccDA_H_Repairs_J.Size = New System.Drawing.Size(128, 25)
        Me.uccDA_H_Repairs_J.TabIndex = 68
        '
        'DA_H_Garbage_EN
        '
        Me.DA_H_Garbage_EN.Location = New System.Drawing.Point(419, 617)
        Me.DA_H_Garbage_EN.Name = "DA_H_Garbage_EN"
        Me.DA_H_Garbage_EN.Size = New System.Drawing.Size(20, 21)
        Me.DA_H_Garbage_EN.TabIndex = 164
        Me.DA_H_Garbage_EN.TabStop = False
        Me.DA_H_Garbage_EN.UseVisualStyleBackColor = True
        '
        'uccDA_H_Gas_J
        '
        Me.uccDA_H_Gas_J.BackColor = System.Drawing.Color.Transparent
        Me.uccDA_H_Gas_J.Location = New System.Drawing.Point(445, 561)
        Me.uccDA_H_Gas_J.Name = "uccDA_H_Gas_J"
        Me.uccDA_H_Gas_J.ShowCalc = True
        Me.uccDA_H_Gas_J.ShowHelp = True
        Me.uccDA_H_Gas_J.Size = New System.Drawing.Size(128, 25)
        Me.uccDA_H_Gas_J.TabIndex = 50
        '
        'DA_H_Water_EN
        '
        Me.DA_H_Water_EN.Location = New System.Drawing.Point(419, 590)
        Me.DA_H_Water_EN.Name = "DA_H_Water_EN"
        Me.DA_H_Water_EN.Size = New System.Drawing.Size(20, 21)
        Me.DA_H_Water_EN.TabIndex = 164
        Me.DA_H_Water_EN.TabStop = False
        Me.DA_H_Water_EN.UseVisualStyleBackColor = True
        '
        'uccDA_H_OtherMortLoan2_J
        '
        Me.uccDA_H_OtherMortLoan2_J.BackColor = System.Drawing.Color.Transparent
        Me.uccDA_H_OtherMortLoan2_J.Location = New System.Drawing.Point(445, 478)
        Me.uccDA_H_OtherMortLoan2_J.Name = "uccDA_H_OtherMortLoan2_J"
        Me.uccDA_H_OtherMortLoan2_J.ShowCalc = True
        Me.uccDA_H_OtherMortLoan2_J.ShowHelp = True
        Me.uccDA_H_OtherMortLoan2_J.Size = New System.Drawing.Size(128, 25)
        Me.uccDA_H_OtherMortLoan2_J.TabIndex = 41
        '
        'uccDA_T_Other4_C
        '
        Me.uccDA_T_Other4_C.BackColor = System.Drawing.Color.Transparent
        Me.uccDA_T_Other4_C.Location = New System.Drawing.Point(573, 326)
        Me.uccDA_T_Other4_C.Name = "uccDA_T_Other4_C"
        Me.uccDA_T_Other4_C.ShowCalc = True
        Me.uccDA_T_Other4_C.ShowHelp = True
        Me.uccDA_T_Other4_C.Size = New System.Drawing.Size(128, 25)
        Me.uccDA_T_Other4_C.TabIndex = 29
        '
        'DA_H_Gas_EN
        '
        Me.DA_H_Gas_EN.Location = New System.Drawing.Point(419, 562)
        Me.DA_H_Gas_EN.Name = "DA_H_Gas_EN"
        Me.DA_H_Gas_EN.Size = New System.Drawing.Size(20, 21)
        Me.DA_H_Gas_EN.TabIndex = 164
        Me.DA_H_Gas_EN.TabStop = False
        Me.DA_H_Gas_EN.UseVisualStyleBackColor = True
        '
        'uccDA_T_Other_C
        '
        Me.uccDA_T_Other_C.BackColor = System.Drawing.Color.Transparent
        Me.uccDA_T_Other_C.Location = New System.Drawing.Point(573, 222)
        Me.uccDA_T_Other_C.Name = "uccDA_T_Other_C"
        Me.uccDA_T_Other_C.ShowCalc = True
        Me.uccDA_T_Other_C.ShowHelp = True
        Me.uccDA_T_Other_C.Size = New System.Drawing.Size(128, 25)
        Me.uccDA_T_Other_C.TabIndex = 17
        '
        'uccDA_H_Other2_C
        '
        Me.uccDA_H_Other2_C.BackColor = System.Drawing.Color.Transparent
        Me.uccDA_H_Other2_C.Location = New System.Drawing.Point(573, 806)
        Me.uccDA_H_Other2_C.Name = "uccDA_H_Other2_C"
        Me.uccDA_H_Other2_C.ShowCalc = True
        Me.uccDA_H_Other2_C.ShowHelp = True
        Me.uccDA_H_Other2_C.Size = New System.Drawing.Size(128, 25)
        Me.uccDA_H_Other2_C.TabIndex = 78
        '
        'DA_H_Heat_EN
        '
        Me.DA_H_Heat_EN.Location = New System.Drawing.Point(419, 538)
        Me.DA_H_Heat_EN.Name = "DA_H_Heat_EN"
        Me.DA_H_Heat_EN.Size = New System.Drawing.Size(20, 21)
        Me.DA_H_Heat_EN.TabIndex = 164
        Me.DA_H_Heat_EN.TabStop = False
        Me.DA_H_Heat_EN.UseVisualStyleBackColor = True
        '
        'DA_H_Mort3_EN
        '
        Me.DA_H_Mort3_EN.Location = New System.Drawing.Point(419, 507)
        Me.DA_H_Mort3_EN.Name = "DA_H_Mort3_EN"
        Me.DA_H_Mort3_EN.Size = New System.Drawing.Size(20, 21)
        Me.DA_H_Mort3_EN.TabIndex = 164
        Me.DA_H_Mort3_EN.TabStop = False
        Me.DA_H_Mort3_EN.UseVisualStyleBackColor = True
        '
        'uccDA_H_SnowRemoval_C
        '
        Me.uccDA_H_SnowRemoval_C.BackColor = System.Drawing.Color.Transparent
        Me.uccDA_H_SnowRemoval_C.Location = New System.Drawing.Point(573, 642)
        Me.uccDA_H_SnowRemoval_C.Name = "uccDA_H_SnowRemoval_C"
        Me.uccDA_H_SnowRemoval_C.ShowCalc = True
        Me.uccDA_H_SnowRemoval_C.ShowHelp = True
        Me.uccDA_H_SnowRemoval_C.Size = New System.Drawing.Size(128, 25)
        Me.uccDA_H_SnowRemoval_C.TabIndex = 60
        '
        'uccDA_H_RealEstateTax_J
        '
        Me.uccDA_H_RealEstateTax_J.BackColor = System.Drawing.Color.Transparent
        Me.uccDA_H_RealEstateTax_J.Location = New System.Drawing.Point(445, 389)
        Me.uccDA_H_RealEstateTax_J.Name = "uccDA_H_RealEstateTax_J"
        Me.uccDA_H_RealEstateTax_J.ShowCalc = True
        Me.uccDA_H_RealEstateTax_J.ShowHelp = True
        Me.uccDA_H_RealEstateTax_J.Size = New System.Drawing.Size(128, 25)
        Me.uccDA_H_RealEstateTax_J.TabIndex = 33
        '
        'DA_H_Mort2_EN
        '
        Me.DA_H_Mort2_EN.Location = New System.Drawing.Point(419, 482)
        Me.DA_H_Mort2_EN.Name = "DA_H_Mort2_EN"
        Me.DA_H_Mort2_EN.Size = New System.Drawing.Size(20, 21)
        Me.DA_H_Mort2_EN.TabIndex = 164
        Me.DA_H_Mort2_EN.TabStop = False
        Me.DA_H_Mort2_EN.UseVisualStyleBackColor = True
        '
        'uccDA_H_Repairs_C
        '
        Me.uccDA_H_Repairs_C.BackColor = System.Drawing.Color.Transparent
        Me.uccDA_H_Repairs_C.Location = New System.Drawing.Point(573, 722)
        Me.uccDA_H_Repairs_C.Name = "uccDA_H_Repairs_C"
        Me.uccDA_H_Repairs_C.ShowCalc = True
        Me.uccDA_H_Repairs_C.ShowHelp = True
        Me.uccDA_H_Repairs_C.Size = New System.Drawing.Size(128, 25)
        Me.uccDA_H_Repairs_C.TabIndex = 69
        '
        'DA_H_Mort1_EN
        '
        Me.DA_H_Mort1_EN.Location = New System.Drawing.Point(419, 456)
        Me.DA_H_Mort1_EN.Name = "DA_H_Mort1_EN"
        Me.DA_H_Mort1_EN.Size = New System.Drawing.Size(20, 21)
        Me.DA_H_Mort1_EN.TabIndex = 164
        Me.DA_H_Mort1_EN.TabStop = False
        Me.DA_H_Mort1_EN.UseVisualStyleBackColor = True
        '
        'uccDA_H_Gas_C
        '
        Me.uccDA_H_Gas_C.BackColor = System.Drawing.Color.Transparent
        Me.uccDA_H_Gas_C.Location = New System.Drawing.Point(573, 561)
        Me.uccDA_H_Gas_C.Name = "uccDA_H_Gas_C"
        Me.uccDA_H_Gas_C.ShowCalc = True
        Me.uccDA_H_Gas_C.ShowHelp = True
        Me.uccDA_H_Gas_C.Size = New System.Drawing.Size(128, 25)
        Me.uccDA_H_Gas_C.TabIndex = 51
        '
        'DA_H_HomeIns_EN
        '
        Me.DA_H_HomeIns_EN.Location = New System.Drawing.Point(419, 419)
        Me.DA_H_HomeIns_EN.Name = "DA_H_HomeIns_EN"
        Me.DA_H_HomeIns_EN.Size = New System.Drawing.Size(20, 21)
        Me.DA_H_HomeIns_EN.TabIndex = 164
        Me.DA_H_HomeIns_EN.TabStop = False
        Me.DA_H_HomeIns_EN.UseVisualStyleBackColor = True
        '
        'uccDA_H_OtherMortLoan2_C
        '
        Me.uccDA_H_OtherMortLoan2_C.BackColor = System.Drawing.Color.Transparent
        Me.uccDA_H_OtherMortLoan2_C.Location = New System.Drawing.Point(573, 478)
        Me.uccDA_H_OtherMortLoan2_C.Name = "uccDA_H_OtherMortLoan2_C"
        Me.uccDA_H_OtherMortLoan2_C.ShowCalc = True
        Me.uccDA_H_OtherMortLoan2_C.ShowHelp = True
        Me.uccDA_H_OtherMortLoan2_C.Size = New System.Drawing.Size(128, 25)
        Me.uccDA_H_OtherMortLoan2_C.TabIndex = 42
        '
        'DA_H_RealEstateTax_EN
        '
        Me.DA_H_RealEstateTax_EN.Location = New System.Drawing.Point(419, 392)
        Me.DA_H_RealEstateTax_EN.Name = "DA_H_RealEstateTax_EN"
        Me.DA_H_RealEstateTax_EN.Size = New System.Drawing.Size(20, 21)
        Me.DA_H_RealEstateTax_EN.TabIndex = 164
        Me.DA_H_RealEstateTax_EN.TabStop = False
        Me.DA_H_RealEstateTax_EN.UseVisualStyleBackColor = True
        '
        'DA_H_Mort_EN
        '
        Me.DA_H_Mort_EN.Location = New System.Drawing.Point(419, 367)
        Me.DA_H_Mort_EN.Name = "DA_H_Mort_EN"
        Me.DA_H_Mort_EN.Size = New System.Drawing.Size(20, 21)
        Me.DA_H_Mort_EN.TabIndex = 164
        Me.DA_H_Mort_EN.TabStop = False
        Me.DA_H_Mort_EN.UseVisualStyleBackColor = True
        '
        'DA_T_Other4_EN
        '
        Me.DA_T_Other4_EN.Location = New System.Drawing.Point(419, 332)
        Me.DA_T_Other4_EN.Name = "DA_T_Other4_EN"
        Me.DA_T_Other4_EN.Size = New System.Drawing.Size(20, 21)
        Me.DA_T_Other4_EN.TabIndex = 164
        Me.DA_T_Other4_EN.TabStop = False
        Me.DA_T_Other4_EN.UseVisualStyleBackColor = True
        '
        'uccDA_H_Other1_J
        '
        Me.uccDA_H_Other1_J.BackColor = System.Drawing.Color.Transparent
        Me.uccDA_H_Other1_J.Location = New System.Drawing.Point(445, 778)
        Me.uccDA_H_Other1_J.Name = "uccDA_H_Other1_J"
        Me.uccDA_H_Other1_J.ShowCalc = True
        Me.uccDA_H_Other1_J.ShowHelp = True
        Me.uccDA_H_Other1_J.Size = New System.Drawing.Size(128, 25)
        Me.uccDA_H_Other1_J.TabIndex = 74
        '
        'DA_T_Other3_EN
        '
        Me.DA_T_Other3_EN.Location = New System.Drawing.Point(419, 305)
        Me.DA_T_Other3_EN.Name = "DA_T_Other3_EN"
        Me.DA_T_Other3_EN.Size = New System.Drawing.Size(20, 21)
        Me.DA_T_Other3_EN.TabIndex = 164
        Me.DA_T_Other3_EN.TabStop = False
        Me.DA_T_Other3_EN.UseVisualStyleBackColor = True
        '
        'DA_T_Other2_EN
        '
        Me.DA_T_Other2_EN.Location = New System.Drawing.Point(419, 279)
        Me.DA_T_Other2_EN.Name = "DA_T_Other2_EN"
        Me.DA_T_Other2_EN.Size = New System.Drawing.Size(20, 21)
        Me.DA_T_Other2_EN.TabIndex = 164
        Me.DA_T_Other2_EN.TabStop = False
        Me.DA_T_Other2_EN.UseVisualStyleBackColor = True
        '
        'uccDA_H_GarbageRemoval_J
        '
        Me.uccDA_H_GarbageRemoval_J.BackColor = System.Drawing.Color.Transparent
        Me.uccDA_H_GarbageRemoval_J.Location = New System.Drawing.Point(445, 615)
        Me.uccDA_H_GarbageRemoval_J.Name = "uccDA_H_GarbageRemoval_J"
        Me.uccDA_H_GarbageRemoval_J.ShowCalc = True
        Me.uccDA_H_GarbageRemoval_J.ShowHelp = True
        Me.uccDA_H_GarbageRemoval_J.Size = New System.Drawing.Size(128, 25)
        Me.uccDA_H_GarbageRemoval_J.TabIndex = 56
        '
        'DA_T_Other1_EN
        '
        Me.DA_T_Other1_EN.Location = New System.Drawing.Point(419, 252)
        Me.DA_T_Other1_EN.Name = "DA_T_Other1_EN"
        Me.DA_T_Other1_EN.Size = New System.Drawing.Size(20, 21)
        Me.DA_T_Other1_EN.TabIndex = 164
        Me.DA_T_Other1_EN.TabStop = False
        Me.DA_T_Other1_EN.UseVisualStyleBackColor = True
        '
        'uccDA_T_Other3_J
        '
        Me.uccDA_T_Other3_J.BackColor = System.Drawing.Color.Transparent
        Me.uccDA_T_Other3_J.Location = New System.Drawing.Point(445, 300)
        Me.uccDA_T_Other3_J.Name = "uccDA_T_Other3_J"
        Me.uccDA_T_Other3_J.ShowCalc = True
        Me.uccDA_T_Other3_J.ShowHelp = True
        Me.uccDA_T_Other3_J.Size = New System.Drawing.Size(128, 25)
        Me.uccDA_T_Other3_J.TabIndex = 25
        '
        'uccDA_H_Maint_J
        '
        Me.uccDA_H_Maint_J.BackColor = System.Drawing.Color.Transparent
        Me.uccDA_H_Maint_J.Location = New System.Drawing.Point(445, 695)
        Me.uccDA_H_Maint_J.Name = "uccDA_H_Maint_J"
        Me.uccDA_H_Maint_J.ShowCalc = True
        Me.uccDA_H_Maint_J.ShowHelp = True
        Me.uccDA_H_Maint_J.Size = New System.Drawing.Size(128, 25)
        Me.uccDA_H_Maint_J.TabIndex = 65
        '
        'uccDA_H_RealEstateTax_C
        '
        Me.uccDA_H_RealEstateTax_C.BackColor = System.Drawing.Color.Transparent
        Me.uccDA_H_RealEstateTax_C.Location = New System.Drawing.Point(573, 389)
        Me.uccDA_H_RealEstateTax_C.Name = "uccDA_H_RealEstateTax_C"
        Me.uccDA_H_RealEstateTax_C.ShowCalc = True
        Me.uccDA_H_RealEstateTax_C.ShowHelp = True
        Me.uccDA_H_RealEstateTax_C.Size = New System.Drawing.Size(128, 25)
        Me.uccDA_H_RealEstateTax_C.TabIndex = 34
        '
        'DA_T_Other_EN
        '
        Me.DA_T_Other_EN.Location = New System.Drawing.Point(419, 225)
        Me.DA_T_Other_EN.Name = "DA_T_Other_EN"
        Me.DA_T_Other_EN.Size = New System.Drawing.Size(20, 21)
        Me.DA_T_Other_EN.TabIndex = 164
        Me.DA_T_Other_EN.TabStop = False
        Me.DA_T_Other_EN.UseVisualStyleBackColor = True
        '
        'uccDA_H_Other1_C
        '
        Me.uccDA_H_Other1_C.BackColor = System.Drawing.Color.Transparent
        Me.uccDA_H_Other1_C.Location = New System.Drawing.Point(573, 778)
        Me.uccDA_H_Other1_C.Name = "uccDA_H_Other1_C"
        Me.uccDA_H_Other1_C.ShowCalc = True
        Me.uccDA_H_Other1_C.ShowHelp = True
        Me.uccDA_H_Other1_C.Size = New System.Drawing.Size(128, 25)
        Me.uccDA_H_Other1_C.TabIndex = 75
        '
        'DA_T_Parking_EN
        '
        Me.DA_T_Parking_EN.Location = New System.Drawing.Point(419, 199)
        Me.DA_T_Parking_EN.Name = "DA_T_Parking_EN"
        Me.DA_T_Parking_EN.Size = New System.Drawing.Size(20, 21)
        Me.DA_T_Parking_EN.TabIndex = 164
        Me.DA_T_Parking_EN.TabStop = False
        Me.DA_T_Parking_EN.UseVisualStyleBackColor = True
        '
        'uccDA_T_Parking_J
        '
        Me.uccDA_T_Parking_J.BackColor = System.Drawing.Color.Transparent
        Me.uccDA_T_Parking_J.Location = New System.Drawing.Point(445, 196)
        Me.uccDA_T_Parking_J.Name = "uccDA_T_Parking_J"
        Me.uccDA_T_Parking_J.ShowCalc = True
        Me.uccDA_T_Parking_J.ShowHelp = True
        Me.uccDA_T_Parking_J.Size = New System.Drawing.Size(128, 25)
        Me.uccDA_T_Parking_J.TabIndex = 13
        '
        'uccDA_H_Heat_J
        '
        Me.uccDA_H_Heat_J.BackColor = System.Drawing.Color.Transparent
        Me.uccDA_H_Heat_J.Location = New System.Drawing.Point(445, 534)
        Me.uccDA_H_Heat_J.Name = "uccDA_H_Heat_J"
        Me.uccDA_H_Heat_J.ShowCalc = True
        Me.uccDA_H_Heat_J.ShowHelp = True
        Me.uccDA_H_Heat_J.Size = New System.Drawing.Size(128, 25)
        Me.uccDA_H_Heat_J.TabIndex = 47
        '
        'DA_T_Ins_EN
        '
        Me.DA_T_Ins_EN.Location = New System.Drawing.Point(419, 174)
        Me.DA_T_Ins_EN.Name = "DA_T_Ins_EN"
        Me.DA_T_Ins_EN.Size = New System.Drawing.Size(20, 21)
        Me.DA_T_Ins_EN.TabIndex = 164
        Me.DA_T_Ins_EN.TabStop = False
        Me.DA_T_Ins_EN.UseVisualStyleBackColor = True
        '
        'DA_T_Gas_EN
        '
        Me.DA_T_Gas_EN.Location = New System.Drawing.Point(419, 148)
        Me.DA_T_Gas_EN.Name = "DA_T_Gas_EN"
        Me.DA_T_Gas_EN.Size = New System.Drawing.Size(20, 21)
        Me.DA_T_Gas_EN.TabIndex = 164
        Me.DA_T_Gas_EN.TabStop = False
        Me.DA_T_Gas_EN.UseVisualStyleBackColor = True
        '
        'uccDA_H_GarbageRemoval_C
        '
        Me.uccDA_H_GarbageRemoval_C.BackColor = System.Drawing.Color.Transparent
        Me.uccDA_H_GarbageRemoval_C.Location = New System.Drawing.Point(573, 615)
        Me.uccDA_H_GarbageRemoval_C.Name = "uccDA_H_GarbageRemoval_C"
        Me.uccDA_H_GarbageRemoval_C.ShowCalc = True
        Me.uccDA_H_GarbageRemoval_C.ShowHelp = True
        Me.uccDA_H_GarbageRemoval_C.Size = New System.Drawing.Size(128, 25)
        Me.uccDA_H_GarbageRemoval_C.TabIndex = 57
        '
        'DA_T_Heat_EN
        '
        Me.DA_T_Heat_EN.Location = New System.Drawing.Point(419, 121)
        Me.DA_T_Heat_EN.Name = "DA_T_Heat_EN"
        Me.DA_T_Heat_EN.Size = New System.Drawing.Size(20, 21)
        Me.DA_T_Heat_EN.TabIndex = 164
        Me.DA_T_Heat_EN.TabStop = False
        Me.DA_T_Heat_EN.UseVisualStyleBackColor = True
        '
        'uccDA_H_Maint_C
        '
        Me.uccDA_H_Maint_C.BackColor = System.Drawing.Color.Transparent
        Me.uccDA_H_Maint_C.Location = New System.Drawing.Point(573, 695)
        Me.uccDA_H_Maint_C.Name = "uccDA_H_Maint_C"
        Me.uccDA_H_Maint_C.ShowCalc = True
        Me.uccDA_H_Maint_C.ShowHelp = True
        Me.uccDA_H_Maint_C.Size = New System.Drawing.Size(128, 25)
        Me.uccDA_H_Maint_C.TabIndex = 66
        '
        'DA_T_Rent_EN
        '
        Me.DA_T_Rent_EN.Location = New System.Drawing.Point(419, 95)
        Me.DA_T_Rent_EN.Name = "DA_T_Rent_EN"
        Me.DA_T_Rent_EN.Size = New System.Drawing.Size(20, 21)
        Me.DA_T_Rent_EN.TabIndex = 164
        Me.DA_T_Rent_EN.TabStop = False
        Me.DA_T_Rent_EN.UseVisualStyleBackColor = True
        '
        'uccDA_H_OtherMortLoan1_J
        '
        Me.uccDA_H_OtherMortLoan1_J.BackColor = System.Drawing.Color.Transparent
        Me.uccDA_H_OtherMortLoan1_J.Location = New System.Drawing.Point(445, 452)
        Me.uccDA_H_OtherMortLoan1_J.Name = "uccDA_H_OtherMortLoan1_J"
        Me.uccDA_H_OtherMortLoan1_J.ShowCalc = True
        Me.uccDA_H_OtherMortLoan1_J.ShowHelp = True
        Me.uccDA_H_OtherMortLoan1_J.Size = New System.Drawing.Size(128, 25)
        Me.uccDA_H_OtherMortLoan1_J.TabIndex = 38
        '
        'uccDA_H_Heat_C
        '
        Me.uccDA_H_Heat_C.BackColor = System.Drawing.Color.Transparent
        Me.uccDA_H_Heat_C.Location = New System.Drawing.Point(573, 534)
        Me.uccDA_H_Heat_C.Name = "uccDA_H_Heat_C"
        Me.uccDA_H_Heat_C.ShowCalc = True
        Me.uccDA_H_Heat_C.ShowHelp = True
        Me.uccDA_H_Heat_C.Size = New System.Drawing.Size(128, 25)
        Me.uccDA_H_Heat_C.TabIndex = 48
        '
        'uccDA_H_OtherMortLoan1_C
        '
        Me.uccDA_H_OtherMortLoan1_C.BackColor = System.Drawing.Color.Transparent
        Me.uccDA_H_OtherMortLoan1_C.Location = New System.Drawing.Point(573, 452)
        Me.uccDA_H_OtherMortLoan1_C.Name = "uccDA_H_OtherMortLoan1_C"
        Me.uccDA_H_OtherMortLoan1_C.ShowCalc = True
        Me.uccDA_H_OtherMortLoan1_C.ShowHelp = True
        Me.uccDA_H_OtherMortLoan1_C.Size = New System.Drawing.Size(128, 25)
        Me.uccDA_H_OtherMortLoan1_C.TabIndex = 39
        '
        'uneDA_Total_C
        '
        Appearance48.BackColor = System.Drawing.Color.Red
        Appearance48.BackColorDisabled = System.Drawing.Color.Red
        Appearance48.FontData.BoldAsString = "False"
        Appearance48.FontData.Name = "Courier New"
        Appearance48.ForeColorDisabled = System.Drawing.Color.White
        Me.uneDA_Total_C.Appearance = Appearance48
        Me.uneDA_Total_C.BackColor = System.Drawing.Color.Red
        Me.uneDA_Total_C.Enabled = False
        Me.uneDA_Total_C.Font = New System.Drawing.Font("Courier New", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))

    End Sub


End Class
End Namespace
