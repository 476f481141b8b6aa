Namespace Controls
Partial Class PartDAToDB
    Inherits System.Windows.Forms.UserControl

    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponentPart7()
        Dim Appearance1 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim Appearance2 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Me.uccDB_Fuel_J.BackColor = System.Drawing.Color.Transparent
        Me.uccDB_Fuel_J.Location = New System.Drawing.Point(444, 127)
        Me.uccDB_Fuel_J.Name = "uccDB_Fuel_J"
        Me.uccDB_Fuel_J.ShowCalc = True
        Me.uccDB_Fuel_J.ShowHelp = True
        Me.uccDB_Fuel_J.Size = New System.Drawing.Size(128, 25)
        Me.uccDB_Fuel_J.TabIndex = 13
        Me.DB_T_Other4_EN.Location = New System.Drawing.Point(418, 294)
        Me.DB_T_Other4_EN.Name = "DB_T_Other4_EN"
        Me.DB_T_Other4_EN.Size = New System.Drawing.Size(20, 21)
        Me.DB_T_Other4_EN.TabIndex = 164
        Me.DB_T_Other4_EN.TabStop = False
        Me.DB_T_Other4_EN.UseVisualStyleBackColor = True
        Me.uccDB_Other1_J.BackColor = System.Drawing.Color.Transparent
        Me.uccDB_Other1_J.Location = New System.Drawing.Point(444, 209)
        Me.uccDB_Other1_J.Name = "uccDB_Other1_J"
        Me.uccDB_Other1_J.ShowCalc = True
        Me.uccDB_Other1_J.ShowHelp = True
        Me.uccDB_Other1_J.Size = New System.Drawing.Size(128, 25)
        Me.uccDB_Other1_J.TabIndex = 22
        Me.DB_T_Other3_EN.Location = New System.Drawing.Point(418, 267)
        Me.DB_T_Other3_EN.Name = "DB_T_Other3_EN"
        Me.DB_T_Other3_EN.Size = New System.Drawing.Size(20, 21)
        Me.DB_T_Other3_EN.TabIndex = 164
        Me.DB_T_Other3_EN.TabStop = False
        Me.DB_T_Other3_EN.UseVisualStyleBackColor = True
        Me.uccDB_AutoIns_J.BackColor = System.Drawing.Color.Transparent
        Me.uccDB_AutoIns_J.Location = New System.Drawing.Point(444, 47)
        Me.uccDB_AutoIns_J.Name = "uccDB_AutoIns_J"
        Me.uccDB_AutoIns_J.ShowCalc = True
        Me.uccDB_AutoIns_J.ShowHelp = True
        Me.uccDB_AutoIns_J.Size = New System.Drawing.Size(128, 25)
        Me.uccDB_AutoIns_J.TabIndex = 5
        Me.DB_T_Other2_EN.Location = New System.Drawing.Point(418, 240)
        Me.DB_T_Other2_EN.Name = "DB_T_Other2_EN"
        Me.DB_T_Other2_EN.Size = New System.Drawing.Size(20, 21)
        Me.DB_T_Other2_EN.TabIndex = 164
        Me.DB_T_Other2_EN.TabStop = False
        Me.DB_T_Other2_EN.UseVisualStyleBackColor = True
        Me.uccDB_Other4_C.BackColor = System.Drawing.Color.Transparent
        Me.uccDB_Other4_C.Location = New System.Drawing.Point(572, 293)
        Me.uccDB_Other4_C.Name = "uccDB_Other4_C"
        Me.uccDB_Other4_C.ShowCalc = True
        Me.uccDB_Other4_C.ShowHelp = True
        Me.uccDB_Other4_C.Size = New System.Drawing.Size(128, 25)
        Me.uccDB_Other4_C.TabIndex = 32
        Me.DB_T_Other1_EN.Location = New System.Drawing.Point(418, 213)
        Me.DB_T_Other1_EN.Name = "DB_T_Other1_EN"
        Me.DB_T_Other1_EN.Size = New System.Drawing.Size(20, 21)
        Me.DB_T_Other1_EN.TabIndex = 164
        Me.DB_T_Other1_EN.TabStop = False
        Me.DB_T_Other1_EN.UseVisualStyleBackColor = True
        Me.uccDB_Fuel_C.BackColor = System.Drawing.Color.Transparent
        Me.uccDB_Fuel_C.Location = New System.Drawing.Point(572, 127)
        Me.uccDB_Fuel_C.Name = "uccDB_Fuel_C"
        Me.uccDB_Fuel_C.ShowCalc = True
        Me.uccDB_Fuel_C.ShowHelp = True
        Me.uccDB_Fuel_C.Size = New System.Drawing.Size(128, 25)
        Me.uccDB_Fuel_C.TabIndex = 14
        Me.DB_T_Other_EN.Location = New System.Drawing.Point(418, 186)
        Me.DB_T_Other_EN.Name = "DB_T_Other_EN"
        Me.DB_T_Other_EN.Size = New System.Drawing.Size(20, 21)
        Me.DB_T_Other_EN.TabIndex = 164
        Me.DB_T_Other_EN.TabStop = False
        Me.DB_T_Other_EN.UseVisualStyleBackColor = True
        Me.uccDB_Other1_C.BackColor = System.Drawing.Color.Transparent
        Me.uccDB_Other1_C.Location = New System.Drawing.Point(572, 209)
        Me.uccDB_Other1_C.Name = "uccDB_Other1_C"
        Me.uccDB_Other1_C.ShowCalc = True
        Me.uccDB_Other1_C.ShowHelp = True
        Me.uccDB_Other1_C.Size = New System.Drawing.Size(128, 25)
        Me.uccDB_Other1_C.TabIndex = 23
        Me.DB_T_CommutingExp_EN.Location = New System.Drawing.Point(418, 160)
        Me.DB_T_CommutingExp_EN.Name = "DB_T_CommutingExp_EN"
        Me.DB_T_CommutingExp_EN.Size = New System.Drawing.Size(20, 21)
        Me.DB_T_CommutingExp_EN.TabIndex = 164
        Me.DB_T_CommutingExp_EN.TabStop = False
        Me.DB_T_CommutingExp_EN.UseVisualStyleBackColor = True
        Me.uccDB_AutoIns_C.BackColor = System.Drawing.Color.Transparent
        Me.uccDB_AutoIns_C.Location = New System.Drawing.Point(572, 47)
        Me.uccDB_AutoIns_C.Name = "uccDB_AutoIns_C"
        Me.uccDB_AutoIns_C.ShowCalc = True
        Me.uccDB_AutoIns_C.ShowHelp = True
        Me.uccDB_AutoIns_C.Size = New System.Drawing.Size(128, 25)
        Me.uccDB_AutoIns_C.TabIndex = 6
        Me.DB_T_Fuel_EN.Location = New System.Drawing.Point(418, 132)
        Me.DB_T_Fuel_EN.Name = "DB_T_Fuel_EN"
        Me.DB_T_Fuel_EN.Size = New System.Drawing.Size(20, 21)
        Me.DB_T_Fuel_EN.TabIndex = 164
        Me.DB_T_Fuel_EN.TabStop = False
        Me.DB_T_Fuel_EN.UseVisualStyleBackColor = True
        Me.uccDB_Other3_J.BackColor = System.Drawing.Color.Transparent
        Me.uccDB_Other3_J.Location = New System.Drawing.Point(444, 265)
        Me.uccDB_Other3_J.Name = "uccDB_Other3_J"
        Me.uccDB_Other3_J.ShowCalc = True
        Me.uccDB_Other3_J.ShowHelp = True
        Me.uccDB_Other3_J.Size = New System.Drawing.Size(128, 25)
        Me.uccDB_Other3_J.TabIndex = 28
        Me.DB_T_Maint_EN.Location = New System.Drawing.Point(418, 105)
        Me.DB_T_Maint_EN.Name = "DB_T_Maint_EN"
        Me.DB_T_Maint_EN.Size = New System.Drawing.Size(20, 21)
        Me.DB_T_Maint_EN.TabIndex = 164
        Me.DB_T_Maint_EN.TabStop = False
        Me.DB_T_Maint_EN.UseVisualStyleBackColor = True
        Me.uccDB_Maint_J.BackColor = System.Drawing.Color.Transparent
        Me.uccDB_Maint_J.Location = New System.Drawing.Point(444, 101)
        Me.uccDB_Maint_J.Name = "uccDB_Maint_J"
        Me.uccDB_Maint_J.ShowCalc = True
        Me.uccDB_Maint_J.ShowHelp = True
        Me.uccDB_Maint_J.Size = New System.Drawing.Size(128, 25)
        Me.uccDB_Maint_J.TabIndex = 10
        Me.DB_T_Reg_EN.Location = New System.Drawing.Point(418, 78)
        Me.DB_T_Reg_EN.Name = "DB_T_Reg_EN"
        Me.DB_T_Reg_EN.Size = New System.Drawing.Size(20, 21)
        Me.DB_T_Reg_EN.TabIndex = 164
        Me.DB_T_Reg_EN.TabStop = False
        Me.DB_T_Reg_EN.UseVisualStyleBackColor = True
        Me.uccDB_Other_J.BackColor = System.Drawing.Color.Transparent
        Me.uccDB_Other_J.Location = New System.Drawing.Point(444, 181)
        Me.uccDB_Other_J.Name = "uccDB_Other_J"
        Me.uccDB_Other_J.ShowCalc = True
        Me.uccDB_Other_J.ShowHelp = True
        Me.uccDB_Other_J.Size = New System.Drawing.Size(128, 25)
        Me.uccDB_Other_J.TabIndex = 19
        Me.DB_T_AutoIns_EN.Location = New System.Drawing.Point(418, 51)
        Me.DB_T_AutoIns_EN.Name = "DB_T_AutoIns_EN"
        Me.DB_T_AutoIns_EN.Size = New System.Drawing.Size(20, 21)
        Me.DB_T_AutoIns_EN.TabIndex = 164
        Me.DB_T_AutoIns_EN.TabStop = False
        Me.DB_T_AutoIns_EN.UseVisualStyleBackColor = True
        Me.uccDB_AutoPayment_J.BackColor = System.Drawing.Color.Transparent
        Me.uccDB_AutoPayment_J.Location = New System.Drawing.Point(444, 20)
        Me.uccDB_AutoPayment_J.Name = "uccDB_AutoPayment_J"
        Me.uccDB_AutoPayment_J.ShowCalc = True
        Me.uccDB_AutoPayment_J.ShowHelp = True
        Me.uccDB_AutoPayment_J.Size = New System.Drawing.Size(128, 25)
        Me.uccDB_AutoPayment_J.TabIndex = 2
        Me.uccDB_Other3_C.BackColor = System.Drawing.Color.Transparent
        Me.uccDB_Other3_C.Location = New System.Drawing.Point(572, 265)
        Me.uccDB_Other3_C.Name = "uccDB_Other3_C"
        Me.uccDB_Other3_C.ShowCalc = True
        Me.uccDB_Other3_C.ShowHelp = True
        Me.uccDB_Other3_C.Size = New System.Drawing.Size(128, 25)
        Me.uccDB_Other3_C.TabIndex = 29
        Me.DB_T_AutoPayment_EN.Location = New System.Drawing.Point(418, 24)
        Me.DB_T_AutoPayment_EN.Name = "DB_T_AutoPayment_EN"
        Me.DB_T_AutoPayment_EN.Size = New System.Drawing.Size(20, 21)
        Me.DB_T_AutoPayment_EN.TabIndex = 164
        Me.DB_T_AutoPayment_EN.TabStop = False
        Me.DB_T_AutoPayment_EN.UseVisualStyleBackColor = True
        Me.uccDB_Maint_C.BackColor = System.Drawing.Color.Transparent
        Me.uccDB_Maint_C.Location = New System.Drawing.Point(572, 101)
        Me.uccDB_Maint_C.Name = "uccDB_Maint_C"
        Me.uccDB_Maint_C.ShowCalc = True
        Me.uccDB_Maint_C.ShowHelp = True
        Me.uccDB_Maint_C.Size = New System.Drawing.Size(128, 25)
        Me.uccDB_Maint_C.TabIndex = 11
        Me.uccDB_Other_C.BackColor = System.Drawing.Color.Transparent
        Me.uccDB_Other_C.Location = New System.Drawing.Point(572, 181)
        Me.uccDB_Other_C.Name = "uccDB_Other_C"
        Me.uccDB_Other_C.ShowCalc = True
        Me.uccDB_Other_C.ShowHelp = True
        Me.uccDB_Other_C.Size = New System.Drawing.Size(128, 25)
        Me.uccDB_Other_C.TabIndex = 20
        Me.uccDB_AutoPayment_C.BackColor = System.Drawing.Color.Transparent
        Me.uccDB_AutoPayment_C.Location = New System.Drawing.Point(572, 20)
        Me.uccDB_AutoPayment_C.Name = "uccDB_AutoPayment_C"
        Me.uccDB_AutoPayment_C.ShowCalc = True
        Me.uccDB_AutoPayment_C.ShowHelp = True
        Me.uccDB_AutoPayment_C.Size = New System.Drawing.Size(128, 25)
        Me.uccDB_AutoPayment_C.TabIndex = 3
        Appearance1.BackColor = System.Drawing.Color.Red
        Appearance1.BackColorDisabled = System.Drawing.Color.Red
        Appearance1.FontData.BoldAsString = "False"
        Appearance1.FontData.Name = "Courier New"
        Appearance1.ForeColorDisabled = System.Drawing.Color.White
        Me.uneDB_Total_C.Appearance = Appearance1
        Me.uneDB_Total_C.BackColor = System.Drawing.Color.Red
        Me.uneDB_Total_C.Enabled = False
        Me.uneDB_Total_C.Font = New System.Drawing.Font("Courier New", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.uneDB_Total_C.FormatString = "#,##0;-#,##0"
        Me.uneDB_Total_C.Location = New System.Drawing.Point(586, 331)
        Me.uneDB_Total_C.MaskInput = "-nnn,nnn,nnn,nnn,nnn"
        Me.uneDB_Total_C.Name = "uneDB_Total_C"
        Me.uneDB_Total_C.PromptChar = Global.Microsoft.VisualBasic.ChrW(32)
        Me.uneDB_Total_C.Size = New System.Drawing.Size(92, 23)
        Me.uneDB_Total_C.TabIndex = 34
        Me.uneDB_Total_C.TabNavigation = Infragistics.Win.UltraWinMaskedEdit.MaskedEditTabNavigation.NextControl
        Me.uneDB_Total_C.TabStop = False
        Me.uccDB_Other2_J.BackColor = System.Drawing.Color.Transparent
        Me.uccDB_Other2_J.Location = New System.Drawing.Point(444, 237)
        Me.uccDB_Other2_J.Name = "uccDB_Other2_J"
        Me.uccDB_Other2_J.ShowCalc = True
        Me.uccDB_Other2_J.ShowHelp = True
        Me.uccDB_Other2_J.Size = New System.Drawing.Size(128, 25)
        Me.uccDB_Other2_J.TabIndex = 25
        Me.uccDB_Registration_J.BackColor = System.Drawing.Color.Transparent
        Me.uccDB_Registration_J.Location = New System.Drawing.Point(444, 74)
        Me.uccDB_Registration_J.Name = "uccDB_Registration_J"
        Me.uccDB_Registration_J.ShowCalc = True
        Me.uccDB_Registration_J.ShowHelp = True
        Me.uccDB_Registration_J.Size = New System.Drawing.Size(128, 25)
        Me.uccDB_Registration_J.TabIndex = 7
        Appearance2.BackColor = System.Drawing.Color.Red
        Appearance2.BackColorDisabled = System.Drawing.Color.Red
        Appearance2.FontData.BoldAsString = "False"
        Appearance2.FontData.Name = "Courier New"
        Appearance2.ForeColorDisabled = System.Drawing.Color.White
        Me.uneDB_Total_J.Appearance = Appearance2
        Me.uneDB_Total_J.BackColor = System.Drawing.Color.Red
        Me.uneDB_Total_J.Enabled = False
        Me.uneDB_Total_J.Font = New System.Drawing.Font("Courier New", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.uneDB_Total_J.FormatString = "#,##0;-#,##0"
        Me.uneDB_Total_J.Location = New System.Drawing.Point(458, 331)
        Me.uneDB_Total_J.MaskInput = "-nnn,nnn,nnn,nnn,nnn"
        Me.uneDB_Total_J.Name = "uneDB_Total_J"
        Me.uneDB_Total_J.PromptChar = Global.Microsoft.VisualBasic.ChrW(32)
        Me.uneDB_Total_J.Size = New System.Drawing.Size(92, 23)
        Me.uneDB_Total_J.TabIndex = 33
        Me.uneDB_Total_J.TabNavigation = Infragistics.Win.UltraWinMaskedEdit.MaskedEditTabNavigation.NextControl
        Me.uneDB_Total_J.TabStop = False
        Me.uccDB_CommExp_J.BackColor = System.Drawing.Color.Transparent
        Me.uccDB_CommExp_J.Location = New System.Drawing.Point(444, 154)
        Me.uccDB_CommExp_J.Name = "uccDB_CommExp_J"
        Me.uccDB_CommExp_J.ShowCalc = True
        Me.uccDB_CommExp_J.ShowHelp = True
        Me.uccDB_CommExp_J.Size = New System.Drawing.Size(128, 25)
        Me.uccDB_CommExp_J.TabIndex = 16
        Me.cboDB_NumOfVehicles.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cboDB_NumOfVehicles.Font = New System.Drawing.Font("Courier New", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cboDB_NumOfVehicles.FormattingEnabled = True
        Me.cboDB_NumOfVehicles.Location = New System.Drawing.Point(233, 51)
        Me.cboDB_NumOfVehicles.Name = "cboDB_NumOfVehicles"
        Me.cboDB_NumOfVehicles.Size = New System.Drawing.Size(43, 23)
        Me.cboDB_NumOfVehicles.TabIndex = 4
        Me.uccDB_Other2_C.BackColor = System.Drawing.Color.Transparent
        Me.uccDB_Other2_C.Location = New System.Drawing.Point(572, 237)
        Me.uccDB_Other2_C.Name = "uccDB_Other2_C"
        Me.uccDB_Other2_C.ShowCalc = True
        Me.uccDB_Other2_C.ShowHelp = True
        Me.uccDB_Other2_C.Size = New System.Drawing.Size(128, 25)
        Me.uccDB_Other2_C.TabIndex = 26
        Me.uccDB_Registration_C.BackColor = System.Drawing.Color.Transparent
        Me.uccDB_Registration_C.Location = New System.Drawing.Point(572, 74)
        Me.uccDB_Registration_C.Name = "uccDB_Registration_C"
        Me.uccDB_Registration_C.ShowCalc = True
        Me.uccDB_Registration_C.ShowHelp = True
        Me.uccDB_Registration_C.Size = New System.Drawing.Size(128, 25)
        Me.uccDB_Registration_C.TabIndex = 8
        Me.Label41.AutoSize = True
        Me.Label41.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label41.Location = New System.Drawing.Point(280, 54)
        Me.Label41.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label41.Name = "Label41"
        Me.Label41.Size = New System.Drawing.Size(11, 15)
        Me.Label41.TabIndex = 6
        Me.Label41.Text = ")"
        Me.uccDB_CommExp_C.BackColor = System.Drawing.Color.Transparent
        Me.uccDB_CommExp_C.Location = New System.Drawing.Point(572, 154)
        Me.uccDB_CommExp_C.Name = "uccDB_CommExp_C"
        Me.uccDB_CommExp_C.ShowCalc = True
        Me.uccDB_CommExp_C.ShowHelp = True
        Me.uccDB_CommExp_C.Size = New System.Drawing.Size(128, 25)
        Me.uccDB_CommExp_C.TabIndex = 17
        Me.Label42.AutoSize = True
        Me.Label42.BackColor = System.Drawing.Color.LightBlue
        Me.Label42.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label42.Location = New System.Drawing.Point(14, 27)
        Me.Label42.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label42.Name = "Label42"
        Me.Label42.Size = New System.Drawing.Size(86, 15)
        Me.Label42.TabIndex = 0
        Me.Label42.Text = "Auto Payment"
        Me.Label43.AutoSize = True
        Me.Label43.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label43.Location = New System.Drawing.Point(14, 54)
        Me.Label43.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label43.Name = "Label43"
        Me.Label43.Size = New System.Drawing.Size(211, 15)
        Me.Label43.TabIndex = 4
        Me.Label43.Text = "Auto Insurance (number of vehicles:"
        Me.Label44.AutoSize = True
        Me.Label44.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label44.Location = New System.Drawing.Point(14, 108)
        Me.Label44.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label44.Name = "Label44"
        Me.Label44.Size = New System.Drawing.Size(80, 15)
        Me.Label44.TabIndex = 12
        Me.Label44.Text = "Maintenance"
        Me.Label45.AutoSize = True
        Me.Label45.BackColor = System.Drawing.Color.LightBlue
        Me.Label45.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label45.Location = New System.Drawing.Point(14, 81)
        Me.Label45.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label45.Name = "Label45"
        Me.Label45.Size = New System.Drawing.Size(130, 15)
        Me.Label45.TabIndex = 9
        Me.Label45.Text = "Registration, License "
        Me.Label46.AutoSize = True
        Me.Label46.BackColor = System.Drawing.Color.LightBlue
        Me.Label46.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label46.Location = New System.Drawing.Point(14, 135)
        Me.Label46.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label46.Name = "Label46"
        Me.Label46.Size = New System.Drawing.Size(72, 15)
        Me.Label46.TabIndex = 16
        Me.Label46.Text = "Fuel and Oil"
        Me.txtDB_Maint_Desc.Font = New System.Drawing.Font("Courier New", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtDB_Maint_Desc.Location = New System.Drawing.Point(183, 106)
        Me.txtDB_Maint_Desc.Name = "txtDB_Maint_Desc"
        Me.txtDB_Maint_Desc.Size = New System.Drawing.Size(230, 21)
        Me.txtDB_Maint_Desc.TabIndex = 9
        Me.txtDB_Other4_Desc.BackColor = System.Drawing.Color.LightBlue
        Me.txtDB_Other4_Desc.Font = New System.Drawing.Font("Courier New", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtDB_Other4_Desc.Location = New System.Drawing.Point(9, 295)
        Me.txtDB_Other4_Desc.Name = "txtDB_Other4_Desc"
        Me.txtDB_Other4_Desc.Size = New System.Drawing.Size(404, 21)
        Me.txtDB_Other4_Desc.TabIndex = 30
        Me.txtDB_Other2_Desc.BackColor = System.Drawing.Color.LightBlue
        Me.txtDB_Other2_Desc.Font = New System.Drawing.Font("Courier New", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtDB_Other2_Desc.Location = New System.Drawing.Point(9, 241)
        Me.txtDB_Other2_Desc.Name = "txtDB_Other2_Desc"
        Me.txtDB_Other2_Desc.Size = New System.Drawing.Size(404, 21)
        Me.txtDB_Other2_Desc.TabIndex = 24
        Me.txtDB_Other3_Desc.Font = New System.Drawing.Font("Courier New", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtDB_Other3_Desc.Location = New System.Drawing.Point(9, 267)
        Me.txtDB_Other3_Desc.Name = "txtDB_Other3_Desc"
        Me.txtDB_Other3_Desc.Size = New System.Drawing.Size(404, 21)
        Me.txtDB_Other3_Desc.TabIndex = 27
        Me.txtDB_Other1_Desc.Font = New System.Drawing.Font("Courier New", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtDB_Other1_Desc.Location = New System.Drawing.Point(9, 213)
        Me.txtDB_Other1_Desc.Name = "txtDB_Other1_Desc"
        Me.txtDB_Other1_Desc.Size = New System.Drawing.Size(404, 21)
        Me.txtDB_Other1_Desc.TabIndex = 21
        Me.txtDB_Fuel_Desc.BackColor = System.Drawing.Color.LightBlue
        Me.txtDB_Fuel_Desc.Font = New System.Drawing.Font("Courier New", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtDB_Fuel_Desc.Location = New System.Drawing.Point(183, 133)
        Me.txtDB_Fuel_Desc.Name = "txtDB_Fuel_Desc"
        Me.txtDB_Fuel_Desc.Size = New System.Drawing.Size(230, 21)
        Me.txtDB_Fuel_Desc.TabIndex = 12
        Me.Label49.AutoSize = True
        Me.Label49.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label49.Location = New System.Drawing.Point(364, 335)
        Me.Label49.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label49.Name = "Label49"
        Me.Label49.Size = New System.Drawing.Size(48, 15)
        Me.Label49.TabIndex = 40
        Me.Label49.Text = "TOTAL "
        Me.Label27.AutoSize = True
        Me.Label27.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label27.Location = New System.Drawing.Point(576, 82)
        Me.Label27.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label27.Name = "Label27"
        Me.Label27.Size = New System.Drawing.Size(65, 15)
        Me.Label27.TabIndex = 7
        Me.Label27.Text = "Defendant"
        Me.Label3.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label3.Location = New System.Drawing.Point(5, 42)
        Me.Label3.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(769, 15)
        Me.Label3.TabIndex = 2
        Me.Label3.Text = "Joint Marital or Civil Union Life Style should reflect standard of living establis" & _
            "hed during marriage or civil union."
        Me.Label4.AutoSize = True
        Me.Label4.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label4.Location = New System.Drawing.Point(6, 81)
        Me.Label4.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(417, 15)
        Me.Label4.TabIndex = 4
        Me.Label4.Text = "Enter the number of children of this marriage or civil union residing with  "
        Me.Label1.AutoSize = True
        Me.Label1.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label1.Location = New System.Drawing.Point(4, 4)
        Me.Label1.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(189, 15)
        Me.Label1.TabIndex = 0
        Me.Label1.Text = " PART D -- MONTHLY EXPENSES "
        Me.Label5.AutoSize = True
        Me.Label5.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label5.Location = New System.Drawing.Point(466, 82)
        Me.Label5.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label5.Name = "Label5"
        Me.Label5.Size = New System.Drawing.Size(50, 15)
        Me.Label5.TabIndex = 5
        Me.Label5.Text = "Plaintiff"
        Me.Label2.AutoSize = True
        Me.Label2.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label2.Location = New System.Drawing.Point(7, 25)
        Me.Label2.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(208, 15)
        Me.Label2.TabIndex = 1
        Me.Label2.Text = "Expenses computed at 4.3 wks/mo."
        Me.Label28.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label28.Location = New System.Drawing.Point(5, 59)
        Me.Label28.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label28.Name = "Label28"
        Me.Label28.Size = New System.Drawing.Size(769, 15)
        Me.Label28.TabIndex = 3
        Me.Label28.Text = "Current expenses should reflect the current life style. Do not repeat those incom" & _
            "e deductions listed in Part C - 3."
        Me.lblNotes.AutoSize = True
        Me.lblNotes.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblNotes.Location = New System.Drawing.Point(3, 1747)
        Me.lblNotes.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.lblNotes.Name = "lblNotes"
        Me.lblNotes.Size = New System.Drawing.Size(328, 15)
        Me.lblNotes.TabIndex = 11
        Me.lblNotes.Text = "Notes (for internal use only - will not be printed with CIS) :"
        Me.lblNotes.TextAlign = System.Drawing.ContentAlignment.TopCenter
        Me.txtNotes.Font = New System.Drawing.Font("Courier New", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtNotes.Location = New System.Drawing.Point(4, 1766)
        Me.txtNotes.Multiline = True
        Me.txtNotes.Name = "txtNotes"
        Me.txtNotes.ScrollBars = System.Windows.Forms.ScrollBars.Vertical
        Me.txtNotes.Size = New System.Drawing.Size(772, 78)
        Me.txtNotes.TabIndex = 4
        Me.cboD_NumChildrenWithDefendant.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cboD_NumChildrenWithDefendant.FormattingEnabled = True
        Me.cboD_NumChildrenWithDefendant.Location = New System.Drawing.Point(643, 79)
        Me.cboD_NumChildrenWithDefendant.Name = "cboD_NumChildrenWithDefendant"
        Me.cboD_NumChildrenWithDefendant.Size = New System.Drawing.Size(50, 21)
        Me.cboD_NumChildrenWithDefendant.TabIndex = 1
        Me.cboD_NumChildrenWithPlaintiff.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cboD_NumChildrenWithPlaintiff.FormattingEnabled = True
        Me.cboD_NumChildrenWithPlaintiff.Location = New System.Drawing.Point(520, 81)
        Me.cboD_NumChildrenWithPlaintiff.Name = "cboD_NumChildrenWithPlaintiff"
        Me.cboD_NumChildrenWithPlaintiff.Size = New System.Drawing.Size(50, 21)
        Me.cboD_NumChildrenWithPlaintiff.TabIndex = 0
        Me.chkHE.AutoSize = True
        Me.chkHE.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.chkHE.ForeColor = System.Drawing.Color.Red
        Me.chkHE.Location = New System.Drawing.Point(710, 78)
        Me.chkHE.Name = "chkHE"
        Me.chkHE.Size = New System.Drawing.Size(244, 17)
        Me.chkHE.TabIndex = 12
        Me.chkHE.Text = "Show Individual Historical Expenditure"
        Me.chkHE.UseVisualStyleBackColor = True
        '
        'PartDAToDB
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(96.0!, 96.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Dpi
        Me.AutoScroll = True
        Me.BackColor = System.Drawing.Color.Transparent
        Me.Controls.Add(Me.chkHE)
        Me.Controls.Add(Me.cboD_NumChildrenWithPlaintiff)
        Me.Controls.Add(Me.cboD_NumChildrenWithDefendant)
        Me.Controls.Add(Me.lblNotes)
        Me.Controls.Add(Me.txtNotes)
        Me.Controls.Add(Me.grpScheduleA)
        Me.Controls.Add(Me.grpScheduleB)
        Me.Controls.Add(Me.Label27)
        Me.Controls.Add(Me.Label28)
        Me.Controls.Add(Me.Label3)
        Me.Controls.Add(Me.Label4)
        Me.Controls.Add(Me.Label1)
        Me.Controls.Add(Me.Label5)
        Me.Controls.Add(Me.Label2)
        Me.Name = "PartDAToDB"
        Me.Size = New System.Drawing.Size(1100, 1876)
        Me.grpScheduleA.ResumeLayout(False)
        Me.grpScheduleA.PerformLayout()
        Me.grpHE1.ResumeLayout(False)
        Me.grpHE1.PerformLayout()
        CType(Me.uneDA_Total_F, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.uneDA_Total_M, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.uneDA_Total_Child, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.uneDA_Total_C, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.uneDA_Total_J, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.uneDA_NumChildren_J, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.uneDA_NumChildren_C, System.ComponentModel.ISupportInitialize).EndInit()
        Me.grpScheduleB.ResumeLayout(False)
        Me.grpScheduleB.PerformLayout()
        Me.grpHE2.ResumeLayout(False)
        Me.grpHE2.PerformLayout()
        CType(Me.uneDB_Total_M, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.uneDB_Total_F, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.uneDB_Total_Child, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.uneDB_Total_C, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.uneDB_Total_J, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
End Class
End Namespace
