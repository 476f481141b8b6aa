Imports CISCalcAmountCtl

Namespace Controls
Partial Class PartDAToDB
    Inherits System.Windows.Forms.UserControl

    'NOTE: The following procedure is required by the Component Designer
    'It can be modified using the Component Designer.
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponentPart5()
        Dim Appearance53 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim Appearance50 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim Appearance51 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim Appearance1 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim Appearance2 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        '
        'uneDA_Total_C
        '
        Me.uneDA_Total_C.FormatString = "#,##0;-#,##0"
        Me.uneDA_Total_C.Location = New System.Drawing.Point(586, 1240)
        Me.uneDA_Total_C.MaskInput = "-nnn,nnn,nnn,nnn,nnn"
        Me.uneDA_Total_C.Name = "uneDA_Total_C"
        Me.uneDA_Total_C.PromptChar = Global.Microsoft.VisualBasic.ChrW(32)
        Me.uneDA_Total_C.Size = New System.Drawing.Size(92, 23)
        Me.uneDA_Total_C.TabIndex = 125
        Me.uneDA_Total_C.TabNavigation = Infragistics.Win.UltraWinMaskedEdit.MaskedEditTabNavigation.NextControl
        Me.uneDA_Total_C.TabStop = False
        '
        'uneDA_Total_J
        '
        Appearance53.BackColor = System.Drawing.Color.Red
        Appearance53.BackColorDisabled = System.Drawing.Color.Red
        Appearance53.FontData.BoldAsString = "False"
        Appearance53.FontData.Name = "Courier New"
        Appearance53.ForeColorDisabled = System.Drawing.Color.White
        Me.uneDA_Total_J.Appearance = Appearance53
        Me.uneDA_Total_J.BackColor = System.Drawing.Color.Red
        Me.uneDA_Total_J.Enabled = False
        Me.uneDA_Total_J.Font = New System.Drawing.Font("Courier New", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.uneDA_Total_J.FormatString = "#,##0;-#,##0"
        Me.uneDA_Total_J.Location = New System.Drawing.Point(458, 1240)
        Me.uneDA_Total_J.MaskInput = "-nnn,nnn,nnn,nnn,nnn"
        Me.uneDA_Total_J.Name = "uneDA_Total_J"
        Me.uneDA_Total_J.PromptChar = Global.Microsoft.VisualBasic.ChrW(32)
        Me.uneDA_Total_J.Size = New System.Drawing.Size(92, 23)
        Me.uneDA_Total_J.TabIndex = 124
        Me.uneDA_Total_J.TabNavigation = Infragistics.Win.UltraWinMaskedEdit.MaskedEditTabNavigation.NextControl
        Me.uneDA_Total_J.TabStop = False
        '
        'txtDA_TOrH_Other_Desc
        '
        Me.txtDA_TOrH_Other_Desc.Font = New System.Drawing.Font("Courier New", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtDA_TOrH_Other_Desc.Location = New System.Drawing.Point(184, 1099)
        Me.txtDA_TOrH_Other_Desc.Name = "txtDA_TOrH_Other_Desc"
        Me.txtDA_TOrH_Other_Desc.Size = New System.Drawing.Size(230, 21)
        Me.txtDA_TOrH_Other_Desc.TabIndex = 109
        '
        'uccDA_T_Other3_C
        '
        Me.uccDA_T_Other3_C.BackColor = System.Drawing.Color.Transparent
        Me.uccDA_T_Other3_C.Location = New System.Drawing.Point(573, 300)
        Me.uccDA_T_Other3_C.Name = "uccDA_T_Other3_C"
        Me.uccDA_T_Other3_C.ShowCalc = True
        Me.uccDA_T_Other3_C.ShowHelp = True
        Me.uccDA_T_Other3_C.Size = New System.Drawing.Size(128, 25)
        Me.uccDA_T_Other3_C.TabIndex = 26
        '
        'txtDA_TOrH_Equipment_Desc
        '
        Me.txtDA_TOrH_Equipment_Desc.Font = New System.Drawing.Font("Courier New", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtDA_TOrH_Equipment_Desc.Location = New System.Drawing.Point(184, 1045)
        Me.txtDA_TOrH_Equipment_Desc.Name = "txtDA_TOrH_Equipment_Desc"
        Me.txtDA_TOrH_Equipment_Desc.Size = New System.Drawing.Size(230, 21)
        Me.txtDA_TOrH_Equipment_Desc.TabIndex = 103
        '
        'txtDA_TOrH_SvcContracts_Desc
        '
        Me.txtDA_TOrH_SvcContracts_Desc.BackColor = System.Drawing.Color.LightBlue
        Me.txtDA_TOrH_SvcContracts_Desc.Font = New System.Drawing.Font("Courier New", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtDA_TOrH_SvcContracts_Desc.Location = New System.Drawing.Point(184, 964)
        Me.txtDA_TOrH_SvcContracts_Desc.Name = "txtDA_TOrH_SvcContracts_Desc"
        Me.txtDA_TOrH_SvcContracts_Desc.Size = New System.Drawing.Size(230, 21)
        Me.txtDA_TOrH_SvcContracts_Desc.TabIndex = 94
        '
        'uccDA_T_Parking_C
        '
        Me.uccDA_T_Parking_C.BackColor = System.Drawing.Color.Transparent
        Me.uccDA_T_Parking_C.Location = New System.Drawing.Point(573, 196)
        Me.uccDA_T_Parking_C.Name = "uccDA_T_Parking_C"
        Me.uccDA_T_Parking_C.ShowCalc = True
        Me.uccDA_T_Parking_C.ShowHelp = True
        Me.uccDA_T_Parking_C.Size = New System.Drawing.Size(128, 25)
        Me.uccDA_T_Parking_C.TabIndex = 14
        '
        'txtDA_TOrH_InternetChgs_Desc
        '
        Me.txtDA_TOrH_InternetChgs_Desc.BackColor = System.Drawing.Color.LightBlue
        Me.txtDA_TOrH_InternetChgs_Desc.Font = New System.Drawing.Font("Courier New", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtDA_TOrH_InternetChgs_Desc.Location = New System.Drawing.Point(184, 1072)
        Me.txtDA_TOrH_InternetChgs_Desc.Name = "txtDA_TOrH_InternetChgs_Desc"
        Me.txtDA_TOrH_InternetChgs_Desc.Size = New System.Drawing.Size(230, 21)
        Me.txtDA_TOrH_InternetChgs_Desc.TabIndex = 106
        '
        'uccDA_H_Mortgage_J
        '
        Me.uccDA_H_Mortgage_J.BackColor = System.Drawing.Color.Transparent
        Me.uccDA_H_Mortgage_J.Location = New System.Drawing.Point(445, 363)
        Me.uccDA_H_Mortgage_J.Name = "uccDA_H_Mortgage_J"
        Me.uccDA_H_Mortgage_J.ShowCalc = True
        Me.uccDA_H_Mortgage_J.ShowHelp = True
        Me.uccDA_H_Mortgage_J.Size = New System.Drawing.Size(128, 25)
        Me.uccDA_H_Mortgage_J.TabIndex = 31
        '
        'txtDA_TOrH_Plumber_Desc
        '
        Me.txtDA_TOrH_Plumber_Desc.BackColor = System.Drawing.Color.LightBlue
        Me.txtDA_TOrH_Plumber_Desc.Font = New System.Drawing.Font("Courier New", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtDA_TOrH_Plumber_Desc.Location = New System.Drawing.Point(184, 1018)
        Me.txtDA_TOrH_Plumber_Desc.Name = "txtDA_TOrH_Plumber_Desc"
        Me.txtDA_TOrH_Plumber_Desc.Size = New System.Drawing.Size(230, 21)
        Me.txtDA_TOrH_Plumber_Desc.TabIndex = 100
        '
        'uccDA_H_Mortgage_C
        '
        Me.uccDA_H_Mortgage_C.BackColor = System.Drawing.Color.Transparent
        Me.uccDA_H_Mortgage_C.Location = New System.Drawing.Point(573, 363)
        Me.uccDA_H_Mortgage_C.Name = "uccDA_H_Mortgage_C"
        Me.uccDA_H_Mortgage_C.ShowCalc = True
        Me.uccDA_H_Mortgage_C.ShowHelp = True
        Me.uccDA_H_Mortgage_C.Size = New System.Drawing.Size(128, 25)
        Me.uccDA_H_Mortgage_C.TabIndex = 32
        '
        'txtDA_H_Other_Desc
        '
        Me.txtDA_H_Other_Desc.BackColor = System.Drawing.SystemColors.Window
        Me.txtDA_H_Other_Desc.Font = New System.Drawing.Font("Courier New", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtDA_H_Other_Desc.Location = New System.Drawing.Point(184, 751)
        Me.txtDA_H_Other_Desc.Name = "txtDA_H_Other_Desc"
        Me.txtDA_H_Other_Desc.Size = New System.Drawing.Size(230, 21)
        Me.txtDA_H_Other_Desc.TabIndex = 70
        '
        'txtDA_TOrH_Mobile_Desc
        '
        Me.txtDA_TOrH_Mobile_Desc.Font = New System.Drawing.Font("Courier New", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtDA_TOrH_Mobile_Desc.Location = New System.Drawing.Point(184, 937)
        Me.txtDA_TOrH_Mobile_Desc.Name = "txtDA_TOrH_Mobile_Desc"
        Me.txtDA_TOrH_Mobile_Desc.Size = New System.Drawing.Size(230, 21)
        Me.txtDA_TOrH_Mobile_Desc.TabIndex = 88
        '
        'txtDA_TOrH_CableTV_Desc
        '
        Me.txtDA_TOrH_CableTV_Desc.Font = New System.Drawing.Font("Courier New", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtDA_TOrH_CableTV_Desc.Location = New System.Drawing.Point(184, 991)
        Me.txtDA_TOrH_CableTV_Desc.Name = "txtDA_TOrH_CableTV_Desc"
        Me.txtDA_TOrH_CableTV_Desc.Size = New System.Drawing.Size(230, 21)
        Me.txtDA_TOrH_CableTV_Desc.TabIndex = 97
        '
        'txtDA_H_Repairs_Desc
        '
        Me.txtDA_H_Repairs_Desc.BackColor = System.Drawing.Color.LightBlue
        Me.txtDA_H_Repairs_Desc.Font = New System.Drawing.Font("Courier New", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtDA_H_Repairs_Desc.Location = New System.Drawing.Point(184, 724)
        Me.txtDA_H_Repairs_Desc.Name = "txtDA_H_Repairs_Desc"
        Me.txtDA_H_Repairs_Desc.Size = New System.Drawing.Size(230, 21)
        Me.txtDA_H_Repairs_Desc.TabIndex = 67
        '
        'txtDA_TOrH_Tel_Desc
        '
        Me.txtDA_TOrH_Tel_Desc.BackColor = System.Drawing.Color.LightBlue
        Me.txtDA_TOrH_Tel_Desc.Font = New System.Drawing.Font("Courier New", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtDA_TOrH_Tel_Desc.Location = New System.Drawing.Point(184, 910)
        Me.txtDA_TOrH_Tel_Desc.Name = "txtDA_TOrH_Tel_Desc"
        Me.txtDA_TOrH_Tel_Desc.Size = New System.Drawing.Size(230, 21)
        Me.txtDA_TOrH_Tel_Desc.TabIndex = 85
        '
        'txtDA_H_Maint_Desc
        '
        Me.txtDA_H_Maint_Desc.BackColor = System.Drawing.SystemColors.Window
        Me.txtDA_H_Maint_Desc.Font = New System.Drawing.Font("Courier New", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtDA_H_Maint_Desc.Location = New System.Drawing.Point(184, 697)
        Me.txtDA_H_Maint_Desc.Name = "txtDA_H_Maint_Desc"
        Me.txtDA_H_Maint_Desc.Size = New System.Drawing.Size(230, 21)
        Me.txtDA_H_Maint_Desc.TabIndex = 64
        '
        'txtDA_H_Other4_Desc
        '
        Me.txtDA_H_Other4_Desc.BackColor = System.Drawing.SystemColors.Window
        Me.txtDA_H_Other4_Desc.Font = New System.Drawing.Font("Courier New", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtDA_H_Other4_Desc.Location = New System.Drawing.Point(10, 859)
        Me.txtDA_H_Other4_Desc.Name = "txtDA_H_Other4_Desc"
        Me.txtDA_H_Other4_Desc.Size = New System.Drawing.Size(404, 21)
        Me.txtDA_H_Other4_Desc.TabIndex = 82
        '
        'txtDA_H_LawnCare_Desc
        '
        Me.txtDA_H_LawnCare_Desc.BackColor = System.Drawing.Color.LightBlue
        Me.txtDA_H_LawnCare_Desc.Font = New System.Drawing.Font("Courier New", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtDA_H_LawnCare_Desc.Location = New System.Drawing.Point(184, 669)
        Me.txtDA_H_LawnCare_Desc.Name = "txtDA_H_LawnCare_Desc"
        Me.txtDA_H_LawnCare_Desc.Size = New System.Drawing.Size(230, 21)
        Me.txtDA_H_LawnCare_Desc.TabIndex = 61
        '
        'txtDA_TOrH_Other1_Desc
        '
        Me.txtDA_TOrH_Other1_Desc.BackColor = System.Drawing.Color.LightBlue
        Me.txtDA_TOrH_Other1_Desc.Font = New System.Drawing.Font("Courier New", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtDA_TOrH_Other1_Desc.Location = New System.Drawing.Point(10, 1125)
        Me.txtDA_TOrH_Other1_Desc.Name = "txtDA_TOrH_Other1_Desc"
        Me.txtDA_TOrH_Other1_Desc.Size = New System.Drawing.Size(404, 21)
        Me.txtDA_TOrH_Other1_Desc.TabIndex = 112
        '
        'txtDA_H_SnowRemoval_Desc
        '
        Me.txtDA_H_SnowRemoval_Desc.BackColor = System.Drawing.SystemColors.Window
        Me.txtDA_H_SnowRemoval_Desc.Font = New System.Drawing.Font("Courier New", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtDA_H_SnowRemoval_Desc.Location = New System.Drawing.Point(184, 643)
        Me.txtDA_H_SnowRemoval_Desc.Name = "txtDA_H_SnowRemoval_Desc"
        Me.txtDA_H_SnowRemoval_Desc.Size = New System.Drawing.Size(230, 21)
        Me.txtDA_H_SnowRemoval_Desc.TabIndex = 58
        '
        'txtDA_T_Other4_Desc
        '
        Me.txtDA_T_Other4_Desc.BackColor = System.Drawing.Color.LightBlue
        Me.txtDA_T_Other4_Desc.Font = New System.Drawing.Font("Courier New", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtDA_T_Other4_Desc.Location = New System.Drawing.Point(10, 334)
        Me.txtDA_T_Other4_Desc.Name = "txtDA_T_Other4_Desc"
        Me.txtDA_T_Other4_Desc.Size = New System.Drawing.Size(404, 21)
        Me.txtDA_T_Other4_Desc.TabIndex = 27
        '
        'txtDA_H_Other1_Desc
        '
        Me.txtDA_H_Other1_Desc.BackColor = System.Drawing.Color.LightBlue
        Me.txtDA_H_Other1_Desc.Font = New System.Drawing.Font("Courier New", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtDA_H_Other1_Desc.Location = New System.Drawing.Point(10, 777)
        Me.txtDA_H_Other1_Desc.Name = "txtDA_H_Other1_Desc"
        Me.txtDA_H_Other1_Desc.Size = New System.Drawing.Size(404, 21)
        Me.txtDA_H_Other1_Desc.TabIndex = 73
        '
        'txtDA_T_Other3_Desc
        '
        Me.txtDA_T_Other3_Desc.Font = New System.Drawing.Font("Courier New", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtDA_T_Other3_Desc.Location = New System.Drawing.Point(10, 307)
        Me.txtDA_T_Other3_Desc.Name = "txtDA_T_Other3_Desc"
        Me.txtDA_T_Other3_Desc.Size = New System.Drawing.Size(404, 21)
        Me.txtDA_T_Other3_Desc.TabIndex = 24
        '
        'txtDA_H_Water_Desc
        '
        Me.txtDA_H_Water_Desc.BackColor = System.Drawing.SystemColors.Window
        Me.txtDA_H_Water_Desc.Font = New System.Drawing.Font("Courier New", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtDA_H_Water_Desc.Location = New System.Drawing.Point(184, 589)
        Me.txtDA_H_Water_Desc.Name = "txtDA_H_Water_Desc"
        Me.txtDA_H_Water_Desc.Size = New System.Drawing.Size(230, 21)
        Me.txtDA_H_Water_Desc.TabIndex = 52
        '
        'txtDA_H_Gas_Desc
        '
        Me.txtDA_H_Gas_Desc.BackColor = System.Drawing.Color.LightBlue
        Me.txtDA_H_Gas_Desc.Font = New System.Drawing.Font("Courier New", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtDA_H_Gas_Desc.Location = New System.Drawing.Point(184, 564)
        Me.txtDA_H_Gas_Desc.Name = "txtDA_H_Gas_Desc"
        Me.txtDA_H_Gas_Desc.Size = New System.Drawing.Size(230, 21)
        Me.txtDA_H_Gas_Desc.TabIndex = 49
        '
        'txtDA_H_GarbageRemoval_Desc
        '
        Me.txtDA_H_GarbageRemoval_Desc.BackColor = System.Drawing.Color.LightBlue
        Me.txtDA_H_GarbageRemoval_Desc.Font = New System.Drawing.Font("Courier New", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtDA_H_GarbageRemoval_Desc.Location = New System.Drawing.Point(184, 616)
        Me.txtDA_H_GarbageRemoval_Desc.Name = "txtDA_H_GarbageRemoval_Desc"
        Me.txtDA_H_GarbageRemoval_Desc.Size = New System.Drawing.Size(230, 21)
        Me.txtDA_H_GarbageRemoval_Desc.TabIndex = 55
        '
        'txtDA_TOrH_Other2_Desc
        '
        Me.txtDA_TOrH_Other2_Desc.Font = New System.Drawing.Font("Courier New", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtDA_TOrH_Other2_Desc.Location = New System.Drawing.Point(10, 1153)
        Me.txtDA_TOrH_Other2_Desc.Name = "txtDA_TOrH_Other2_Desc"
        Me.txtDA_TOrH_Other2_Desc.Size = New System.Drawing.Size(404, 21)
        Me.txtDA_TOrH_Other2_Desc.TabIndex = 115
        '
        'uccDA_T_Other2_J
        '
        Me.uccDA_T_Other2_J.BackColor = System.Drawing.Color.Transparent
        Me.uccDA_T_Other2_J.Location = New System.Drawing.Point(445, 274)
        Me.uccDA_T_Other2_J.Name = "uccDA_T_Other2_J"
        Me.uccDA_T_Other2_J.ShowCalc = True
        Me.uccDA_T_Other2_J.ShowHelp = True
        Me.uccDA_T_Other2_J.Size = New System.Drawing.Size(128, 25)
        Me.uccDA_T_Other2_J.TabIndex = 22
        '
        'txtDA_T_Other_Desc
        '
        Me.txtDA_T_Other_Desc.BackColor = System.Drawing.Color.LightBlue
        Me.txtDA_T_Other_Desc.Font = New System.Drawing.Font("Courier New", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtDA_T_Other_Desc.Location = New System.Drawing.Point(184, 228)
        Me.txtDA_T_Other_Desc.Name = "txtDA_T_Other_Desc"
        Me.txtDA_T_Other_Desc.Size = New System.Drawing.Size(230, 21)
        Me.txtDA_T_Other_Desc.TabIndex = 15
        '
        'txtDA_H_Other2_Desc
        '
        Me.txtDA_H_Other2_Desc.BackColor = System.Drawing.SystemColors.Window
        Me.txtDA_H_Other2_Desc.Font = New System.Drawing.Font("Courier New", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtDA_H_Other2_Desc.Location = New System.Drawing.Point(10, 805)
        Me.txtDA_H_Other2_Desc.Name = "txtDA_H_Other2_Desc"
        Me.txtDA_H_Other2_Desc.Size = New System.Drawing.Size(404, 21)
        Me.txtDA_H_Other2_Desc.TabIndex = 76
        '
        'uccDA_T_Ins_J
        '
        Me.uccDA_T_Ins_J.BackColor = System.Drawing.Color.Transparent
        Me.uccDA_T_Ins_J.Location = New System.Drawing.Point(445, 170)
        Me.uccDA_T_Ins_J.Name = "uccDA_T_Ins_J"
        Me.uccDA_T_Ins_J.ShowCalc = True
        Me.uccDA_T_Ins_J.ShowHelp = True
        Me.uccDA_T_Ins_J.Size = New System.Drawing.Size(128, 25)
        Me.uccDA_T_Ins_J.TabIndex = 10
        '
        'txtDA_T_Other1_Desc
        '
        Me.txtDA_T_Other1_Desc.Font = New System.Drawing.Font("Courier New", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtDA_T_Other1_Desc.Location = New System.Drawing.Point(10, 255)
        Me.txtDA_T_Other1_Desc.Name = "txtDA_T_Other1_Desc"
        Me.txtDA_T_Other1_Desc.Size = New System.Drawing.Size(404, 21)
        Me.txtDA_T_Other1_Desc.TabIndex = 18
        '
        'uccDA_T_Other2_C
        '
        Me.uccDA_T_Other2_C.BackColor = System.Drawing.Color.Transparent
        Me.uccDA_T_Other2_C.Location = New System.Drawing.Point(573, 274)
        Me.uccDA_T_Other2_C.Name = "uccDA_T_Other2_C"
        Me.uccDA_T_Other2_C.ShowCalc = True
        Me.uccDA_T_Other2_C.ShowHelp = True
        Me.uccDA_T_Other2_C.Size = New System.Drawing.Size(128, 25)
        Me.uccDA_T_Other2_C.TabIndex = 23
        '
        'txtDA_H_OtherMortLoan3_Desc
        '
        Me.txtDA_H_OtherMortLoan3_Desc.BackColor = System.Drawing.Color.LightBlue
        Me.txtDA_H_OtherMortLoan3_Desc.Font = New System.Drawing.Font("Courier New", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtDA_H_OtherMortLoan3_Desc.Location = New System.Drawing.Point(10, 507)
        Me.txtDA_H_OtherMortLoan3_Desc.Name = "txtDA_H_OtherMortLoan3_Desc"
        Me.txtDA_H_OtherMortLoan3_Desc.Size = New System.Drawing.Size(404, 21)
        Me.txtDA_H_OtherMortLoan3_Desc.TabIndex = 43
        '
        'uccDA_T_Ins_C
        '
        Me.uccDA_T_Ins_C.BackColor = System.Drawing.Color.Transparent
        Me.uccDA_T_Ins_C.Location = New System.Drawing.Point(573, 170)
        Me.uccDA_T_Ins_C.Name = "uccDA_T_Ins_C"
        Me.uccDA_T_Ins_C.ShowCalc = True
        Me.uccDA_T_Ins_C.ShowHelp = True
        Me.uccDA_T_Ins_C.Size = New System.Drawing.Size(128, 25)
        Me.uccDA_T_Ins_C.TabIndex = 11
        '
        'txtDA_H_OtherMortLoan2_Desc
        '
        Me.txtDA_H_OtherMortLoan2_Desc.BackColor = System.Drawing.SystemColors.Window
        Me.txtDA_H_OtherMortLoan2_Desc.Font = New System.Drawing.Font("Courier New", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtDA_H_OtherMortLoan2_Desc.Location = New System.Drawing.Point(10, 482)
        Me.txtDA_H_OtherMortLoan2_Desc.Name = "txtDA_H_OtherMortLoan2_Desc"
        Me.txtDA_H_OtherMortLoan2_Desc.Size = New System.Drawing.Size(404, 21)
        Me.txtDA_H_OtherMortLoan2_Desc.TabIndex = 40
        '
        'uccDA_T_Other1_J
        '
        Me.uccDA_T_Other1_J.BackColor = System.Drawing.Color.Transparent
        Me.uccDA_T_Other1_J.Location = New System.Drawing.Point(445, 248)
        Me.uccDA_T_Other1_J.Name = "uccDA_T_Other1_J"
        Me.uccDA_T_Other1_J.ShowCalc = True
        Me.uccDA_T_Other1_J.ShowHelp = True
        Me.uccDA_T_Other1_J.Size = New System.Drawing.Size(128, 25)
        Me.uccDA_T_Other1_J.TabIndex = 19
        '
        'txtDA_H_OtherMortLoan1_Desc
        '
        Me.txtDA_H_OtherMortLoan1_Desc.BackColor = System.Drawing.Color.LightBlue
        Me.txtDA_H_OtherMortLoan1_Desc.Font = New System.Drawing.Font("Courier New", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtDA_H_OtherMortLoan1_Desc.Location = New System.Drawing.Point(10, 456)
        Me.txtDA_H_OtherMortLoan1_Desc.Name = "txtDA_H_OtherMortLoan1_Desc"
        Me.txtDA_H_OtherMortLoan1_Desc.Size = New System.Drawing.Size(404, 21)
        Me.txtDA_H_OtherMortLoan1_Desc.TabIndex = 37
        '
        'uccDA_T_Other1_C
        '
        Me.uccDA_T_Other1_C.BackColor = System.Drawing.Color.Transparent
        Me.uccDA_T_Other1_C.Location = New System.Drawing.Point(573, 248)
        Me.uccDA_T_Other1_C.Name = "uccDA_T_Other1_C"
        Me.uccDA_T_Other1_C.ShowCalc = True
        Me.uccDA_T_Other1_C.ShowHelp = True
        Me.uccDA_T_Other1_C.Size = New System.Drawing.Size(128, 25)
        Me.uccDA_T_Other1_C.TabIndex = 20
        '
        'txtDA_T_Ins_Desc
        '
        Me.txtDA_T_Ins_Desc.BackColor = System.Drawing.Color.LightBlue
        Me.txtDA_T_Ins_Desc.Font = New System.Drawing.Font("Courier New", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtDA_T_Ins_Desc.Location = New System.Drawing.Point(184, 176)
        Me.txtDA_T_Ins_Desc.Name = "txtDA_T_Ins_Desc"
        Me.txtDA_T_Ins_Desc.Size = New System.Drawing.Size(230, 21)
        Me.txtDA_T_Ins_Desc.TabIndex = 9
        '
        'uccDA_T_Gas_J
        '
        Me.uccDA_T_Gas_J.BackColor = System.Drawing.Color.Transparent
        Me.uccDA_T_Gas_J.Location = New System.Drawing.Point(445, 144)
        Me.uccDA_T_Gas_J.Name = "uccDA_T_Gas_J"
        Me.uccDA_T_Gas_J.ShowCalc = True
        Me.uccDA_T_Gas_J.ShowHelp = True
        Me.uccDA_T_Gas_J.Size = New System.Drawing.Size(128, 25)
        Me.uccDA_T_Gas_J.TabIndex = 7
        '
        'txtDA_TOrH_Other4_Desc
        '
        Me.txtDA_TOrH_Other4_Desc.Font = New System.Drawing.Font("Courier New", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtDA_TOrH_Other4_Desc.Location = New System.Drawing.Point(10, 1207)
        Me.txtDA_TOrH_Other4_Desc.Name = "txtDA_TOrH_Other4_Desc"
        Me.txtDA_TOrH_Other4_Desc.Size = New System.Drawing.Size(404, 21)
        Me.txtDA_TOrH_Other4_Desc.TabIndex = 121
        '
        'uccDA_T_Gas_C
        '
        Me.uccDA_T_Gas_C.BackColor = System.Drawing.Color.Transparent
        Me.uccDA_T_Gas_C.Location = New System.Drawing.Point(573, 144)
        Me.uccDA_T_Gas_C.Name = "uccDA_T_Gas_C"
        Me.uccDA_T_Gas_C.ShowCalc = True
        Me.uccDA_T_Gas_C.ShowHelp = True
        Me.uccDA_T_Gas_C.Size = New System.Drawing.Size(128, 25)
        Me.uccDA_T_Gas_C.TabIndex = 8
        '
        'txtDA_TOrH_Other3_Desc
        '
        Me.txtDA_TOrH_Other3_Desc.BackColor = System.Drawing.Color.LightBlue
        Me.txtDA_TOrH_Other3_Desc.Font = New System.Drawing.Font("Courier New", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtDA_TOrH_Other3_Desc.Location = New System.Drawing.Point(10, 1180)
        Me.txtDA_TOrH_Other3_Desc.Name = "txtDA_TOrH_Other3_Desc"
        Me.txtDA_TOrH_Other3_Desc.Size = New System.Drawing.Size(404, 21)
        Me.txtDA_TOrH_Other3_Desc.TabIndex = 118
        '
        'uccDA_T_Heat_J
        '
        Me.uccDA_T_Heat_J.BackColor = System.Drawing.Color.Transparent
        Me.uccDA_T_Heat_J.Location = New System.Drawing.Point(445, 118)
        Me.uccDA_T_Heat_J.Name = "uccDA_T_Heat_J"
        Me.uccDA_T_Heat_J.ShowCalc = True
        Me.uccDA_T_Heat_J.ShowHelp = True
        Me.uccDA_T_Heat_J.Size = New System.Drawing.Size(128, 25)
        Me.uccDA_T_Heat_J.TabIndex = 4
        '
        'Label40
        '
        Me.Label40.AutoSize = True
        Me.Label40.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label40.Location = New System.Drawing.Point(368, 1242)
        Me.Label40.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label40.Name = "Label40"
        Me.Label40.Size = New System.Drawing.Size(48, 15)
        Me.Label40.TabIndex = 160
        Me.Label40.Text = "TOTAL "
        '
        'uccDA_T_Heat_C
        '
        Me.uccDA_T_Heat_C.BackColor = System.Drawing.Color.Transparent
        Me.uccDA_T_Heat_C.Location = New System.Drawing.Point(573, 118)
        Me.uccDA_T_Heat_C.Name = "uccDA_T_Heat_C"
        Me.uccDA_T_Heat_C.ShowCalc = True
        Me.uccDA_T_Heat_C.ShowHelp = True
        Me.uccDA_T_Heat_C.Size = New System.Drawing.Size(128, 25)
        Me.uccDA_T_Heat_C.TabIndex = 5
        '
        'Label39
        '
        Me.Label39.AutoSize = True
        Me.Label39.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label39.Location = New System.Drawing.Point(15, 1101)
        Me.Label39.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label39.Name = "Label39"
        Me.Label39.Size = New System.Drawing.Size(91, 15)
        Me.Label39.TabIndex = 144
        Me.Label39.Text = "Other (Itemize)"
        '
        'uccDA_T_Rent_J
        '
        Me.uccDA_T_Rent_J.BackColor = System.Drawing.Color.Transparent
        Me.uccDA_T_Rent_J.Location = New System.Drawing.Point(445, 92)
        Me.uccDA_T_Rent_J.Name = "uccDA_T_Rent_J"
        Me.uccDA_T_Rent_J.ShowCalc = True
        Me.uccDA_T_Rent_J.ShowHelp = True
        Me.uccDA_T_Rent_J.Size = New System.Drawing.Size(128, 25)
        Me.uccDA_T_Rent_J.TabIndex = 1
        '
        'uccDA_T_Rent_C
        '
        Me.uccDA_T_Rent_C.BackColor = System.Drawing.Color.Transparent
        Me.uccDA_T_Rent_C.Location = New System.Drawing.Point(573, 92)
        Me.uccDA_T_Rent_C.Name = "uccDA_T_Rent_C"
        Me.uccDA_T_Rent_C.ShowCalc = True
        Me.uccDA_T_Rent_C.ShowHelp = True
        Me.uccDA_T_Rent_C.Size = New System.Drawing.Size(128, 25)
        Me.uccDA_T_Rent_C.TabIndex = 2
        '
        'txtDA_H_Other3_Desc
        '
        Me.txtDA_H_Other3_Desc.BackColor = System.Drawing.Color.LightBlue
        Me.txtDA_H_Other3_Desc.Font = New System.Drawing.Font("Courier New", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtDA_H_Other3_Desc.Location = New System.Drawing.Point(10, 832)
        Me.txtDA_H_Other3_Desc.Name = "txtDA_H_Other3_Desc"
        Me.txtDA_H_Other3_Desc.Size = New System.Drawing.Size(404, 21)
        Me.txtDA_H_Other3_Desc.TabIndex = 79
        '
        'Label7
        '
        Me.Label7.AutoSize = True
        Me.Label7.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label7.Location = New System.Drawing.Point(442, 29)
        Me.Label7.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label7.Name = "Label7"
        Me.Label7.Size = New System.Drawing.Size(90, 15)
        Me.Label7.TabIndex = 1
        Me.Label7.Text = "Joint Life Style"
        '
        'Label37
        '
        Me.Label37.AutoSize = True
        Me.Label37.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label37.Location = New System.Drawing.Point(15, 1047)
        Me.Label37.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label37.Name = "Label37"
        Me.Label37.Size = New System.Drawing.Size(148, 15)
        Me.Label37.TabIndex = 136
        Me.Label37.Text = "Equipment && Furnishings"
        '
        'Label8
        '
        Me.Label8.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label8.Location = New System.Drawing.Point(588, 29)
        Me.Label8.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label8.Name = "Label8"
        Me.Label8.Size = New System.Drawing.Size(110, 16)
        Me.Label8.TabIndex = 2
        Me.Label8.Text = "Current Life Style"
        '
        'Label33
        '
        Me.Label33.AutoSize = True
        Me.Label33.BackColor = System.Drawing.Color.LightBlue
        Me.Label33.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label33.Location = New System.Drawing.Point(15, 966)
        Me.Label33.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label33.Name = "Label33"
        Me.Label33.Size = New System.Drawing.Size(163, 15)
        Me.Label33.TabIndex = 124
        Me.Label33.Text = "Service Contracts on Equip."
        '
        'Label51
        '
        Me.Label51.AutoSize = True
        Me.Label51.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label51.Location = New System.Drawing.Point(435, 45)
        Me.Label51.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label51.Name = "Label51"
        Me.Label51.Size = New System.Drawing.Size(106, 15)
        Me.Label51.TabIndex = 3
        Me.Label51.Text = " Family, including "
        '
        'Label38
        '
        Me.Label38.AutoSize = True
        Me.Label38.BackColor = System.Drawing.Color.LightBlue
        Me.Label38.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label38.Location = New System.Drawing.Point(15, 1074)
        Me.Label38.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label38.Name = "Label38"
        Me.Label38.Size = New System.Drawing.Size(102, 15)
        Me.Label38.TabIndex = 140
        Me.Label38.Text = "Internet Charges"
        '
        'Label50
        '
        Me.Label50.AutoSize = True
        Me.Label50.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label50.Location = New System.Drawing.Point(453, 61)
        Me.Label50.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label50.Name = "Label50"
        Me.Label50.Size = New System.Drawing.Size(62, 15)
        Me.Label50.TabIndex = 8
        Me.Label50.Text = "Child(ren)"
        '
        'Label36
        '
        Me.Label36.AutoSize = True
        Me.Label36.BackColor = System.Drawing.Color.LightBlue
        Me.Label36.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label36.Location = New System.Drawing.Point(15, 1020)
        Me.Label36.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label36.Name = "Label36"
        Me.Label36.Size = New System.Drawing.Size(118, 15)
        Me.Label36.TabIndex = 132
        Me.Label36.Text = "Plumber/Electrician"
        '
        'Label53
        '
        Me.Label53.AutoSize = True
        Me.Label53.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label53.Location = New System.Drawing.Point(589, 45)
        Me.Label53.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label53.Name = "Label53"
        Me.Label53.Size = New System.Drawing.Size(64, 15)
        Me.Label53.TabIndex = 6
        Me.Label53.Text = "Yours and"
        '
        'Label30
        '
        Me.Label30.AutoSize = True
        Me.Label30.BackColor = System.Drawing.SystemColors.Window
        Me.Label30.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label30.Location = New System.Drawing.Point(15, 753)
        Me.Label30.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label30.Name = "Label30"
        Me.Label30.Size = New System.Drawing.Size(142, 15)
        Me.Label30.TabIndex = 99
        Me.Label30.Text = "Other Charges (Itemize)"
        '
        'Label52
        '
        Me.Label52.AutoSize = True
        Me.Label52.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label52.Location = New System.Drawing.Point(588, 44)
        Me.Label52.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label52.Name = "Label52"
        Me.Label52.Size = New System.Drawing.Size(0, 15)
        Me.Label52.TabIndex = 5
        '
        'Label32
        '
        Me.Label32.AutoSize = True
        Me.Label32.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label32.Location = New System.Drawing.Point(15, 939)
        Me.Label32.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label32.Name = "Label32"
        Me.Label32.Size = New System.Drawing.Size(152, 15)
        Me.Label32.TabIndex = 120
        Me.Label32.Text = "Mobile/Cellular Telephone"
        '
        'Label54
        '
        Me.Label54.AutoSize = True
        Me.Label54.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label54.Location = New System.Drawing.Point(588, 63)
        Me.Label54.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label54.Name = "Label54"
        Me.Label54.Size = New System.Drawing.Size(62, 15)
        Me.Label54.TabIndex = 9
        Me.Label54.Text = "Child(ren)"
        '
        'txtDA_T_Other2_Desc
        '
        Me.txtDA_T_Other2_Desc.BackColor = System.Drawing.Color.LightBlue
        Me.txtDA_T_Other2_Desc.Font = New System.Drawing.Font("Courier New", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtDA_T_Other2_Desc.Location = New System.Drawing.Point(10, 281)
        Me.txtDA_T_Other2_Desc.Name = "txtDA_T_Other2_Desc"
        Me.txtDA_T_Other2_Desc.Size = New System.Drawing.Size(404, 21)
        Me.txtDA_T_Other2_Desc.TabIndex = 21
        '
        'uneDA_NumChildren_J
        '
        Appearance50.BackColor = System.Drawing.Color.Blue
        Appearance50.BackColorDisabled = System.Drawing.Color.Blue
        Appearance50.FontData.BoldAsString = "False"
        Appearance50.FontData.Name = "Courier New"
        Appearance50.ForeColor = System.Drawing.Color.White
        Appearance50.ForeColorDisabled = System.Drawing.Color.White
        Me.uneDA_NumChildren_J.Appearance = Appearance50
        Me.uneDA_NumChildren_J.BackColor = System.Drawing.Color.Blue
        Appearance51.BackColor = System.Drawing.SystemColors.Window
        Me.uneDA_NumChildren_J.ButtonAppearance = Appearance51
        Me.uneDA_NumChildren_J.Font = New System.Drawing.Font("Courier New", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.uneDA_NumChildren_J.FormatString = "#,##0;-#,##0"
        Me.uneDA_NumChildren_J.Location = New System.Drawing.Point(541, 45)
        Me.uneDA_NumChildren_J.MaskInput = "-nnn,nnn,nnn"
        Me.uneDA_NumChildren_J.Name = "uneDA_NumChildren_J"
        Me.uneDA_NumChildren_J.Nullable = True
        Me.uneDA_NumChildren_J.PromptChar = Global.Microsoft.VisualBasic.ChrW(32)
        Me.uneDA_NumChildren_J.Size = New System.Drawing.Size(27, 23)
        Me.uneDA_NumChildren_J.SpinButtonAlignment = Infragistics.Win.ButtonAlignment.Left
        Me.uneDA_NumChildren_J.TabIndex = 6
        Me.uneDA_NumChildren_J.TabNavigation = Infragistics.Win.UltraWinMaskedEdit.MaskedEditTabNavigation.NextControl
        Me.uneDA_NumChildren_J.Value = Nothing
        '
        'Label35
        '
        Me.Label35.AutoSize = True
        Me.Label35.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label35.Location = New System.Drawing.Point(15, 993)
        Me.Label35.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label35.Name = "Label35"
        Me.Label35.Size = New System.Drawing.Size(57, 15)
        Me.Label35.TabIndex = 128
        Me.Label35.Text = "Cable TV"
        '
        'uneDA_NumChildren_C
        '
        Appearance1.BackColor = System.Drawing.Color.Blue
        Appearance1.BackColorDisabled = System.Drawing.Color.Blue
        Appearance1.FontData.BoldAsString = "False"
        Appearance1.FontData.Name = "Courier New"
        Appearance1.ForeColor = System.Drawing.Color.White
        Appearance1.ForeColorDisabled = System.Drawing.Color.White
        Me.uneDA_NumChildren_C.Appearance = Appearance1
        Me.uneDA_NumChildren_C.BackColor = System.Drawing.Color.Blue
        Appearance2.BackColor = System.Drawing.SystemColors.Window
        Me.uneDA_NumChildren_C.ButtonAppearance = Appearance2
        Me.uneDA_NumChildren_C.Font = New System.Drawing.Font("Courier New", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.uneDA_NumChildren_C.FormatString = "#,##0;-#,##0"
        Me.uneDA_NumChildren_C.Location = New System.Drawing.Point(670, 45)
        Me.uneDA_NumChildren_C.MaskInput = "-nnn,nnn,nnn"
        Me.uneDA_NumChildren_C.Name = "uneDA_NumChildren_C"
        Me.uneDA_NumChildren_C.Nullable = True
        Me.uneDA_NumChildren_C.PromptChar = Global.Microsoft.VisualBasic.ChrW(32)
        Me.uneDA_NumChildren_C.Size = New System.Drawing.Size(27, 23)
        Me.uneDA_NumChildren_C.SpinButtonAlignment = Infragistics.Win.ButtonAlignment.Left
        Me.uneDA_NumChildren_C.TabIndex = 7
        Me.uneDA_NumChildren_C.TabNavigation = Infragistics.Win.UltraWinMaskedEdit.MaskedEditTabNavigation.NextControl
        Me.uneDA_NumChildren_C.Value = Nothing
        '
        'Label29
        '
        Me.Label29.AutoSize = True
        Me.Label29.BackColor = System.Drawing.Color.LightBlue
        Me.Label29.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label29.Location = New System.Drawing.Point(15, 726)
        Me.Label29.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label29.Name = "Label29"
        Me.Label29.Size = New System.Drawing.Size(51, 15)
        Me.Label29.TabIndex = 95
        Me.Label29.Text = "Repairs"
        '
        'D_NumChildren_Jt_EN
        '
        Me.D_NumChildren_Jt_EN.Location = New System.Drawing.Point(516, 59)
        Me.D_NumChildren_Jt_EN.Name = "D_NumChildren_Jt_EN"
        Me.D_NumChildren_Jt_EN.Size = New System.Drawing.Size(20, 21)
        Me.D_NumChildren_Jt_EN.TabIndex = 164
        Me.D_NumChildren_Jt_EN.TabStop = False
        Me.D_NumChildren_Jt_EN.UseVisualStyleBackColor = True
        '
        'Label31
        '
        Me.Label31.AutoSize = True
        Me.Label31.BackColor = System.Drawing.Color.LightBlue
        Me.Label31.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label31.Location = New System.Drawing.Point(15, 912)
        Me.Label31.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label31.Name = "Label31"
        Me.Label31.Size = New System.Drawing.Size(66, 15)
        Me.Label31.TabIndex = 116
        Me.Label31.Text = "Telephone"
        '
        'D_NumChildren_Cur_EN
        '
        Me.D_NumChildren_Cur_EN.Location = New System.Drawing.Point(649, 62)
        Me.D_NumChildren_Cur_EN.Name = "D_NumChildren_Cur_EN"
        Me.D_NumChildren_Cur_EN.Size = New System.Drawing.Size(20, 21)
        Me.D_NumChildren_Cur_EN.TabIndex = 164
        Me.D_NumChildren_Cur_EN.TabStop = False
        Me.D_NumChildren_Cur_EN.UseVisualStyleBackColor = True
        '
        'txtDA_H_Heat_Desc
        '
        Me.txtDA_H_Heat_Desc.BackColor = System.Drawing.SystemColors.Window
        Me.txtDA_H_Heat_Desc.Font = New System.Drawing.Font("Courier New", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtDA_H_Heat_Desc.Location = New System.Drawing.Point(184, 537)
        Me.txtDA_H_Heat_Desc.Name = "txtDA_H_Heat_Desc"
        Me.txtDA_H_Heat_Desc.Size = New System.Drawing.Size(230, 21)
        Me.txtDA_H_Heat_Desc.TabIndex = 46
        '
        'Label26
        '
        Me.Label26.AutoSize = True
        Me.Label26.BackColor = System.Drawing.SystemColors.Window
        Me.Label26.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label26.Location = New System.Drawing.Point(15, 699)
        Me.Label26.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label26.Name = "Label26"
        Me.Label26.Size = New System.Drawing.Size(80, 15)
        Me.Label26.TabIndex = 91
        Me.Label26.Text = "Maintenance"
        '
        'Label25
        '
        Me.Label25.AutoSize = True
        Me.Label25.BackColor = System.Drawing.Color.LightBlue
        Me.Label25.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label25.Location = New System.Drawing.Point(15, 671)
        Me.Label25.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label25.Name = "Label25"
        Me.Label25.Size = New System.Drawing.Size(68, 15)
        Me.Label25.TabIndex = 87
        Me.Label25.Text = "Lawn Care"
        '
        'txtDA_T_Parking_Desc
        '
        Me.txtDA_T_Parking_Desc.Font = New System.Drawing.Font("Courier New", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtDA_T_Parking_Desc.Location = New System.Drawing.Point(184, 202)
        Me.txtDA_T_Parking_Desc.Name = "txtDA_T_Parking_Desc"
        Me.txtDA_T_Parking_Desc.Size = New System.Drawing.Size(230, 21)
        Me.txtDA_T_Parking_Desc.TabIndex = 12
        '
        'Label24
        '
        Me.Label24.AutoSize = True
        Me.Label24.BackColor = System.Drawing.SystemColors.Window
        Me.Label24.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label24.Location = New System.Drawing.Point(15, 645)
        Me.Label24.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label24.Name = "Label24"
        Me.Label24.Size = New System.Drawing.Size(91, 15)
        Me.Label24.TabIndex = 83
        Me.Label24.Text = "Snow Removal"
        '
        'txtDA_T_Heat_Desc
        '
        Me.txtDA_T_Heat_Desc.BackColor = System.Drawing.Color.LightBlue

    End Sub


End Class
End Namespace
