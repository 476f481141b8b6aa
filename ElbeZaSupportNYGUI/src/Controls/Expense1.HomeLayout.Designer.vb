Namespace Controls
Partial Class Expense1
    Inherits System.Windows.Forms.UserControl


    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponentPart4()
        Me.txtHome_Condo_Notes.Font = New System.Drawing.Font("Courier New", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtHome_Condo_Notes.Location = New System.Drawing.Point(233, 99)
        Me.txtHome_Condo_Notes.MaxLength = 40
        Me.txtHome_Condo_Notes.Name = "txtHome_Condo_Notes"
        Me.txtHome_Condo_Notes.Size = New System.Drawing.Size(329, 21)
        Me.txtHome_Condo_Notes.TabIndex = 13
        Me.txtHome_RETax_Notes.Font = New System.Drawing.Font("Courier New", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtHome_RETax_Notes.Location = New System.Drawing.Point(233, 71)
        Me.txtHome_RETax_Notes.MaxLength = 40
        Me.txtHome_RETax_Notes.Name = "txtHome_RETax_Notes"
        Me.txtHome_RETax_Notes.Size = New System.Drawing.Size(329, 21)
        Me.txtHome_RETax_Notes.TabIndex = 9
        Me.txtHome_Mort_Notes.Font = New System.Drawing.Font("Courier New", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtHome_Mort_Notes.Location = New System.Drawing.Point(233, 41)
        Me.txtHome_Mort_Notes.MaxLength = 40
        Me.txtHome_Mort_Notes.Name = "txtHome_Mort_Notes"
        Me.txtHome_Mort_Notes.Size = New System.Drawing.Size(329, 21)
        Me.txtHome_Mort_Notes.TabIndex = 5
        Me.txtHome_Rent_Notes.Font = New System.Drawing.Font("Courier New", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtHome_Rent_Notes.Location = New System.Drawing.Point(233, 14)
        Me.txtHome_Rent_Notes.MaxLength = 40
        Me.txtHome_Rent_Notes.Name = "txtHome_Rent_Notes"
        Me.txtHome_Rent_Notes.Size = New System.Drawing.Size(329, 21)
        Me.txtHome_Rent_Notes.TabIndex = 1
        Me.Label17.AutoSize = True
        Me.Label17.Location = New System.Drawing.Point(191, 158)
        Me.Label17.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label17.Name = "Label17"
        Me.Label17.Size = New System.Drawing.Size(39, 15)
        Me.Label17.TabIndex = 20
        Me.Label17.Text = "Other"
        Me.Label20.AutoSize = True
        Me.Label20.Location = New System.Drawing.Point(16, 130)
        Me.Label20.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label20.Name = "Label20"
        Me.Label20.Size = New System.Drawing.Size(214, 15)
        Me.Label20.TabIndex = 16
        Me.Label20.Text = "Cooperative apartment maintenance"
        Me.Label12.AutoSize = True
        Me.Label12.Location = New System.Drawing.Point(95, 102)
        Me.Label12.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label12.Name = "Label12"
        Me.Label12.Size = New System.Drawing.Size(135, 15)
        Me.Label12.TabIndex = 12
        Me.Label12.Text = "Condominium charges"
        Me.Fin_HomeExp_Other1_EN.Location = New System.Drawing.Point(568, 156)
        Me.Fin_HomeExp_Other1_EN.Name = "Fin_HomeExp_Other1_EN"
        Me.Fin_HomeExp_Other1_EN.Size = New System.Drawing.Size(20, 21)
        Me.Fin_HomeExp_Other1_EN.TabIndex = 23
        Me.Fin_HomeExp_Other1_EN.TabStop = False
        Me.Fin_HomeExp_Other1_EN.UseVisualStyleBackColor = True

        Me.Label9.AutoSize = True
        Me.Label9.Location = New System.Drawing.Point(124, 74)
        Me.Label9.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label9.Name = "Label9"
        Me.Label9.Size = New System.Drawing.Size(106, 15)
        Me.Label9.TabIndex = 8
        Me.Label9.Text = "Real estate taxes"
        Me.Fin_HomeExp_Maint_EN.Location = New System.Drawing.Point(568, 128)
        Me.Fin_HomeExp_Maint_EN.Name = "Fin_HomeExp_Maint_EN"
        Me.Fin_HomeExp_Maint_EN.Size = New System.Drawing.Size(20, 21)
        Me.Fin_HomeExp_Maint_EN.TabIndex = 18
        Me.Fin_HomeExp_Maint_EN.TabStop = False
        Me.Fin_HomeExp_Maint_EN.UseVisualStyleBackColor = True
        Me.Fin_HomeExp_Condo_EN.Location = New System.Drawing.Point(568, 99)
        Me.Fin_HomeExp_Condo_EN.Name = "Fin_HomeExp_Condo_EN"
        Me.Fin_HomeExp_Condo_EN.Size = New System.Drawing.Size(20, 21)
        Me.Fin_HomeExp_Condo_EN.TabIndex = 14
        Me.Fin_HomeExp_Condo_EN.TabStop = False
        Me.Fin_HomeExp_Condo_EN.UseVisualStyleBackColor = True
        Me.Label5.AutoSize = True
        Me.Label5.Location = New System.Drawing.Point(71, 45)
        Me.Label5.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label5.Name = "Label5"
        Me.Label5.Size = New System.Drawing.Size(159, 15)
        Me.Label5.TabIndex = 4
        Me.Label5.Text = "Mortgage and amortization"
        Me.Fin_HomeExp_RETax_EN.Location = New System.Drawing.Point(568, 71)
        Me.Fin_HomeExp_RETax_EN.Name = "Fin_HomeExp_RETax_EN"
        Me.Fin_HomeExp_RETax_EN.Size = New System.Drawing.Size(20, 21)
        Me.Fin_HomeExp_RETax_EN.TabIndex = 10
        Me.Fin_HomeExp_RETax_EN.TabStop = False
        Me.Fin_HomeExp_RETax_EN.UseVisualStyleBackColor = True
        Me.Fin_HomeExp_Mort_EN.Location = New System.Drawing.Point(568, 42)
        Me.Fin_HomeExp_Mort_EN.Name = "Fin_HomeExp_Mort_EN"
        Me.Fin_HomeExp_Mort_EN.Size = New System.Drawing.Size(20, 21)
        Me.Fin_HomeExp_Mort_EN.TabIndex = 6
        Me.Fin_HomeExp_Mort_EN.TabStop = False
        Me.Fin_HomeExp_Mort_EN.UseVisualStyleBackColor = True
        Me.Label6.AutoSize = True
        Me.Label6.Location = New System.Drawing.Point(197, 17)
        Me.Label6.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label6.Name = "Label6"
        Me.Label6.Size = New System.Drawing.Size(33, 15)
        Me.Label6.TabIndex = 0
        Me.Label6.Text = "Rent"
        Me.Fin_HomeExp_Rent_EN.Location = New System.Drawing.Point(568, 14)
        Me.Fin_HomeExp_Rent_EN.Name = "Fin_HomeExp_Rent_EN"
        Me.Fin_HomeExp_Rent_EN.Size = New System.Drawing.Size(20, 21)
        Me.Fin_HomeExp_Rent_EN.TabIndex = 2
        Me.Fin_HomeExp_Rent_EN.TabStop = False
        Me.Fin_HomeExp_Rent_EN.UseVisualStyleBackColor = True
        Me.Fin_ClothingExp_Total_EN.Location = New System.Drawing.Point(573, 935)
        Me.Fin_ClothingExp_Total_EN.Name = "Fin_ClothingExp_Total_EN"
        Me.Fin_ClothingExp_Total_EN.Size = New System.Drawing.Size(20, 21)
        Me.Fin_ClothingExp_Total_EN.TabIndex = 22
        Me.Fin_ClothingExp_Total_EN.TabStop = False
        Me.Fin_ClothingExp_Total_EN.UseVisualStyleBackColor = True
        Me.Label16.Location = New System.Drawing.Point(360, 39)
        Me.Label16.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label16.Name = "Label16"
        Me.Label16.Size = New System.Drawing.Size(49, 15)
        Me.Label16.TabIndex = 1
        Me.Label16.Text = "Notes"
        Me.Fin_FoodExp_Total_EN.Location = New System.Drawing.Point(573, 745)
        Me.Fin_FoodExp_Total_EN.Name = "Fin_FoodExp_Total_EN"
        Me.Fin_FoodExp_Total_EN.Size = New System.Drawing.Size(20, 21)
        Me.Fin_FoodExp_Total_EN.TabIndex = 17
        Me.Fin_FoodExp_Total_EN.TabStop = False
        Me.Fin_FoodExp_Total_EN.UseVisualStyleBackColor = True
        Me.Label29.Location = New System.Drawing.Point(336, 53)
        Me.Label29.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label29.Name = "Label29"
        Me.Label29.Size = New System.Drawing.Size(97, 19)
        Me.Label29.TabIndex = 2
        Me.Label29.Text = "(Will be printed)"
        Me.Fin_UtilExp_Total_EN.Location = New System.Drawing.Point(573, 502)
        Me.Fin_UtilExp_Total_EN.Name = "Fin_UtilExp_Total_EN"
        Me.Fin_UtilExp_Total_EN.Size = New System.Drawing.Size(20, 21)
        Me.Fin_UtilExp_Total_EN.TabIndex = 12
        Me.Fin_UtilExp_Total_EN.TabStop = False
        Me.Fin_UtilExp_Total_EN.UseVisualStyleBackColor = True
        Me.Label79.AutoSize = True
        Me.Label79.ForeColor = System.Drawing.Color.Red
        Me.Label79.Location = New System.Drawing.Point(5, 22)
        Me.Label79.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label79.Name = "Label79"
        Me.Label79.Size = New System.Drawing.Size(331, 15)
        Me.Label79.TabIndex = 0
        Me.Label79.Text = "(Use ""Calc"" button to convert values to monthly amounts)"
        Me.Label78.AutoSize = True
        Me.Label78.ForeColor = System.Drawing.Color.Red
        Me.Label78.Location = New System.Drawing.Point(5, 5)
        Me.Label78.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label78.Name = "Label78"
        Me.Label78.Size = New System.Drawing.Size(203, 15)
        Me.Label78.TabIndex = 0
        Me.Label78.Text = "ALL AMOUNTS MUST BE MONTHLY"
        Me.Label2.AutoSize = True
        Me.Label2.Location = New System.Drawing.Point(7, 39)
        Me.Label2.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(100, 15)
        Me.Label2.TabIndex = 0
        Me.Label2.Text = "Type of Expense"
        Me.Fin_HomeExp_Total_EN.Location = New System.Drawing.Point(573, 259)
        Me.Fin_HomeExp_Total_EN.Name = "Fin_HomeExp_Total_EN"
        Me.Fin_HomeExp_Total_EN.Size = New System.Drawing.Size(20, 21)
        Me.Fin_HomeExp_Total_EN.TabIndex = 7
        Me.Fin_HomeExp_Total_EN.TabStop = False
        Me.Fin_HomeExp_Total_EN.UseVisualStyleBackColor = True
        Me.lblNotes.AutoSize = True
        Me.lblNotes.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblNotes.Location = New System.Drawing.Point(-3, 2307)
        Me.lblNotes.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.lblNotes.Name = "lblNotes"
        Me.lblNotes.Size = New System.Drawing.Size(360, 15)
        Me.lblNotes.TabIndex = 17
        Me.lblNotes.Text = "Notes (for internal use only - will not be printed with Finances) :"
        Me.lblNotes.TextAlign = System.Drawing.ContentAlignment.TopCenter
        Me.txtNotes.Font = New System.Drawing.Font("Courier New", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtNotes.Location = New System.Drawing.Point(1, 2326)
        Me.txtNotes.Multiline = True
        Me.txtNotes.Name = "txtNotes"
        Me.txtNotes.ScrollBars = System.Windows.Forms.ScrollBars.Vertical
        Me.txtNotes.Size = New System.Drawing.Size(761, 78)
        Me.txtNotes.TabIndex = 18
        Me.uccHelp_Other2_Amt.BackColor = System.Drawing.Color.Transparent
        Me.uccHelp_Other2_Amt.Location = New System.Drawing.Point(598, 127)
        Me.uccHelp_Other2_Amt.Name = "uccHelp_Other2_Amt"
        Me.uccHelp_Other2_Amt.ShowCalc = True
        Me.uccHelp_Other2_Amt.ShowHelp = True
        Me.uccHelp_Other2_Amt.Size = New System.Drawing.Size(128, 27)
        Me.uccHelp_Other2_Amt.TabIndex = 21

        Me.uccHelp_Other1_Amt.BackColor = System.Drawing.Color.Transparent
        Me.uccHelp_Other1_Amt.Location = New System.Drawing.Point(598, 98)
        Me.uccHelp_Other1_Amt.Name = "uccHelp_Other1_Amt"
        Me.uccHelp_Other1_Amt.ShowCalc = True
        Me.uccHelp_Other1_Amt.ShowHelp = True
        Me.uccHelp_Other1_Amt.Size = New System.Drawing.Size(128, 27)
        Me.uccHelp_Other1_Amt.TabIndex = 16

        Me.uccHelp_Nurse_Amt.BackColor = System.Drawing.Color.Transparent
        Me.uccHelp_Nurse_Amt.Location = New System.Drawing.Point(598, 69)
        Me.uccHelp_Nurse_Amt.Name = "uccHelp_Nurse_Amt"
        Me.uccHelp_Nurse_Amt.ShowCalc = True
        Me.uccHelp_Nurse_Amt.ShowHelp = True
        Me.uccHelp_Nurse_Amt.Size = New System.Drawing.Size(128, 27)
        Me.uccHelp_Nurse_Amt.TabIndex = 11

        Me.uccHelp_Domestic_Amt.BackColor = System.Drawing.Color.Transparent
        Me.uccHelp_Domestic_Amt.Location = New System.Drawing.Point(598, 40)
        Me.uccHelp_Domestic_Amt.Name = "uccHelp_Domestic_Amt"
        Me.uccHelp_Domestic_Amt.ShowCalc = True
        Me.uccHelp_Domestic_Amt.ShowHelp = True
        Me.uccHelp_Domestic_Amt.Size = New System.Drawing.Size(128, 27)
        Me.uccHelp_Domestic_Amt.TabIndex = 7

        Me.uccHelp_Babysitter_Amt.BackColor = System.Drawing.Color.Transparent
        Me.uccHelp_Babysitter_Amt.Location = New System.Drawing.Point(598, 12)
        Me.uccHelp_Babysitter_Amt.Name = "uccHelp_Babysitter_Amt"
        Me.uccHelp_Babysitter_Amt.ShowCalc = True
        Me.uccHelp_Babysitter_Amt.ShowHelp = True
        Me.uccHelp_Babysitter_Amt.Size = New System.Drawing.Size(128, 27)
        Me.uccHelp_Babysitter_Amt.TabIndex = 3

        Me.uccMaint_Other2_Amt.BackColor = System.Drawing.Color.Transparent
        Me.uccMaint_Other2_Amt.Location = New System.Drawing.Point(598, 301)
        Me.uccMaint_Other2_Amt.Name = "uccMaint_Other2_Amt"
        Me.uccMaint_Other2_Amt.ShowCalc = True
        Me.uccMaint_Other2_Amt.ShowHelp = True
        Me.uccMaint_Other2_Amt.Size = New System.Drawing.Size(128, 27)
        Me.uccMaint_Other2_Amt.TabIndex = 45

        Me.uccMaint_Other1_Amt.BackColor = System.Drawing.Color.Transparent
        Me.uccMaint_Other1_Amt.Location = New System.Drawing.Point(598, 272)
        Me.uccMaint_Other1_Amt.Name = "uccMaint_Other1_Amt"
        Me.uccMaint_Other1_Amt.ShowCalc = True
        Me.uccMaint_Other1_Amt.ShowHelp = True
        Me.uccMaint_Other1_Amt.Size = New System.Drawing.Size(128, 27)
        Me.uccMaint_Other1_Amt.TabIndex = 40

        Me.uccMaint_Extermination_Amt.BackColor = System.Drawing.Color.Transparent
        Me.uccMaint_Extermination_Amt.Location = New System.Drawing.Point(598, 243)
        Me.uccMaint_Extermination_Amt.Name = "uccMaint_Extermination_Amt"
        Me.uccMaint_Extermination_Amt.ShowCalc = True
        Me.uccMaint_Extermination_Amt.ShowHelp = True
        Me.uccMaint_Extermination_Amt.Size = New System.Drawing.Size(128, 27)
        Me.uccMaint_Extermination_Amt.TabIndex = 35

        Me.uccMaint_SnowRemoval_Amt.BackColor = System.Drawing.Color.Transparent
        Me.uccMaint_SnowRemoval_Amt.Location = New System.Drawing.Point(598, 214)
        Me.uccMaint_SnowRemoval_Amt.Name = "uccMaint_SnowRemoval_Amt"
        Me.uccMaint_SnowRemoval_Amt.ShowCalc = True
        Me.uccMaint_SnowRemoval_Amt.ShowHelp = True
        Me.uccMaint_SnowRemoval_Amt.Size = New System.Drawing.Size(128, 27)
        Me.uccMaint_SnowRemoval_Amt.TabIndex = 31

        Me.uccMaint_Gardening_Amt.BackColor = System.Drawing.Color.Transparent
        Me.uccMaint_Gardening_Amt.Location = New System.Drawing.Point(598, 185)
        Me.uccMaint_Gardening_Amt.Name = "uccMaint_Gardening_Amt"
        Me.uccMaint_Gardening_Amt.ShowCalc = True
        Me.uccMaint_Gardening_Amt.ShowHelp = True
        Me.uccMaint_Gardening_Amt.Size = New System.Drawing.Size(128, 27)
        Me.uccMaint_Gardening_Amt.TabIndex = 27

        Me.uccMaint_Sanitation_Amt.BackColor = System.Drawing.Color.Transparent
        Me.uccMaint_Sanitation_Amt.Location = New System.Drawing.Point(598, 156)
        Me.uccMaint_Sanitation_Amt.Name = "uccMaint_Sanitation_Amt"
        Me.uccMaint_Sanitation_Amt.ShowCalc = True
        Me.uccMaint_Sanitation_Amt.ShowHelp = True
        Me.uccMaint_Sanitation_Amt.Size = New System.Drawing.Size(128, 27)
        Me.uccMaint_Sanitation_Amt.TabIndex = 23

        Me.uccMaint_Plainting_Amt.BackColor = System.Drawing.Color.Transparent
        Me.uccMaint_Plainting_Amt.Location = New System.Drawing.Point(598, 127)
        Me.uccMaint_Plainting_Amt.Name = "uccMaint_Plainting_Amt"
        Me.uccMaint_Plainting_Amt.ShowCalc = True
        Me.uccMaint_Plainting_Amt.ShowHelp = True
        Me.uccMaint_Plainting_Amt.Size = New System.Drawing.Size(128, 27)
        Me.uccMaint_Plainting_Amt.TabIndex = 19

        Me.uccMaint_Appl_Amt.BackColor = System.Drawing.Color.Transparent
        Me.uccMaint_Appl_Amt.Location = New System.Drawing.Point(598, 98)
        Me.uccMaint_Appl_Amt.Name = "uccMaint_Appl_Amt"
        Me.uccMaint_Appl_Amt.ShowCalc = True
        Me.uccMaint_Appl_Amt.ShowHelp = True
        Me.uccMaint_Appl_Amt.Size = New System.Drawing.Size(128, 27)
        Me.uccMaint_Appl_Amt.TabIndex = 15

        Me.uccMaint_Supplies_Amt.BackColor = System.Drawing.Color.Transparent
        Me.uccMaint_Supplies_Amt.Location = New System.Drawing.Point(598, 69)
        Me.uccMaint_Supplies_Amt.Name = "uccMaint_Supplies_Amt"
        Me.uccMaint_Supplies_Amt.ShowCalc = True
        Me.uccMaint_Supplies_Amt.ShowHelp = True
        Me.uccMaint_Supplies_Amt.Size = New System.Drawing.Size(128, 27)
        Me.uccMaint_Supplies_Amt.TabIndex = 11

        Me.uccMaint_Furniture_Amt.BackColor = System.Drawing.Color.Transparent
        Me.uccMaint_Furniture_Amt.Location = New System.Drawing.Point(598, 40)
        Me.uccMaint_Furniture_Amt.Name = "uccMaint_Furniture_Amt"
        Me.uccMaint_Furniture_Amt.ShowCalc = True
        Me.uccMaint_Furniture_Amt.ShowHelp = True
        Me.uccMaint_Furniture_Amt.Size = New System.Drawing.Size(128, 27)
        Me.uccMaint_Furniture_Amt.TabIndex = 7

        Me.uccMaint_Repairs_Amt.BackColor = System.Drawing.Color.Transparent
        Me.uccMaint_Repairs_Amt.Location = New System.Drawing.Point(598, 12)
        Me.uccMaint_Repairs_Amt.Name = "uccMaint_Repairs_Amt"
        Me.uccMaint_Repairs_Amt.ShowCalc = True
        Me.uccMaint_Repairs_Amt.ShowHelp = True
        Me.uccMaint_Repairs_Amt.Size = New System.Drawing.Size(128, 27)
        Me.uccMaint_Repairs_Amt.TabIndex = 3

        Me.uccUnReimb_Other2_Amt.BackColor = System.Drawing.Color.Transparent
        Me.uccUnReimb_Other2_Amt.Location = New System.Drawing.Point(598, 184)
        Me.uccUnReimb_Other2_Amt.Name = "uccUnReimb_Other2_Amt"
        Me.uccUnReimb_Other2_Amt.ShowCalc = True
        Me.uccUnReimb_Other2_Amt.ShowHelp = True
        Me.uccUnReimb_Other2_Amt.Size = New System.Drawing.Size(128, 27)
        Me.uccUnReimb_Other2_Amt.TabIndex = 29

        Me.uccUnReimb_Other1_Amt.BackColor = System.Drawing.Color.Transparent
        Me.uccUnReimb_Other1_Amt.Location = New System.Drawing.Point(598, 155)
        Me.uccUnReimb_Other1_Amt.Name = "uccUnReimb_Other1_Amt"
        Me.uccUnReimb_Other1_Amt.ShowCalc = True
        Me.uccUnReimb_Other1_Amt.ShowHelp = True
        Me.uccUnReimb_Other1_Amt.Size = New System.Drawing.Size(128, 27)
        Me.uccUnReimb_Other1_Amt.TabIndex = 24

        Me.uccUnReimb_Hosp_Amt.BackColor = System.Drawing.Color.Transparent
        Me.uccUnReimb_Hosp_Amt.Location = New System.Drawing.Point(598, 127)
        Me.uccUnReimb_Hosp_Amt.Name = "uccUnReimb_Hosp_Amt"
        Me.uccUnReimb_Hosp_Amt.ShowCalc = True
        Me.uccUnReimb_Hosp_Amt.ShowHelp = True
        Me.uccUnReimb_Hosp_Amt.Size = New System.Drawing.Size(128, 27)
        Me.uccUnReimb_Hosp_Amt.TabIndex = 19

        Me.uccUnReimb_Pharma_Amt.BackColor = System.Drawing.Color.Transparent
        Me.uccUnReimb_Pharma_Amt.Location = New System.Drawing.Point(598, 98)
        Me.uccUnReimb_Pharma_Amt.Name = "uccUnReimb_Pharma_Amt"
        Me.uccUnReimb_Pharma_Amt.ShowCalc = True
        Me.uccUnReimb_Pharma_Amt.ShowHelp = True
        Me.uccUnReimb_Pharma_Amt.Size = New System.Drawing.Size(128, 27)
        Me.uccUnReimb_Pharma_Amt.TabIndex = 15

        Me.uccUnReimb_Optical_Amt.BackColor = System.Drawing.Color.Transparent
        Me.uccUnReimb_Optical_Amt.Location = New System.Drawing.Point(598, 69)
        Me.uccUnReimb_Optical_Amt.Name = "uccUnReimb_Optical_Amt"
        Me.uccUnReimb_Optical_Amt.ShowCalc = True
        Me.uccUnReimb_Optical_Amt.ShowHelp = True
        Me.uccUnReimb_Optical_Amt.Size = New System.Drawing.Size(128, 27)
        Me.uccUnReimb_Optical_Amt.TabIndex = 11

        Me.uccUnReimb_Dental_Amt.BackColor = System.Drawing.Color.Transparent
        Me.uccUnReimb_Dental_Amt.Location = New System.Drawing.Point(598, 40)
        Me.uccUnReimb_Dental_Amt.Name = "uccUnReimb_Dental_Amt"
        Me.uccUnReimb_Dental_Amt.ShowCalc = True
        Me.uccUnReimb_Dental_Amt.ShowHelp = True
        Me.uccUnReimb_Dental_Amt.Size = New System.Drawing.Size(128, 27)
        Me.uccUnReimb_Dental_Amt.TabIndex = 7

        Me.uccUnReimb_Med_Amt.BackColor = System.Drawing.Color.Transparent
        Me.uccUnReimb_Med_Amt.Location = New System.Drawing.Point(598, 12)
        Me.uccUnReimb_Med_Amt.Name = "uccUnReimb_Med_Amt"
        Me.uccUnReimb_Med_Amt.ShowCalc = True
        Me.uccUnReimb_Med_Amt.ShowHelp = True
        Me.uccUnReimb_Med_Amt.Size = New System.Drawing.Size(128, 27)
        Me.uccUnReimb_Med_Amt.TabIndex = 3

        Me.uccIns_Other3_Amt.BackColor = System.Drawing.Color.Transparent
        Me.uccIns_Other3_Amt.Location = New System.Drawing.Point(598, 328)
        Me.uccIns_Other3_Amt.Name = "uccIns_Other3_Amt"
        Me.uccIns_Other3_Amt.ShowCalc = True
        Me.uccIns_Other3_Amt.ShowHelp = True
        Me.uccIns_Other3_Amt.Size = New System.Drawing.Size(128, 27)
        Me.uccIns_Other3_Amt.TabIndex = 50

        Me.uccIns_Other2_Amt.BackColor = System.Drawing.Color.Transparent
        Me.uccIns_Other2_Amt.Location = New System.Drawing.Point(598, 298)
        Me.uccIns_Other2_Amt.Name = "uccIns_Other2_Amt"
        Me.uccIns_Other2_Amt.ShowCalc = True
        Me.uccIns_Other2_Amt.ShowHelp = True
        Me.uccIns_Other2_Amt.Size = New System.Drawing.Size(128, 27)
        Me.uccIns_Other2_Amt.TabIndex = 45

        Me.uccIns_Other1_Amt.BackColor = System.Drawing.Color.Transparent
        Me.uccIns_Other1_Amt.Location = New System.Drawing.Point(598, 269)
        Me.uccIns_Other1_Amt.Name = "uccIns_Other1_Amt"
        Me.uccIns_Other1_Amt.ShowCalc = True
        Me.uccIns_Other1_Amt.ShowHelp = True
        Me.uccIns_Other1_Amt.Size = New System.Drawing.Size(128, 27)
        Me.uccIns_Other1_Amt.TabIndex = 40

        Me.uccIns_WorkComp_Amt.BackColor = System.Drawing.Color.Transparent
        Me.uccIns_WorkComp_Amt.Location = New System.Drawing.Point(598, 240)
        Me.uccIns_WorkComp_Amt.Name = "uccIns_WorkComp_Amt"
        Me.uccIns_WorkComp_Amt.ShowCalc = True
        Me.uccIns_WorkComp_Amt.ShowHelp = True
        Me.uccIns_WorkComp_Amt.Size = New System.Drawing.Size(128, 27)
        Me.uccIns_WorkComp_Amt.TabIndex = 35

        Me.uccIns_Disability_Amt.BackColor = System.Drawing.Color.Transparent
        Me.uccIns_Disability_Amt.Location = New System.Drawing.Point(598, 211)
        Me.uccIns_Disability_Amt.Name = "uccIns_Disability_Amt"
        Me.uccIns_Disability_Amt.ShowCalc = True
        Me.uccIns_Disability_Amt.ShowHelp = True
        Me.uccIns_Disability_Amt.Size = New System.Drawing.Size(128, 27)
        Me.uccIns_Disability_Amt.TabIndex = 31

        Me.uccIns_Optical_Amt.BackColor = System.Drawing.Color.Transparent
        Me.uccIns_Optical_Amt.Location = New System.Drawing.Point(598, 183)
        Me.uccIns_Optical_Amt.Name = "uccIns_Optical_Amt"
        Me.uccIns_Optical_Amt.ShowCalc = True
        Me.uccIns_Optical_Amt.ShowHelp = True
        Me.uccIns_Optical_Amt.Size = New System.Drawing.Size(128, 27)
        Me.uccIns_Optical_Amt.TabIndex = 27

        Me.uccIns_Dental_Amt.BackColor = System.Drawing.Color.Transparent
        Me.uccIns_Dental_Amt.Location = New System.Drawing.Point(598, 155)
        Me.uccIns_Dental_Amt.Name = "uccIns_Dental_Amt"
        Me.uccIns_Dental_Amt.ShowCalc = True
        Me.uccIns_Dental_Amt.ShowHelp = True
        Me.uccIns_Dental_Amt.Size = New System.Drawing.Size(128, 27)
        Me.uccIns_Dental_Amt.TabIndex = 23

        Me.uccIns_Med_Amt.BackColor = System.Drawing.Color.Transparent
        Me.uccIns_Med_Amt.Location = New System.Drawing.Point(598, 127)
        Me.uccIns_Med_Amt.Name = "uccIns_Med_Amt"
        Me.uccIns_Med_Amt.ShowCalc = True
        Me.uccIns_Med_Amt.ShowHelp = True
        Me.uccIns_Med_Amt.Size = New System.Drawing.Size(128, 27)
        Me.uccIns_Med_Amt.TabIndex = 19

        Me.uccIns_Umbrella_Amt.BackColor = System.Drawing.Color.Transparent
        Me.uccIns_Umbrella_Amt.Location = New System.Drawing.Point(598, 98)
        Me.uccIns_Umbrella_Amt.Name = "uccIns_Umbrella_Amt"
        Me.uccIns_Umbrella_Amt.ShowCalc = True
        Me.uccIns_Umbrella_Amt.ShowHelp = True
        Me.uccIns_Umbrella_Amt.Size = New System.Drawing.Size(128, 27)
        Me.uccIns_Umbrella_Amt.TabIndex = 15

        Me.uccIns_Fire_Amt.BackColor = System.Drawing.Color.Transparent
        Me.uccIns_Fire_Amt.Location = New System.Drawing.Point(598, 69)
        Me.uccIns_Fire_Amt.Name = "uccIns_Fire_Amt"
        Me.uccIns_Fire_Amt.ShowCalc = True
        Me.uccIns_Fire_Amt.ShowHelp = True
        Me.uccIns_Fire_Amt.Size = New System.Drawing.Size(128, 27)
        Me.uccIns_Fire_Amt.TabIndex = 11

        Me.uccIns_Home_Amt.BackColor = System.Drawing.Color.Transparent
        Me.uccIns_Home_Amt.Location = New System.Drawing.Point(598, 40)
        Me.uccIns_Home_Amt.Name = "uccIns_Home_Amt"
        Me.uccIns_Home_Amt.ShowCalc = True
        Me.uccIns_Home_Amt.ShowHelp = True
        Me.uccIns_Home_Amt.Size = New System.Drawing.Size(128, 27)
        Me.uccIns_Home_Amt.TabIndex = 7

        Me.uccIns_Life_Amt.BackColor = System.Drawing.Color.Transparent
        Me.uccIns_Life_Amt.Location = New System.Drawing.Point(598, 12)
        Me.uccIns_Life_Amt.Name = "uccIns_Life_Amt"
        Me.uccIns_Life_Amt.ShowCalc = True
        Me.uccIns_Life_Amt.ShowHelp = True
        Me.uccIns_Life_Amt.Size = New System.Drawing.Size(128, 27)
        Me.uccIns_Life_Amt.TabIndex = 3

        Me.uccLaundry_Other2_Amt.BackColor = System.Drawing.Color.Transparent
        Me.uccLaundry_Other2_Amt.Location = New System.Drawing.Point(598, 98)
        Me.uccLaundry_Other2_Amt.Name = "uccLaundry_Other2_Amt"
        Me.uccLaundry_Other2_Amt.ShowCalc = True
        Me.uccLaundry_Other2_Amt.ShowHelp = True
        Me.uccLaundry_Other2_Amt.Size = New System.Drawing.Size(128, 27)
        Me.uccLaundry_Other2_Amt.TabIndex = 17

        Me.uccLaundry_Other1_Amt.BackColor = System.Drawing.Color.Transparent
        Me.uccLaundry_Other1_Amt.Location = New System.Drawing.Point(598, 69)
        Me.uccLaundry_Other1_Amt.Name = "uccLaundry_Other1_Amt"
        Me.uccLaundry_Other1_Amt.ShowCalc = True
        Me.uccLaundry_Other1_Amt.ShowHelp = True
        Me.uccLaundry_Other1_Amt.Size = New System.Drawing.Size(128, 27)
        Me.uccLaundry_Other1_Amt.TabIndex = 12

        Me.uccLaundry_DryCleaning_Amt.BackColor = System.Drawing.Color.Transparent
        Me.uccLaundry_DryCleaning_Amt.Location = New System.Drawing.Point(598, 40)
        Me.uccLaundry_DryCleaning_Amt.Name = "uccLaundry_DryCleaning_Amt"
        Me.uccLaundry_DryCleaning_Amt.ShowCalc = True
        Me.uccLaundry_DryCleaning_Amt.ShowHelp = True
        Me.uccLaundry_DryCleaning_Amt.Size = New System.Drawing.Size(128, 27)
        Me.uccLaundry_DryCleaning_Amt.TabIndex = 7

        Me.uccLaundry_Home_Amt.BackColor = System.Drawing.Color.Transparent
        Me.uccLaundry_Home_Amt.Location = New System.Drawing.Point(598, 12)
        Me.uccLaundry_Home_Amt.Name = "uccLaundry_Home_Amt"
        Me.uccLaundry_Home_Amt.ShowCalc = True
        Me.uccLaundry_Home_Amt.ShowHelp = True
        Me.uccLaundry_Home_Amt.Size = New System.Drawing.Size(128, 27)
        Me.uccLaundry_Home_Amt.TabIndex = 3

        Me.uccClothing_Other2_Amt.BackColor = System.Drawing.Color.Transparent
        Me.uccClothing_Other2_Amt.Location = New System.Drawing.Point(598, 127)
        Me.uccClothing_Other2_Amt.Name = "uccClothing_Other2_Amt"
        Me.uccClothing_Other2_Amt.ShowCalc = True
        Me.uccClothing_Other2_Amt.ShowHelp = True
        Me.uccClothing_Other2_Amt.Size = New System.Drawing.Size(128, 27)
        Me.uccClothing_Other2_Amt.TabIndex = 21

        Me.uccClothing_Other1_Amt.BackColor = System.Drawing.Color.Transparent
        Me.uccClothing_Other1_Amt.Location = New System.Drawing.Point(598, 98)
        Me.uccClothing_Other1_Amt.Name = "uccClothing_Other1_Amt"
        Me.uccClothing_Other1_Amt.ShowCalc = True
        Me.uccClothing_Other1_Amt.ShowHelp = True
        Me.uccClothing_Other1_Amt.Size = New System.Drawing.Size(128, 27)
        Me.uccClothing_Other1_Amt.TabIndex = 16

        Me.uccClothing_Children_Amt.BackColor = System.Drawing.Color.Transparent
        Me.uccClothing_Children_Amt.Location = New System.Drawing.Point(598, 69)
        Me.uccClothing_Children_Amt.Name = "uccClothing_Children_Amt"
        Me.uccClothing_Children_Amt.ShowCalc = True
        Me.uccClothing_Children_Amt.ShowHelp = True
        Me.uccClothing_Children_Amt.Size = New System.Drawing.Size(128, 27)
        Me.uccClothing_Children_Amt.TabIndex = 11

        Me.uccClothing_Wife_Amt.BackColor = System.Drawing.Color.Transparent
        Me.uccClothing_Wife_Amt.Location = New System.Drawing.Point(598, 40)
        Me.uccClothing_Wife_Amt.Name = "uccClothing_Wife_Amt"
        Me.uccClothing_Wife_Amt.ShowCalc = True
        Me.uccClothing_Wife_Amt.ShowHelp = True
        Me.uccClothing_Wife_Amt.Size = New System.Drawing.Size(128, 27)
        Me.uccClothing_Wife_Amt.TabIndex = 7

        Me.uccClothing_Husband_Amt.BackColor = System.Drawing.Color.Transparent
        Me.uccClothing_Husband_Amt.Location = New System.Drawing.Point(598, 12)
        Me.uccClothing_Husband_Amt.Name = "uccClothing_Husband_Amt"
        Me.uccClothing_Husband_Amt.ShowCalc = True
        Me.uccClothing_Husband_Amt.ShowHelp = True
        Me.uccClothing_Husband_Amt.Size = New System.Drawing.Size(128, 27)
        Me.uccClothing_Husband_Amt.TabIndex = 3

        Me.uccFood_Other2_Amt.BackColor = System.Drawing.Color.Transparent
        Me.uccFood_Other2_Amt.Location = New System.Drawing.Point(598, 184)
        Me.uccFood_Other2_Amt.Name = "uccFood_Other2_Amt"
        Me.uccFood_Other2_Amt.ShowCalc = True
        Me.uccFood_Other2_Amt.ShowHelp = True
        Me.uccFood_Other2_Amt.Size = New System.Drawing.Size(128, 27)
        Me.uccFood_Other2_Amt.TabIndex = 29

        Me.uccFood_Other1_Amt.BackColor = System.Drawing.Color.Transparent
        Me.uccFood_Other1_Amt.Location = New System.Drawing.Point(598, 155)
        Me.uccFood_Other1_Amt.Name = "uccFood_Other1_Amt"
        Me.uccFood_Other1_Amt.ShowCalc = True
        Me.uccFood_Other1_Amt.ShowHelp = True
        Me.uccFood_Other1_Amt.Size = New System.Drawing.Size(128, 27)
        Me.uccFood_Other1_Amt.TabIndex = 24

        Me.uccFood_HomeEnt_Amt.BackColor = System.Drawing.Color.Transparent
        Me.uccFood_HomeEnt_Amt.Location = New System.Drawing.Point(598, 127)
        Me.uccFood_HomeEnt_Amt.Name = "uccFood_HomeEnt_Amt"
        Me.uccFood_HomeEnt_Amt.ShowCalc = True
        Me.uccFood_HomeEnt_Amt.ShowHelp = True
        Me.uccFood_HomeEnt_Amt.Size = New System.Drawing.Size(128, 27)
        Me.uccFood_HomeEnt_Amt.TabIndex = 19

        Me.uccFood_Liquor_Amt.BackColor = System.Drawing.Color.Transparent
    End Sub

End Class
End Namespace
