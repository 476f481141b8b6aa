Namespace Controls
    Partial Class PartDAToDB
        Inherits System.Windows.Forms.UserControl

        'NOTE: The following procedure is required by the Windows Form Designer
        'It can be modified using the Windows Form Designer.  
        'Do not modify it using the code editor.
        <System.Diagnostics.DebuggerStepThrough()> _
        Private Sub InitializeComponentPart6()
            Dim appearance1 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
            Dim appearance2 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
            Dim appearance3 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
            '
            'txtDA_T_Heat_Desc
            '
            Me.txtDA_T_Heat_Desc.Font = New System.Drawing.Font("Courier New", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
            Me.txtDA_T_Heat_Desc.Location = New System.Drawing.Point(184, 123)
            Me.txtDA_T_Heat_Desc.Name = "txtDA_T_Heat_Desc"
            Me.txtDA_T_Heat_Desc.Size = New System.Drawing.Size(230, 21)
            Me.txtDA_T_Heat_Desc.TabIndex = 3
            '
            'Label23
            '
            Me.Label23.AutoSize = True
            Me.Label23.BackColor = System.Drawing.Color.LightBlue
            Me.Label23.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
            Me.Label23.Location = New System.Drawing.Point(15, 619)
            Me.Label23.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
            Me.Label23.Name = "Label23"
            Me.Label23.Size = New System.Drawing.Size(107, 15)
            Me.Label23.TabIndex = 79
            Me.Label23.Text = "Garbage Removal"
            '
            'Label22
            '
            Me.Label22.AutoSize = True
            Me.Label22.BackColor = System.Drawing.SystemColors.Window
            Me.Label22.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
            Me.Label22.Location = New System.Drawing.Point(15, 592)
            Me.Label22.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
            Me.Label22.Name = "Label22"
            Me.Label22.Size = New System.Drawing.Size(94, 15)
            Me.Label22.TabIndex = 75
            Me.Label22.Text = "Water && Sewer"
            '
            'txtDA_T_Gas_Desc
            '
            Me.txtDA_T_Gas_Desc.Font = New System.Drawing.Font("Courier New", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
            Me.txtDA_T_Gas_Desc.Location = New System.Drawing.Point(184, 150)
            Me.txtDA_T_Gas_Desc.Name = "txtDA_T_Gas_Desc"
            Me.txtDA_T_Gas_Desc.Size = New System.Drawing.Size(230, 21)
            Me.txtDA_T_Gas_Desc.TabIndex = 6
            '
            'Label21
            '
            Me.Label21.AutoSize = True
            Me.Label21.BackColor = System.Drawing.Color.LightBlue
            Me.Label21.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
            Me.Label21.Location = New System.Drawing.Point(15, 564)
            Me.Label21.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
            Me.Label21.Name = "Label21"
            Me.Label21.Size = New System.Drawing.Size(87, 15)
            Me.Label21.TabIndex = 71
            Me.Label21.Text = "Electric && Gas"
            '
            'txtDA_H_Mortgage_Desc
            '
            Me.txtDA_H_Mortgage_Desc.Font = New System.Drawing.Font("Courier New", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
            Me.txtDA_H_Mortgage_Desc.Location = New System.Drawing.Point(184, 370)
            Me.txtDA_H_Mortgage_Desc.Name = "txtDA_H_Mortgage_Desc"
            Me.txtDA_H_Mortgage_Desc.Size = New System.Drawing.Size(230, 21)
            Me.txtDA_H_Mortgage_Desc.TabIndex = 30
            '
            'Label14
            '
            Me.Label14.AutoSize = True
            Me.Label14.BackColor = System.Drawing.Color.LightBlue
            Me.Label14.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
            Me.Label14.Location = New System.Drawing.Point(15, 233)
            Me.Label14.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
            Me.Label14.Name = "Label14"
            Me.Label14.Size = New System.Drawing.Size(142, 15)
            Me.Label14.TabIndex = 30
            Me.Label14.Text = "Other Charges (Itemize)"
            '
            'Label20
            '
            Me.Label20.AutoSize = True
            Me.Label20.BackColor = System.Drawing.SystemColors.Window
            Me.Label20.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
            Me.Label20.Location = New System.Drawing.Point(15, 439)
            Me.Label20.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
            Me.Label20.Name = "Label20"
            Me.Label20.Size = New System.Drawing.Size(282, 15)
            Me.Label20.TabIndex = 57
            Me.Label20.Text = "Other Mortgages or Home Equity Loans (Specify)"
            '
            'txtDA_T_Rent_Desc
            '
            Me.txtDA_T_Rent_Desc.Font = New System.Drawing.Font("Courier New", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
            Me.txtDA_T_Rent_Desc.Location = New System.Drawing.Point(184, 97)
            Me.txtDA_T_Rent_Desc.Name = "txtDA_T_Rent_Desc"
            Me.txtDA_T_Rent_Desc.Size = New System.Drawing.Size(230, 21)
            Me.txtDA_T_Rent_Desc.TabIndex = 0
            '
            'Label12
            '
            Me.Label12.AutoSize = True
            Me.Label12.BackColor = System.Drawing.Color.LightBlue
            Me.Label12.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
            Me.Label12.Location = New System.Drawing.Point(15, 179)
            Me.Label12.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
            Me.Label12.Name = "Label12"
            Me.Label12.Size = New System.Drawing.Size(115, 15)
            Me.Label12.TabIndex = 22
            Me.Label12.Text = "Renter's Insurance"
            '
            'Label19
            '
            Me.Label19.AutoSize = True
            Me.Label19.BackColor = System.Drawing.SystemColors.Window
            Me.Label19.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
            Me.Label19.Location = New System.Drawing.Point(15, 541)
            Me.Label19.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
            Me.Label19.Name = "Label19"
            Me.Label19.Size = New System.Drawing.Size(168, 15)
            Me.Label19.TabIndex = 67
            Me.Label19.Text = "Heat (unless Electric or Gas)"
            '
            'Label18
            '
            Me.Label18.AutoSize = True
            Me.Label18.BackColor = System.Drawing.Color.LightBlue
            Me.Label18.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
            Me.Label18.Location = New System.Drawing.Point(15, 397)
            Me.Label18.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
            Me.Label18.Name = "Label18"
            Me.Label18.Size = New System.Drawing.Size(322, 15)
            Me.Label18.TabIndex = 51
            Me.Label18.Text = "Real Estate Taxes (if not included w/mortgage payment)"
            '
            'Label13
            '
            Me.Label13.AutoSize = True
            Me.Label13.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
            Me.Label13.Location = New System.Drawing.Point(15, 207)
            Me.Label13.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
            Me.Label13.Name = "Label13"
            Me.Label13.Size = New System.Drawing.Size(136, 15)
            Me.Label13.TabIndex = 26
            Me.Label13.Text = "Parking (at Apartment)"
            '
            'Label17
            '
            Me.Label17.AutoSize = True
            Me.Label17.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
            Me.Label17.Location = New System.Drawing.Point(15, 419)
            Me.Label17.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
            Me.Label17.Name = "Label17"
            Me.Label17.Size = New System.Drawing.Size(356, 15)
            Me.Label17.TabIndex = 54
            Me.Label17.Text = "Homeowners Insurance (if not included w/mortgage payment)"
            '
            'Label10
            '
            Me.Label10.AutoSize = True
            Me.Label10.BackColor = System.Drawing.Color.LightBlue
            Me.Label10.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
            Me.Label10.Location = New System.Drawing.Point(15, 126)
            Me.Label10.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
            Me.Label10.Name = "Label10"
            Me.Label10.Size = New System.Drawing.Size(129, 15)
            Me.Label10.TabIndex = 14
            Me.Label10.Text = "Heat (if not furnished)"
            '
            'Label11
            '
            Me.Label11.AutoSize = True
            Me.Label11.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
            Me.Label11.Location = New System.Drawing.Point(15, 153)
            Me.Label11.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
            Me.Label11.Name = "Label11"
            Me.Label11.Size = New System.Drawing.Size(167, 15)
            Me.Label11.TabIndex = 18
            Me.Label11.Text = "Elec. && Gas (if not furnished)"
            '
            'Label16
            '
            Me.Label16.AutoSize = True
            Me.Label16.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
            Me.Label16.Location = New System.Drawing.Point(15, 373)
            Me.Label16.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
            Me.Label16.Name = "Label16"
            Me.Label16.Size = New System.Drawing.Size(64, 15)
            Me.Label16.TabIndex = 47
            Me.Label16.Text = "Mortgage "
            '
            'Label34
            '
            Me.Label34.AutoSize = True
            Me.Label34.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
            Me.Label34.Location = New System.Drawing.Point(7, 887)
            Me.Label34.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
            Me.Label34.Name = "Label34"
            Me.Label34.Size = New System.Drawing.Size(136, 15)
            Me.Label34.TabIndex = 115
            Me.Label34.Text = "&Tenant or Homeowner:"
            '
            'Label15
            '
            Me.Label15.AutoSize = True
            Me.Label15.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
            Me.Label15.Location = New System.Drawing.Point(7, 356)
            Me.Label15.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
            Me.Label15.Name = "Label15"
            Me.Label15.Size = New System.Drawing.Size(89, 15)
            Me.Label15.TabIndex = 46
            Me.Label15.Text = "If Home&owner:"
            '
            'Label9
            '
            Me.Label9.AutoSize = True
            Me.Label9.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
            Me.Label9.Location = New System.Drawing.Point(15, 100)
            Me.Label9.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
            Me.Label9.Name = "Label9"
            Me.Label9.Size = New System.Drawing.Size(33, 15)
            Me.Label9.TabIndex = 10
            Me.Label9.Text = "Rent"
            '
            'Label6
            '
            Me.Label6.AutoSize = True
            Me.Label6.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
            Me.Label6.Location = New System.Drawing.Point(6, 19)
            Me.Label6.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
            Me.Label6.Name = "Label6"
            Me.Label6.Size = New System.Drawing.Size(65, 15)
            Me.Label6.TabIndex = 0
            Me.Label6.Text = "If Tenant:  "
            '
            'Label48
            '
            Me.Label48.AutoSize = True
            Me.Label48.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
            Me.Label48.Location = New System.Drawing.Point(14, 162)
            Me.Label48.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
            Me.Label48.Name = "Label48"
            Me.Label48.Size = New System.Drawing.Size(131, 15)
            Me.Label48.TabIndex = 20
            Me.Label48.Text = "Commuting Expenses"
            '
            'Label47
            '
            Me.Label47.AutoSize = True
            Me.Label47.BackColor = System.Drawing.Color.LightBlue
            Me.Label47.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
            Me.Label47.Location = New System.Drawing.Point(14, 189)
            Me.Label47.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
            Me.Label47.Name = "Label47"
            Me.Label47.Size = New System.Drawing.Size(142, 15)
            Me.Label47.TabIndex = 24
            Me.Label47.Text = "Other Charges (Itemize)"
            '
            'txtDB_CommExp_Desc
            '
            Me.txtDB_CommExp_Desc.Font = New System.Drawing.Font("Courier New", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
            Me.txtDB_CommExp_Desc.Location = New System.Drawing.Point(183, 160)
            Me.txtDB_CommExp_Desc.Name = "txtDB_CommExp_Desc"
            Me.txtDB_CommExp_Desc.Size = New System.Drawing.Size(230, 21)
            Me.txtDB_CommExp_Desc.TabIndex = 15
            '
            'txtDB_Other_Desc
            '
            Me.txtDB_Other_Desc.BackColor = System.Drawing.Color.LightBlue
            Me.txtDB_Other_Desc.Font = New System.Drawing.Font("Courier New", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
            Me.txtDB_Other_Desc.Location = New System.Drawing.Point(183, 187)
            Me.txtDB_Other_Desc.Name = "txtDB_Other_Desc"
            Me.txtDB_Other_Desc.Size = New System.Drawing.Size(230, 21)
            Me.txtDB_Other_Desc.TabIndex = 18
            '
            'txtDB_AutoPayment_Desc
            '
            Me.txtDB_AutoPayment_Desc.BackColor = System.Drawing.Color.LightBlue
            Me.txtDB_AutoPayment_Desc.Font = New System.Drawing.Font("Courier New", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
            Me.txtDB_AutoPayment_Desc.Location = New System.Drawing.Point(183, 25)
            Me.txtDB_AutoPayment_Desc.Name = "txtDB_AutoPayment_Desc"
            Me.txtDB_AutoPayment_Desc.Size = New System.Drawing.Size(230, 21)
            Me.txtDB_AutoPayment_Desc.TabIndex = 1
            '
            'grpScheduleB
            '
            Me.grpScheduleB.Controls.Add(Me.uccDB_Other4_J)
            Me.grpScheduleB.Controls.Add(Me.grpHE2)
            Me.grpScheduleB.Controls.Add(Me.DB_Total_EN)
            Me.grpScheduleB.Controls.Add(Me.uccDB_Fuel_J)
            Me.grpScheduleB.Controls.Add(Me.DB_T_Other4_EN)
            Me.grpScheduleB.Controls.Add(Me.uccDB_Other1_J)
            Me.grpScheduleB.Controls.Add(Me.DB_T_Other3_EN)
            Me.grpScheduleB.Controls.Add(Me.uccDB_AutoIns_J)
            Me.grpScheduleB.Controls.Add(Me.DB_T_Other2_EN)
            Me.grpScheduleB.Controls.Add(Me.uccDB_Other4_C)
            Me.grpScheduleB.Controls.Add(Me.DB_T_Other1_EN)
            Me.grpScheduleB.Controls.Add(Me.uccDB_Fuel_C)
            Me.grpScheduleB.Controls.Add(Me.DB_T_Other_EN)
            Me.grpScheduleB.Controls.Add(Me.uccDB_Other1_C)
            Me.grpScheduleB.Controls.Add(Me.DB_T_CommutingExp_EN)
            Me.grpScheduleB.Controls.Add(Me.uccDB_AutoIns_C)
            Me.grpScheduleB.Controls.Add(Me.DB_T_Fuel_EN)
            Me.grpScheduleB.Controls.Add(Me.uccDB_Other3_J)
            Me.grpScheduleB.Controls.Add(Me.DB_T_Maint_EN)
            Me.grpScheduleB.Controls.Add(Me.uccDB_Maint_J)
            Me.grpScheduleB.Controls.Add(Me.DB_T_Reg_EN)
            Me.grpScheduleB.Controls.Add(Me.uccDB_Other_J)
            Me.grpScheduleB.Controls.Add(Me.DB_T_AutoIns_EN)
            Me.grpScheduleB.Controls.Add(Me.uccDB_AutoPayment_J)
            Me.grpScheduleB.Controls.Add(Me.uccDB_Other3_C)
            Me.grpScheduleB.Controls.Add(Me.DB_T_AutoPayment_EN)
            Me.grpScheduleB.Controls.Add(Me.uccDB_Maint_C)
            Me.grpScheduleB.Controls.Add(Me.uccDB_Other_C)
            Me.grpScheduleB.Controls.Add(Me.uccDB_AutoPayment_C)
            Me.grpScheduleB.Controls.Add(Me.uneDB_Total_C)
            Me.grpScheduleB.Controls.Add(Me.uccDB_Other2_J)
            Me.grpScheduleB.Controls.Add(Me.uccDB_Registration_J)
            Me.grpScheduleB.Controls.Add(Me.uneDB_Total_J)
            Me.grpScheduleB.Controls.Add(Me.uccDB_CommExp_J)
            Me.grpScheduleB.Controls.Add(Me.cboDB_NumOfVehicles)
            Me.grpScheduleB.Controls.Add(Me.uccDB_Other2_C)
            Me.grpScheduleB.Controls.Add(Me.txtDB_AutoPayment_Desc)
            Me.grpScheduleB.Controls.Add(Me.uccDB_Registration_C)
            Me.grpScheduleB.Controls.Add(Me.Label41)
            Me.grpScheduleB.Controls.Add(Me.uccDB_CommExp_C)
            Me.grpScheduleB.Controls.Add(Me.Label42)
            Me.grpScheduleB.Controls.Add(Me.Label43)
            Me.grpScheduleB.Controls.Add(Me.Label48)
            Me.grpScheduleB.Controls.Add(Me.Label44)
            Me.grpScheduleB.Controls.Add(Me.Label45)
            Me.grpScheduleB.Controls.Add(Me.Label47)
            Me.grpScheduleB.Controls.Add(Me.Label46)
            Me.grpScheduleB.Controls.Add(Me.txtDB_CommExp_Desc)
            Me.grpScheduleB.Controls.Add(Me.txtDB_Maint_Desc)
            Me.grpScheduleB.Controls.Add(Me.txtDB_Other4_Desc)
            Me.grpScheduleB.Controls.Add(Me.txtDB_Other2_Desc)
            Me.grpScheduleB.Controls.Add(Me.txtDB_Other3_Desc)
            Me.grpScheduleB.Controls.Add(Me.txtDB_Other1_Desc)
            Me.grpScheduleB.Controls.Add(Me.txtDB_Other_Desc)
            Me.grpScheduleB.Controls.Add(Me.txtDB_Fuel_Desc)
            Me.grpScheduleB.Controls.Add(Me.Label49)
            Me.grpScheduleB.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
            Me.grpScheduleB.Location = New System.Drawing.Point(3, 1372)
            Me.grpScheduleB.Name = "grpScheduleB"
            Me.grpScheduleB.Size = New System.Drawing.Size(1084, 363)
            Me.grpScheduleB.TabIndex = 2
            Me.grpScheduleB.TabStop = False
            Me.grpScheduleB.Text = "Schedule &B: Transportation"
            '
            'uccDB_Other4_J
            '
            Me.uccDB_Other4_J.BackColor = System.Drawing.Color.Transparent
            Me.uccDB_Other4_J.Location = New System.Drawing.Point(444, 293)
            Me.uccDB_Other4_J.Name = "uccDB_Other4_J"
            Me.uccDB_Other4_J.ShowCalc = True
            Me.uccDB_Other4_J.ShowHelp = True
            Me.uccDB_Other4_J.Size = New System.Drawing.Size(128, 25)
            Me.uccDB_Other4_J.TabIndex = 31
            '
            'grpHE2
            '
            Me.grpHE2.Controls.Add(Me.uccDB_Other4_M)
            Me.grpHE2.Controls.Add(Me.uccDB_Fuel_M)
            Me.grpHE2.Controls.Add(Me.uccDB_Other1_M)
            Me.grpHE2.Controls.Add(Me.uccDB_AutoIns_M)
            Me.grpHE2.Controls.Add(Me.uccDB_Other4_Child)
            Me.grpHE2.Controls.Add(Me.uccDB_Other4_F)
            Me.grpHE2.Controls.Add(Me.uccDB_Fuel_Child)
            Me.grpHE2.Controls.Add(Me.uccDB_Fuel_F)
            Me.grpHE2.Controls.Add(Me.uccDB_Other1_Child)
            Me.grpHE2.Controls.Add(Me.uccDB_Other1_F)
            Me.grpHE2.Controls.Add(Me.uccDB_AutoIns_Child)
            Me.grpHE2.Controls.Add(Me.uccDB_AutoIns_F)
            Me.grpHE2.Controls.Add(Me.uccDB_Other3_M)
            Me.grpHE2.Controls.Add(Me.uccDB_Maint_M)
            Me.grpHE2.Controls.Add(Me.uccDB_Other_M)
            Me.grpHE2.Controls.Add(Me.uneDB_Total_M)
            Me.grpHE2.Controls.Add(Me.uneDB_Total_F)
            Me.grpHE2.Controls.Add(Me.uccDB_AutoPayment_M)
            Me.grpHE2.Controls.Add(Me.uneDB_Total_Child)
            Me.grpHE2.Controls.Add(Me.uccDB_Other3_Child)
            Me.grpHE2.Controls.Add(Me.uccDB_Other3_F)
            Me.grpHE2.Controls.Add(Me.uccDB_Maint_Child)
            Me.grpHE2.Controls.Add(Me.uccDB_Maint_F)
            Me.grpHE2.Controls.Add(Me.uccDB_Other_Child)
            Me.grpHE2.Controls.Add(Me.uccDB_Other_F)
            Me.grpHE2.Controls.Add(Me.uccDB_AutoPayment_Child)
            Me.grpHE2.Controls.Add(Me.uccDB_AutoPayment_F)
            Me.grpHE2.Controls.Add(Me.uccDB_Other2_M)
            Me.grpHE2.Controls.Add(Me.uccDB_Registration_M)
            Me.grpHE2.Controls.Add(Me.uccDB_Other2_Child)
            Me.grpHE2.Controls.Add(Me.uccDB_CommExp_M)
            Me.grpHE2.Controls.Add(Me.uccDB_Registration_Child)
            Me.grpHE2.Controls.Add(Me.uccDB_Other2_F)
            Me.grpHE2.Controls.Add(Me.uccDB_CommExp_Child)
            Me.grpHE2.Controls.Add(Me.uccDB_Registration_F)
            Me.grpHE2.Controls.Add(Me.uccDB_CommExp_F)
            Me.grpHE2.Location = New System.Drawing.Point(706, 8)
            Me.grpHE2.Name = "grpHE2"
            Me.grpHE2.Size = New System.Drawing.Size(376, 353)
            Me.grpHE2.TabIndex = 35
            Me.grpHE2.TabStop = False
            Me.grpHE2.Visible = False
            '
            'uccDB_Other4_M
            '
            Me.uccDB_Other4_M.BackColor = System.Drawing.Color.Transparent
            Me.uccDB_Other4_M.Location = New System.Drawing.Point(0, 286)
            Me.uccDB_Other4_M.Name = "uccDB_Other4_M"
            Me.uccDB_Other4_M.ShowCalc = True
            Me.uccDB_Other4_M.ShowHelp = True
            Me.uccDB_Other4_M.Size = New System.Drawing.Size(128, 25)
            Me.uccDB_Other4_M.TabIndex = 30
            '
            'uccDB_Fuel_M
            '
            Me.uccDB_Fuel_M.BackColor = System.Drawing.Color.Transparent
            Me.uccDB_Fuel_M.Location = New System.Drawing.Point(0, 120)
            Me.uccDB_Fuel_M.Name = "uccDB_Fuel_M"
            Me.uccDB_Fuel_M.ShowCalc = True
            Me.uccDB_Fuel_M.ShowHelp = True
            Me.uccDB_Fuel_M.Size = New System.Drawing.Size(128, 25)
            Me.uccDB_Fuel_M.TabIndex = 12
            '
            'uccDB_Other1_M
            '
            Me.uccDB_Other1_M.BackColor = System.Drawing.Color.Transparent
            Me.uccDB_Other1_M.Location = New System.Drawing.Point(0, 202)
            Me.uccDB_Other1_M.Name = "uccDB_Other1_M"
            Me.uccDB_Other1_M.ShowCalc = True
            Me.uccDB_Other1_M.ShowHelp = True
            Me.uccDB_Other1_M.Size = New System.Drawing.Size(128, 25)
            Me.uccDB_Other1_M.TabIndex = 21
            '
            'uccDB_AutoIns_M
            '
            Me.uccDB_AutoIns_M.BackColor = System.Drawing.Color.Transparent
            Me.uccDB_AutoIns_M.Location = New System.Drawing.Point(0, 40)
            Me.uccDB_AutoIns_M.Name = "uccDB_AutoIns_M"
            Me.uccDB_AutoIns_M.ShowCalc = True
            Me.uccDB_AutoIns_M.ShowHelp = True
            Me.uccDB_AutoIns_M.Size = New System.Drawing.Size(128, 25)
            Me.uccDB_AutoIns_M.TabIndex = 3
            '
            'uccDB_Other4_Child
            '
            Me.uccDB_Other4_Child.BackColor = System.Drawing.Color.Transparent
            Me.uccDB_Other4_Child.Location = New System.Drawing.Point(248, 286)
            Me.uccDB_Other4_Child.Name = "uccDB_Other4_Child"
            Me.uccDB_Other4_Child.ShowCalc = True
            Me.uccDB_Other4_Child.ShowHelp = True
            Me.uccDB_Other4_Child.Size = New System.Drawing.Size(128, 25)
            Me.uccDB_Other4_Child.TabIndex = 32
            '
            'uccDB_Other4_F
            '
            Me.uccDB_Other4_F.BackColor = System.Drawing.Color.Transparent
            Me.uccDB_Other4_F.Location = New System.Drawing.Point(126, 287)
            Me.uccDB_Other4_F.Name = "uccDB_Other4_F"
            Me.uccDB_Other4_F.ShowCalc = True
            Me.uccDB_Other4_F.ShowHelp = True
            Me.uccDB_Other4_F.Size = New System.Drawing.Size(128, 25)
            Me.uccDB_Other4_F.TabIndex = 31
            '
            'uccDB_Fuel_Child
            '
            Me.uccDB_Fuel_Child.BackColor = System.Drawing.Color.Transparent
            Me.uccDB_Fuel_Child.Location = New System.Drawing.Point(248, 120)
            Me.uccDB_Fuel_Child.Name = "uccDB_Fuel_Child"
            Me.uccDB_Fuel_Child.ShowCalc = True
            Me.uccDB_Fuel_Child.ShowHelp = True
            Me.uccDB_Fuel_Child.Size = New System.Drawing.Size(128, 25)
            Me.uccDB_Fuel_Child.TabIndex = 14
            '
            'uccDB_Fuel_F
            '
            Me.uccDB_Fuel_F.BackColor = System.Drawing.Color.Transparent
            Me.uccDB_Fuel_F.Location = New System.Drawing.Point(126, 121)
            Me.uccDB_Fuel_F.Name = "uccDB_Fuel_F"
            Me.uccDB_Fuel_F.ShowCalc = True
            Me.uccDB_Fuel_F.ShowHelp = True
            Me.uccDB_Fuel_F.Size = New System.Drawing.Size(128, 25)
            Me.uccDB_Fuel_F.TabIndex = 13
            '
            'uccDB_Other1_Child
            '
            Me.uccDB_Other1_Child.BackColor = System.Drawing.Color.Transparent
            Me.uccDB_Other1_Child.Location = New System.Drawing.Point(248, 202)
            Me.uccDB_Other1_Child.Name = "uccDB_Other1_Child"
            Me.uccDB_Other1_Child.ShowCalc = True
            Me.uccDB_Other1_Child.ShowHelp = True
            Me.uccDB_Other1_Child.Size = New System.Drawing.Size(128, 25)
            Me.uccDB_Other1_Child.TabIndex = 23
            '
            'uccDB_Other1_F
            '
            Me.uccDB_Other1_F.BackColor = System.Drawing.Color.Transparent
            Me.uccDB_Other1_F.Location = New System.Drawing.Point(126, 203)
            Me.uccDB_Other1_F.Name = "uccDB_Other1_F"
            Me.uccDB_Other1_F.ShowCalc = True
            Me.uccDB_Other1_F.ShowHelp = True
            Me.uccDB_Other1_F.Size = New System.Drawing.Size(128, 25)
            Me.uccDB_Other1_F.TabIndex = 22
            '
            'uccDB_AutoIns_Child
            '
            Me.uccDB_AutoIns_Child.BackColor = System.Drawing.Color.Transparent
            Me.uccDB_AutoIns_Child.Location = New System.Drawing.Point(248, 40)
            Me.uccDB_AutoIns_Child.Name = "uccDB_AutoIns_Child"
            Me.uccDB_AutoIns_Child.ShowCalc = True
            Me.uccDB_AutoIns_Child.ShowHelp = True
            Me.uccDB_AutoIns_Child.Size = New System.Drawing.Size(128, 25)
            Me.uccDB_AutoIns_Child.TabIndex = 5
            '
            'uccDB_AutoIns_F
            '
            Me.uccDB_AutoIns_F.BackColor = System.Drawing.Color.Transparent
            Me.uccDB_AutoIns_F.Location = New System.Drawing.Point(126, 40)
            Me.uccDB_AutoIns_F.Name = "uccDB_AutoIns_F"
            Me.uccDB_AutoIns_F.ShowCalc = True
            Me.uccDB_AutoIns_F.ShowHelp = True
            Me.uccDB_AutoIns_F.Size = New System.Drawing.Size(128, 25)
            Me.uccDB_AutoIns_F.TabIndex = 4
            '
            'uccDB_Other3_M
            '
            Me.uccDB_Other3_M.BackColor = System.Drawing.Color.Transparent
            Me.uccDB_Other3_M.Location = New System.Drawing.Point(0, 258)
            Me.uccDB_Other3_M.Name = "uccDB_Other3_M"
            Me.uccDB_Other3_M.ShowCalc = True
            Me.uccDB_Other3_M.ShowHelp = True
            Me.uccDB_Other3_M.Size = New System.Drawing.Size(128, 25)
            Me.uccDB_Other3_M.TabIndex = 27
            '
            'uccDB_Maint_M
            '
            Me.uccDB_Maint_M.BackColor = System.Drawing.Color.Transparent
            Me.uccDB_Maint_M.Location = New System.Drawing.Point(0, 94)
            Me.uccDB_Maint_M.Name = "uccDB_Maint_M"
            Me.uccDB_Maint_M.ShowCalc = True
            Me.uccDB_Maint_M.ShowHelp = True
            Me.uccDB_Maint_M.Size = New System.Drawing.Size(128, 25)
            Me.uccDB_Maint_M.TabIndex = 9
            '
            'uccDB_Other_M
            '
            Me.uccDB_Other_M.BackColor = System.Drawing.Color.Transparent
            Me.uccDB_Other_M.Location = New System.Drawing.Point(0, 174)
            Me.uccDB_Other_M.Name = "uccDB_Other_M"
            Me.uccDB_Other_M.ShowCalc = True
            Me.uccDB_Other_M.ShowHelp = True
            Me.uccDB_Other_M.Size = New System.Drawing.Size(128, 25)
            Me.uccDB_Other_M.TabIndex = 18
            '
            'uneDB_Total_M
            '
            appearance1.BackColor = System.Drawing.Color.Red
            appearance1.BackColorDisabled = System.Drawing.Color.Red
            appearance1.FontData.BoldAsString = "False"
            appearance1.FontData.Name = "Courier New"
            appearance1.ForeColorDisabled = System.Drawing.Color.White
            Me.uneDB_Total_M.Appearance = appearance1
            Me.uneDB_Total_M.BackColor = System.Drawing.Color.Red
            Me.uneDB_Total_M.Enabled = False
            Me.uneDB_Total_M.Font = New System.Drawing.Font("Courier New", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
            Me.uneDB_Total_M.FormatString = "#,##0;-#,##0"
            Me.uneDB_Total_M.Location = New System.Drawing.Point(13, 323)
            Me.uneDB_Total_M.MaskInput = "-nnn,nnn,nnn,nnn,nnn"
            Me.uneDB_Total_M.Name = "uneDB_Total_M"
            Me.uneDB_Total_M.PromptChar = Global.Microsoft.VisualBasic.ChrW(32)
            Me.uneDB_Total_M.Size = New System.Drawing.Size(92, 23)
            Me.uneDB_Total_M.TabIndex = 33
            Me.uneDB_Total_M.TabNavigation = Infragistics.Win.UltraWinMaskedEdit.MaskedEditTabNavigation.NextControl
            Me.uneDB_Total_M.TabStop = False
            '
            'uneDB_Total_F
            '
            appearance2.BackColor = System.Drawing.Color.Red
            appearance2.BackColorDisabled = System.Drawing.Color.Red
            appearance2.FontData.BoldAsString = "False"
            appearance2.FontData.Name = "Courier New"
            appearance2.ForeColorDisabled = System.Drawing.Color.White
            Me.uneDB_Total_F.Appearance = appearance2
            Me.uneDB_Total_F.BackColor = System.Drawing.Color.Red
            Me.uneDB_Total_F.Enabled = False
            Me.uneDB_Total_F.Font = New System.Drawing.Font("Courier New", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
            Me.uneDB_Total_F.FormatString = "#,##0;-#,##0"
            Me.uneDB_Total_F.Location = New System.Drawing.Point(139, 323)
            Me.uneDB_Total_F.MaskInput = "-nnn,nnn,nnn,nnn,nnn"
            Me.uneDB_Total_F.Name = "uneDB_Total_F"
            Me.uneDB_Total_F.PromptChar = Global.Microsoft.VisualBasic.ChrW(32)
            Me.uneDB_Total_F.Size = New System.Drawing.Size(92, 23)
            Me.uneDB_Total_F.TabIndex = 34
            Me.uneDB_Total_F.TabNavigation = Infragistics.Win.UltraWinMaskedEdit.MaskedEditTabNavigation.NextControl
            Me.uneDB_Total_F.TabStop = False
            '
            'uccDB_AutoPayment_M
            '
            Me.uccDB_AutoPayment_M.BackColor = System.Drawing.Color.Transparent
            Me.uccDB_AutoPayment_M.Location = New System.Drawing.Point(0, 13)
            Me.uccDB_AutoPayment_M.Name = "uccDB_AutoPayment_M"
            Me.uccDB_AutoPayment_M.ShowCalc = True
            Me.uccDB_AutoPayment_M.ShowHelp = True
            Me.uccDB_AutoPayment_M.Size = New System.Drawing.Size(128, 25)
            Me.uccDB_AutoPayment_M.TabIndex = 0
            '
            'uneDB_Total_Child
            '
            appearance3.BackColor = System.Drawing.Color.Red
            appearance3.BackColorDisabled = System.Drawing.Color.Red
            appearance3.FontData.BoldAsString = "False"
            appearance3.FontData.Name = "Courier New"
            appearance3.ForeColorDisabled = System.Drawing.Color.White
            Me.uneDB_Total_Child.Appearance = appearance3
            Me.uneDB_Total_Child.BackColor = System.Drawing.Color.Red
            Me.uneDB_Total_Child.Enabled = False
            Me.uneDB_Total_Child.Font = New System.Drawing.Font("Courier New", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
            Me.uneDB_Total_Child.FormatString = "#,##0;-#,##0"
            Me.uneDB_Total_Child.Location = New System.Drawing.Point(264, 323)
            Me.uneDB_Total_Child.MaskInput = "-nnn,nnn,nnn,nnn,nnn"
            Me.uneDB_Total_Child.Name = "uneDB_Total_Child"
            Me.uneDB_Total_Child.PromptChar = Global.Microsoft.VisualBasic.ChrW(32)
            Me.uneDB_Total_Child.Size = New System.Drawing.Size(92, 23)
            Me.uneDB_Total_Child.TabIndex = 35
            Me.uneDB_Total_Child.TabNavigation = Infragistics.Win.UltraWinMaskedEdit.MaskedEditTabNavigation.NextControl
            Me.uneDB_Total_Child.TabStop = False
            '
            'uccDB_Other3_Child
            '
            Me.uccDB_Other3_Child.BackColor = System.Drawing.Color.Transparent
            Me.uccDB_Other3_Child.Location = New System.Drawing.Point(248, 258)
            Me.uccDB_Other3_Child.Name = "uccDB_Other3_Child"
            Me.uccDB_Other3_Child.ShowCalc = True
            Me.uccDB_Other3_Child.ShowHelp = True
            Me.uccDB_Other3_Child.Size = New System.Drawing.Size(128, 25)
            Me.uccDB_Other3_Child.TabIndex = 29
            '
            'uccDB_Other3_F
            '
            Me.uccDB_Other3_F.BackColor = System.Drawing.Color.Transparent
            Me.uccDB_Other3_F.Location = New System.Drawing.Point(126, 259)
            Me.uccDB_Other3_F.Name = "uccDB_Other3_F"
            Me.uccDB_Other3_F.ShowCalc = True
            Me.uccDB_Other3_F.ShowHelp = True
            Me.uccDB_Other3_F.Size = New System.Drawing.Size(128, 25)
            Me.uccDB_Other3_F.TabIndex = 28
            '
            'uccDB_Maint_Child
            '
            Me.uccDB_Maint_Child.BackColor = System.Drawing.Color.Transparent
            Me.uccDB_Maint_Child.Location = New System.Drawing.Point(248, 94)
            Me.uccDB_Maint_Child.Name = "uccDB_Maint_Child"
            Me.uccDB_Maint_Child.ShowCalc = True
            Me.uccDB_Maint_Child.ShowHelp = True
            Me.uccDB_Maint_Child.Size = New System.Drawing.Size(128, 25)
            Me.uccDB_Maint_Child.TabIndex = 11
            '
            'uccDB_Maint_F
            '
            Me.uccDB_Maint_F.BackColor = System.Drawing.Color.Transparent
            Me.uccDB_Maint_F.Location = New System.Drawing.Point(126, 95)
            Me.uccDB_Maint_F.Name = "uccDB_Maint_F"
            Me.uccDB_Maint_F.ShowCalc = True
            Me.uccDB_Maint_F.ShowHelp = True
            Me.uccDB_Maint_F.Size = New System.Drawing.Size(128, 25)
            Me.uccDB_Maint_F.TabIndex = 10
            '
            'uccDB_Other_Child
            '
            Me.uccDB_Other_Child.BackColor = System.Drawing.Color.Transparent
            Me.uccDB_Other_Child.Location = New System.Drawing.Point(248, 174)
            Me.uccDB_Other_Child.Name = "uccDB_Other_Child"
            Me.uccDB_Other_Child.ShowCalc = True
            Me.uccDB_Other_Child.ShowHelp = True
            Me.uccDB_Other_Child.Size = New System.Drawing.Size(128, 25)
            Me.uccDB_Other_Child.TabIndex = 20
            '
            'uccDB_Other_F
            '
            Me.uccDB_Other_F.BackColor = System.Drawing.Color.Transparent
            Me.uccDB_Other_F.Location = New System.Drawing.Point(126, 175)
            Me.uccDB_Other_F.Name = "uccDB_Other_F"
            Me.uccDB_Other_F.ShowCalc = True
            Me.uccDB_Other_F.ShowHelp = True
            Me.uccDB_Other_F.Size = New System.Drawing.Size(128, 25)
            Me.uccDB_Other_F.TabIndex = 19
            '
            'uccDB_AutoPayment_Child
            '
            Me.uccDB_AutoPayment_Child.BackColor = System.Drawing.Color.Transparent
            Me.uccDB_AutoPayment_Child.Location = New System.Drawing.Point(248, 13)
            Me.uccDB_AutoPayment_Child.Name = "uccDB_AutoPayment_Child"
            Me.uccDB_AutoPayment_Child.ShowCalc = True
            Me.uccDB_AutoPayment_Child.ShowHelp = True
            Me.uccDB_AutoPayment_Child.Size = New System.Drawing.Size(128, 25)
            Me.uccDB_AutoPayment_Child.TabIndex = 2
            '
            'uccDB_AutoPayment_F
            '
            Me.uccDB_AutoPayment_F.BackColor = System.Drawing.Color.Transparent
            Me.uccDB_AutoPayment_F.Location = New System.Drawing.Point(126, 13)
            Me.uccDB_AutoPayment_F.Name = "uccDB_AutoPayment_F"
            Me.uccDB_AutoPayment_F.ShowCalc = True
            Me.uccDB_AutoPayment_F.ShowHelp = True
            Me.uccDB_AutoPayment_F.Size = New System.Drawing.Size(128, 25)
            Me.uccDB_AutoPayment_F.TabIndex = 1
            '
            'uccDB_Other2_M
            '
            Me.uccDB_Other2_M.BackColor = System.Drawing.Color.Transparent
            Me.uccDB_Other2_M.Location = New System.Drawing.Point(0, 230)
            Me.uccDB_Other2_M.Name = "uccDB_Other2_M"
            Me.uccDB_Other2_M.ShowCalc = True
            Me.uccDB_Other2_M.ShowHelp = True
            Me.uccDB_Other2_M.Size = New System.Drawing.Size(128, 25)
            Me.uccDB_Other2_M.TabIndex = 24
            '
            'uccDB_Registration_M
            '
            Me.uccDB_Registration_M.BackColor = System.Drawing.Color.Transparent
            Me.uccDB_Registration_M.Location = New System.Drawing.Point(0, 67)
            Me.uccDB_Registration_M.Name = "uccDB_Registration_M"
            Me.uccDB_Registration_M.ShowCalc = True
            Me.uccDB_Registration_M.ShowHelp = True
            Me.uccDB_Registration_M.Size = New System.Drawing.Size(128, 25)
            Me.uccDB_Registration_M.TabIndex = 6
            '
            'uccDB_Other2_Child
            '
            Me.uccDB_Other2_Child.BackColor = System.Drawing.Color.Transparent
            Me.uccDB_Other2_Child.Location = New System.Drawing.Point(248, 230)
            Me.uccDB_Other2_Child.Name = "uccDB_Other2_Child"
            Me.uccDB_Other2_Child.ShowCalc = True
            Me.uccDB_Other2_Child.ShowHelp = True
            Me.uccDB_Other2_Child.Size = New System.Drawing.Size(128, 25)
            Me.uccDB_Other2_Child.TabIndex = 26
            '
            'uccDB_CommExp_M
            '
            Me.uccDB_CommExp_M.BackColor = System.Drawing.Color.Transparent
            Me.uccDB_CommExp_M.Location = New System.Drawing.Point(0, 147)
            Me.uccDB_CommExp_M.Name = "uccDB_CommExp_M"
            Me.uccDB_CommExp_M.ShowCalc = True
            Me.uccDB_CommExp_M.ShowHelp = True
            Me.uccDB_CommExp_M.Size = New System.Drawing.Size(128, 25)
            Me.uccDB_CommExp_M.TabIndex = 15
            '
            'uccDB_Registration_Child
            '
            Me.uccDB_Registration_Child.BackColor = System.Drawing.Color.Transparent
            Me.uccDB_Registration_Child.Location = New System.Drawing.Point(248, 67)
            Me.uccDB_Registration_Child.Name = "uccDB_Registration_Child"
            Me.uccDB_Registration_Child.ShowCalc = True
            Me.uccDB_Registration_Child.ShowHelp = True
            Me.uccDB_Registration_Child.Size = New System.Drawing.Size(128, 25)
            Me.uccDB_Registration_Child.TabIndex = 8
            '
            'uccDB_Other2_F
            '
            Me.uccDB_Other2_F.BackColor = System.Drawing.Color.Transparent
            Me.uccDB_Other2_F.Location = New System.Drawing.Point(126, 231)
            Me.uccDB_Other2_F.Name = "uccDB_Other2_F"
            Me.uccDB_Other2_F.ShowCalc = True
            Me.uccDB_Other2_F.ShowHelp = True
            Me.uccDB_Other2_F.Size = New System.Drawing.Size(128, 25)
            Me.uccDB_Other2_F.TabIndex = 25
            '
            'uccDB_CommExp_Child
            '
            Me.uccDB_CommExp_Child.BackColor = System.Drawing.Color.Transparent
            Me.uccDB_CommExp_Child.Location = New System.Drawing.Point(248, 147)
            Me.uccDB_CommExp_Child.Name = "uccDB_CommExp_Child"
            Me.uccDB_CommExp_Child.ShowCalc = True
            Me.uccDB_CommExp_Child.ShowHelp = True
            Me.uccDB_CommExp_Child.Size = New System.Drawing.Size(128, 25)
            Me.uccDB_CommExp_Child.TabIndex = 17
            '
            'uccDB_Registration_F
            '
            Me.uccDB_Registration_F.BackColor = System.Drawing.Color.Transparent
            Me.uccDB_Registration_F.Location = New System.Drawing.Point(126, 68)
            Me.uccDB_Registration_F.Name = "uccDB_Registration_F"
            Me.uccDB_Registration_F.ShowCalc = True
            Me.uccDB_Registration_F.ShowHelp = True
            Me.uccDB_Registration_F.Size = New System.Drawing.Size(128, 25)
            Me.uccDB_Registration_F.TabIndex = 7
            '
            'uccDB_CommExp_F
            '
            Me.uccDB_CommExp_F.BackColor = System.Drawing.Color.Transparent
            Me.uccDB_CommExp_F.Location = New System.Drawing.Point(126, 148)
            Me.uccDB_CommExp_F.Name = "uccDB_CommExp_F"
            Me.uccDB_CommExp_F.ShowCalc = True
            Me.uccDB_CommExp_F.ShowHelp = True
            Me.uccDB_CommExp_F.Size = New System.Drawing.Size(128, 25)
            Me.uccDB_CommExp_F.TabIndex = 16
            '
            'DB_Total_EN
            '
            Me.DB_Total_EN.Location = New System.Drawing.Point(418, 331)
            Me.DB_Total_EN.Name = "DB_Total_EN"
            Me.DB_Total_EN.Size = New System.Drawing.Size(20, 21)
            Me.DB_Total_EN.TabIndex = 164
            Me.DB_Total_EN.TabStop = False
            Me.DB_Total_EN.UseVisualStyleBackColor = True
            '
        End Sub

    End Class
End Namespace
