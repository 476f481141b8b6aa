Namespace Controls
Partial Class Expense2
    Inherits System.Windows.Forms.UserControl

    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponentPart2()
        Dim Appearance1 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim Appearance2 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()

        '
        'txtMisc_Alimony_Notes
        '
        Me.txtMisc_Alimony_Notes.Name = "txtMisc_Alimony_Notes"
        Me.txtMisc_Alimony_Notes.Size = New System.Drawing.Size(329, 21)
        Me.txtMisc_Alimony_Notes.TabIndex = 57
        '
        'txtMisc_SundaySchool_Notes
        '
        Me.txtMisc_SundaySchool_Notes.Font = New System.Drawing.Font("Courier New", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtMisc_SundaySchool_Notes.Location = New System.Drawing.Point(233, 244)
        Me.txtMisc_SundaySchool_Notes.MaxLength = 40
        Me.txtMisc_SundaySchool_Notes.Name = "txtMisc_SundaySchool_Notes"
        Me.txtMisc_SundaySchool_Notes.Size = New System.Drawing.Size(329, 21)
        Me.txtMisc_SundaySchool_Notes.TabIndex = 33
        '
        'txtMisc_UnionDues_Notes
        '
        Me.txtMisc_UnionDues_Notes.Font = New System.Drawing.Font("Courier New", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtMisc_UnionDues_Notes.Location = New System.Drawing.Point(233, 301)
        Me.txtMisc_UnionDues_Notes.MaxLength = 40
        Me.txtMisc_UnionDues_Notes.Name = "txtMisc_UnionDues_Notes"
        Me.txtMisc_UnionDues_Notes.Size = New System.Drawing.Size(329, 21)
        Me.txtMisc_UnionDues_Notes.TabIndex = 41
        '
        'txtMisc_LoanPmts_Notes
        '
        Me.txtMisc_LoanPmts_Notes.Font = New System.Drawing.Font("Courier New", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtMisc_LoanPmts_Notes.Location = New System.Drawing.Point(233, 446)
        Me.txtMisc_LoanPmts_Notes.MaxLength = 40
        Me.txtMisc_LoanPmts_Notes.Name = "txtMisc_LoanPmts_Notes"
        Me.txtMisc_LoanPmts_Notes.Size = New System.Drawing.Size(329, 21)
        Me.txtMisc_LoanPmts_Notes.TabIndex = 61
        '
        'txtMisc_Transport_Notes
        '
        Me.txtMisc_Transport_Notes.Font = New System.Drawing.Font("Courier New", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtMisc_Transport_Notes.Location = New System.Drawing.Point(233, 330)
        Me.txtMisc_Transport_Notes.MaxLength = 40
        Me.txtMisc_Transport_Notes.Name = "txtMisc_Transport_Notes"
        Me.txtMisc_Transport_Notes.Size = New System.Drawing.Size(329, 21)
        Me.txtMisc_Transport_Notes.TabIndex = 45
        '
        'txtMisc_Contrib_Notes
        '
        Me.txtMisc_Contrib_Notes.Font = New System.Drawing.Font("Courier New", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtMisc_Contrib_Notes.Location = New System.Drawing.Point(233, 186)
        Me.txtMisc_Contrib_Notes.MaxLength = 40
        Me.txtMisc_Contrib_Notes.Name = "txtMisc_Contrib_Notes"
        Me.txtMisc_Contrib_Notes.Size = New System.Drawing.Size(329, 21)
        Me.txtMisc_Contrib_Notes.TabIndex = 25
        '
        'txtMisc_ChildSup_Notes
        '
        Me.txtMisc_ChildSup_Notes.Font = New System.Drawing.Font("Courier New", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtMisc_ChildSup_Notes.Location = New System.Drawing.Point(233, 388)
        Me.txtMisc_ChildSup_Notes.MaxLength = 40
        Me.txtMisc_ChildSup_Notes.Name = "txtMisc_ChildSup_Notes"
        Me.txtMisc_ChildSup_Notes.Size = New System.Drawing.Size(329, 21)
        Me.txtMisc_ChildSup_Notes.TabIndex = 53
        '
        'txtMisc_ReligiousDues_Notes
        '
        Me.txtMisc_ReligiousDues_Notes.Font = New System.Drawing.Font("Courier New", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtMisc_ReligiousDues_Notes.Location = New System.Drawing.Point(233, 215)
        Me.txtMisc_ReligiousDues_Notes.MaxLength = 40
        Me.txtMisc_ReligiousDues_Notes.Name = "txtMisc_ReligiousDues_Notes"
        Me.txtMisc_ReligiousDues_Notes.Size = New System.Drawing.Size(329, 21)
        Me.txtMisc_ReligiousDues_Notes.TabIndex = 29
        '
        'txtMisc_Other3_Notes
        '
        Me.txtMisc_Other3_Notes.Font = New System.Drawing.Font("Courier New", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtMisc_Other3_Notes.Location = New System.Drawing.Point(233, 561)
        Me.txtMisc_Other3_Notes.MaxLength = 40
        Me.txtMisc_Other3_Notes.Name = "txtMisc_Other3_Notes"
        Me.txtMisc_Other3_Notes.Size = New System.Drawing.Size(329, 21)
        Me.txtMisc_Other3_Notes.TabIndex = 77
        '
        'txtMisc_DiaperSvc_Notes
        '
        Me.txtMisc_DiaperSvc_Notes.Font = New System.Drawing.Font("Courier New", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtMisc_DiaperSvc_Notes.Location = New System.Drawing.Point(233, 272)
        Me.txtMisc_DiaperSvc_Notes.MaxLength = 40
        Me.txtMisc_DiaperSvc_Notes.Name = "txtMisc_DiaperSvc_Notes"
        Me.txtMisc_DiaperSvc_Notes.Size = New System.Drawing.Size(329, 21)
        Me.txtMisc_DiaperSvc_Notes.TabIndex = 37
        '
        'txtMisc_Other1_Notes
        '
        Me.txtMisc_Other1_Notes.Font = New System.Drawing.Font("Courier New", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtMisc_Other1_Notes.Location = New System.Drawing.Point(233, 503)
        Me.txtMisc_Other1_Notes.MaxLength = 40
        Me.txtMisc_Other1_Notes.Name = "txtMisc_Other1_Notes"
        Me.txtMisc_Other1_Notes.Size = New System.Drawing.Size(329, 21)
        Me.txtMisc_Other1_Notes.TabIndex = 69
        '
        'txtMisc_Gifts_Notes
        '
        Me.txtMisc_Gifts_Notes.Font = New System.Drawing.Font("Courier New", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtMisc_Gifts_Notes.Location = New System.Drawing.Point(233, 157)
        Me.txtMisc_Gifts_Notes.MaxLength = 40
        Me.txtMisc_Gifts_Notes.Name = "txtMisc_Gifts_Notes"
        Me.txtMisc_Gifts_Notes.Size = New System.Drawing.Size(329, 21)
        Me.txtMisc_Gifts_Notes.TabIndex = 21
        '
        'txtMisc_Allowances_Notes
        '
        Me.txtMisc_Allowances_Notes.Font = New System.Drawing.Font("Courier New", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtMisc_Allowances_Notes.Location = New System.Drawing.Point(233, 128)
        Me.txtMisc_Allowances_Notes.MaxLength = 40
        Me.txtMisc_Allowances_Notes.Name = "txtMisc_Allowances_Notes"
        Me.txtMisc_Allowances_Notes.Size = New System.Drawing.Size(329, 21)
        Me.txtMisc_Allowances_Notes.TabIndex = 17
        '
        'txtMisc_Magazines_Notes
        '
        Me.txtMisc_Magazines_Notes.Font = New System.Drawing.Font("Courier New", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtMisc_Magazines_Notes.Location = New System.Drawing.Point(233, 99)
        Me.txtMisc_Magazines_Notes.MaxLength = 40
        Me.txtMisc_Magazines_Notes.Name = "txtMisc_Magazines_Notes"
        Me.txtMisc_Magazines_Notes.Size = New System.Drawing.Size(329, 21)
        Me.txtMisc_Magazines_Notes.TabIndex = 13
        '
        'txtMisc_Cigarettes_Notes
        '
        Me.txtMisc_Cigarettes_Notes.Font = New System.Drawing.Font("Courier New", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtMisc_Cigarettes_Notes.Location = New System.Drawing.Point(233, 71)
        Me.txtMisc_Cigarettes_Notes.MaxLength = 40
        Me.txtMisc_Cigarettes_Notes.Name = "txtMisc_Cigarettes_Notes"
        Me.txtMisc_Cigarettes_Notes.Size = New System.Drawing.Size(329, 21)
        Me.txtMisc_Cigarettes_Notes.TabIndex = 9
        '
        'txtMisc_Cosmetics_Notes
        '
        Me.txtMisc_Cosmetics_Notes.Font = New System.Drawing.Font("Courier New", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtMisc_Cosmetics_Notes.Location = New System.Drawing.Point(233, 41)
        Me.txtMisc_Cosmetics_Notes.MaxLength = 40
        Me.txtMisc_Cosmetics_Notes.Name = "txtMisc_Cosmetics_Notes"
        Me.txtMisc_Cosmetics_Notes.Size = New System.Drawing.Size(329, 21)
        Me.txtMisc_Cosmetics_Notes.TabIndex = 5
        '
        'Label78
        '
        Me.Label78.AutoSize = True
        Me.Label78.Location = New System.Drawing.Point(28, 477)
        Me.Label78.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label78.Name = "Label78"
        Me.Label78.Size = New System.Drawing.Size(202, 15)
        Me.Label78.TabIndex = 64
        Me.Label78.Text = "Unreimbursed business expenses"
        '
        'txtMisc_Parlour_Notes
        '
        Me.txtMisc_Parlour_Notes.Font = New System.Drawing.Font("Courier New", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtMisc_Parlour_Notes.Location = New System.Drawing.Point(233, 14)
        Me.txtMisc_Parlour_Notes.MaxLength = 40
        Me.txtMisc_Parlour_Notes.Name = "txtMisc_Parlour_Notes"
        Me.txtMisc_Parlour_Notes.Size = New System.Drawing.Size(329, 21)
        Me.txtMisc_Parlour_Notes.TabIndex = 1
        '
        'Label84
        '
        Me.Label84.AutoSize = True
        Me.Label84.Location = New System.Drawing.Point(180, 592)
        Me.Label84.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label84.Name = "Label84"
        Me.Label84.Size = New System.Drawing.Size(50, 15)
        Me.Label84.TabIndex = 80
        Me.Label84.Text = "Other-4"
        '
        'Label74
        '
        Me.Label74.AutoSize = True
        Me.Label74.Location = New System.Drawing.Point(73, 361)
        Me.Label74.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label74.Name = "Label74"
        Me.Label74.Size = New System.Drawing.Size(157, 15)
        Me.Label74.TabIndex = 48
        Me.Label74.Text = "Veterinarian/pet expenses"
        '
        'Label61
        '
        Me.Label61.AutoSize = True
        Me.Label61.Location = New System.Drawing.Point(180, 534)
        Me.Label61.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label61.Name = "Label61"
        Me.Label61.Size = New System.Drawing.Size(50, 15)
        Me.Label61.TabIndex = 72
        Me.Label61.Text = "Other-2"
        '
        'Label77
        '
        Me.Label77.Location = New System.Drawing.Point(33, 413)
        Me.Label77.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label77.Name = "Label77"
        Me.Label77.Size = New System.Drawing.Size(197, 30)
        Me.Label77.TabIndex = 56
        Me.Label77.Text = "Alimony and maintenance payments (prior marriage)"
        Me.Label77.TextAlign = System.Drawing.ContentAlignment.TopRight
        '
        'Label71
        '
        Me.Label71.AutoSize = True
        Me.Label71.Location = New System.Drawing.Point(139, 246)
        Me.Label71.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label71.Name = "Label71"
        Me.Label71.Size = New System.Drawing.Size(91, 15)
        Me.Label71.TabIndex = 32
        Me.Label71.Text = "Sunday School"
        '
        'Label73
        '
        Me.Label73.AutoSize = True
        Me.Label73.Location = New System.Drawing.Point(63, 303)
        Me.Label73.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label73.Name = "Label73"
        Me.Label73.Size = New System.Drawing.Size(167, 15)
        Me.Label73.TabIndex = 40
        Me.Label73.Text = "Union and organization dues"
        '
        'Label76
        '
        Me.Label76.AutoSize = True
        Me.Label76.Location = New System.Drawing.Point(136, 449)
        Me.Label76.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label76.Name = "Label76"
        Me.Label76.Size = New System.Drawing.Size(94, 15)
        Me.Label76.TabIndex = 60
        Me.Label76.Text = "Loan payments"
        '
        'Label69
        '
        Me.Label69.AutoSize = True
        Me.Label69.Location = New System.Drawing.Point(87, 188)
        Me.Label69.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label69.Name = "Label69"
        Me.Label69.Size = New System.Drawing.Size(143, 15)
        Me.Label69.TabIndex = 24
        Me.Label69.Text = "Charitable contributions"
        '
        'Label83
        '
        Me.Label83.AutoSize = True
        Me.Label83.Location = New System.Drawing.Point(180, 563)
        Me.Label83.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label83.Name = "Label83"
        Me.Label83.Size = New System.Drawing.Size(50, 15)
        Me.Label83.TabIndex = 76
        Me.Label83.Text = "Other-3"
        '
        'Label72
        '
        Me.Label72.AutoSize = True
        Me.Label72.Location = New System.Drawing.Point(39, 333)
        Me.Label72.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label72.Name = "Label72"
        Me.Label72.Size = New System.Drawing.Size(191, 15)
        Me.Label72.TabIndex = 44
        Me.Label72.Text = "Commutation and transportation"
        '
        'Label62
        '
        Me.Label62.AutoSize = True
        Me.Label62.Location = New System.Drawing.Point(180, 505)
        Me.Label62.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label62.Name = "Label62"
        Me.Label62.Size = New System.Drawing.Size(50, 15)
        Me.Label62.TabIndex = 68
        Me.Label62.Text = "Other-1"
        '
        'Label75
        '
        Me.Label75.AutoSize = True
        Me.Label75.Location = New System.Drawing.Point(-2, 391)
        Me.Label75.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label75.Name = "Label75"
        Me.Label75.Size = New System.Drawing.Size(234, 15)
        Me.Label75.TabIndex = 52
        Me.Label75.Text = "Child support payments (prior marriage)"
        '
        'Label70
        '
        Me.Label70.AutoSize = True
        Me.Label70.Location = New System.Drawing.Point(67, 218)
        Me.Label70.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label70.Name = "Label70"
        Me.Label70.Size = New System.Drawing.Size(163, 15)
        Me.Label70.TabIndex = 28
        Me.Label70.Text = "Religious organization dues"
        '
        'Label58
        '
        Me.Label58.AutoSize = True
        Me.Label58.Location = New System.Drawing.Point(141, 275)
        Me.Label58.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label58.Name = "Label58"
        Me.Label58.Size = New System.Drawing.Size(89, 15)
        Me.Label58.TabIndex = 36
        Me.Label58.Text = "Diaper service"
        '
        'Label63
        '
        Me.Label63.AutoSize = True
        Me.Label63.Location = New System.Drawing.Point(98, 130)
        Me.Label63.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label63.Name = "Label63"
        Me.Label63.Size = New System.Drawing.Size(132, 15)
        Me.Label63.TabIndex = 16
        Me.Label63.Text = "Children's allowances"
        '
        'Label68
        '
        Me.Label68.AutoSize = True
        Me.Label68.Location = New System.Drawing.Point(197, 160)
        Me.Label68.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label68.Name = "Label68"
        Me.Label68.Size = New System.Drawing.Size(33, 15)
        Me.Label68.TabIndex = 20
        Me.Label68.Text = "Gifts"
        '
        'Fin_Misc_Other4_EN
        '
        Me.Fin_Misc_Other4_EN.Location = New System.Drawing.Point(568, 590)
        Me.Fin_Misc_Other4_EN.Name = "Fin_Misc_Other4_EN"
        Me.Fin_Misc_Other4_EN.Size = New System.Drawing.Size(20, 21)
        Me.Fin_Misc_Other4_EN.TabIndex = 82
        Me.Fin_Misc_Other4_EN.TabStop = False
        Me.Fin_Misc_Other4_EN.UseVisualStyleBackColor = True
        '
        'Fin_Misc_BusExp_EN
        '
        Me.Fin_Misc_BusExp_EN.Location = New System.Drawing.Point(568, 475)
        Me.Fin_Misc_BusExp_EN.Name = "Fin_Misc_BusExp_EN"
        Me.Fin_Misc_BusExp_EN.Size = New System.Drawing.Size(20, 21)
        Me.Fin_Misc_BusExp_EN.TabIndex = 66
        Me.Fin_Misc_BusExp_EN.TabStop = False
        Me.Fin_Misc_BusExp_EN.UseVisualStyleBackColor = True
        '
        'Fin_Misc_Other2_EN
        '
        Me.Fin_Misc_Other2_EN.Location = New System.Drawing.Point(568, 532)
        Me.Fin_Misc_Other2_EN.Name = "Fin_Misc_Other2_EN"
        Me.Fin_Misc_Other2_EN.Size = New System.Drawing.Size(20, 21)
        Me.Fin_Misc_Other2_EN.TabIndex = 74
        Me.Fin_Misc_Other2_EN.TabStop = False
        Me.Fin_Misc_Other2_EN.UseVisualStyleBackColor = True
        '
        'Fin_Misc_PetExp_EN
        '
        Me.Fin_Misc_PetExp_EN.Location = New System.Drawing.Point(568, 359)
        Me.Fin_Misc_PetExp_EN.Name = "Fin_Misc_PetExp_EN"
        Me.Fin_Misc_PetExp_EN.Size = New System.Drawing.Size(20, 21)
        Me.Fin_Misc_PetExp_EN.TabIndex = 50
        Me.Fin_Misc_PetExp_EN.TabStop = False
        Me.Fin_Misc_PetExp_EN.UseVisualStyleBackColor = True
        '
        'Label64
        '
        Me.Label64.AutoSize = True
        Me.Label64.Location = New System.Drawing.Point(42, 102)
        Me.Label64.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label64.Name = "Label64"
        Me.Label64.Size = New System.Drawing.Size(188, 15)
        Me.Label64.TabIndex = 12
        Me.Label64.Text = "Books, magazines, newspapers"
        '
        'Fin_Misc_Alimony_EN
        '
        Me.Fin_Misc_Alimony_EN.Location = New System.Drawing.Point(568, 417)
        Me.Fin_Misc_Alimony_EN.Name = "Fin_Misc_Alimony_EN"
        Me.Fin_Misc_Alimony_EN.Size = New System.Drawing.Size(20, 21)
        Me.Fin_Misc_Alimony_EN.TabIndex = 58
        Me.Fin_Misc_Alimony_EN.TabStop = False
        Me.Fin_Misc_Alimony_EN.UseVisualStyleBackColor = True
        '
        'Fin_Misc_SundaySchool_EN
        '
        Me.Fin_Misc_SundaySchool_EN.Location = New System.Drawing.Point(568, 244)
        Me.Fin_Misc_SundaySchool_EN.Name = "Fin_Misc_SundaySchool_EN"
        Me.Fin_Misc_SundaySchool_EN.Size = New System.Drawing.Size(20, 21)
        Me.Fin_Misc_SundaySchool_EN.TabIndex = 34
        Me.Fin_Misc_SundaySchool_EN.TabStop = False
        Me.Fin_Misc_SundaySchool_EN.UseVisualStyleBackColor = True
        '
        'Fin_Misc_UnionDues_EN
        '
        Me.Fin_Misc_UnionDues_EN.Location = New System.Drawing.Point(568, 301)
        Me.Fin_Misc_UnionDues_EN.Name = "Fin_Misc_UnionDues_EN"
        Me.Fin_Misc_UnionDues_EN.Size = New System.Drawing.Size(20, 21)
        Me.Fin_Misc_UnionDues_EN.TabIndex = 42
        Me.Fin_Misc_UnionDues_EN.TabStop = False
        Me.Fin_Misc_UnionDues_EN.UseVisualStyleBackColor = True
        '
        'Fin_Misc_Other3_EN
        '
        Me.Fin_Misc_Other3_EN.Location = New System.Drawing.Point(568, 561)
        Me.Fin_Misc_Other3_EN.Name = "Fin_Misc_Other3_EN"
        Me.Fin_Misc_Other3_EN.Size = New System.Drawing.Size(20, 21)
        Me.Fin_Misc_Other3_EN.TabIndex = 78
        Me.Fin_Misc_Other3_EN.TabStop = False
        Me.Fin_Misc_Other3_EN.UseVisualStyleBackColor = True
        '
        'Fin_Misc_LoanPmts_EN
        '
        Me.Fin_Misc_LoanPmts_EN.Location = New System.Drawing.Point(568, 446)
        Me.Fin_Misc_LoanPmts_EN.Name = "Fin_Misc_LoanPmts_EN"
        Me.Fin_Misc_LoanPmts_EN.Size = New System.Drawing.Size(20, 21)
        Me.Fin_Misc_LoanPmts_EN.TabIndex = 62
        Me.Fin_Misc_LoanPmts_EN.TabStop = False
        Me.Fin_Misc_LoanPmts_EN.UseVisualStyleBackColor = True
        '
        'Fin_Misc_Other1_EN
        '
        Me.Fin_Misc_Other1_EN.Location = New System.Drawing.Point(568, 503)
        Me.Fin_Misc_Other1_EN.Name = "Fin_Misc_Other1_EN"
        Me.Fin_Misc_Other1_EN.Size = New System.Drawing.Size(20, 21)
        Me.Fin_Misc_Other1_EN.TabIndex = 70
        Me.Fin_Misc_Other1_EN.TabStop = False
        Me.Fin_Misc_Other1_EN.UseVisualStyleBackColor = True
        '
        'Fin_Misc_Transport_EN
        '
        Me.Fin_Misc_Transport_EN.Location = New System.Drawing.Point(568, 330)
        Me.Fin_Misc_Transport_EN.Name = "Fin_Misc_Transport_EN"
        Me.Fin_Misc_Transport_EN.Size = New System.Drawing.Size(20, 21)
        Me.Fin_Misc_Transport_EN.TabIndex = 46
        Me.Fin_Misc_Transport_EN.TabStop = False
        Me.Fin_Misc_Transport_EN.UseVisualStyleBackColor = True
        '
        'Fin_Misc_Contrib_EN
        '
        Me.Fin_Misc_Contrib_EN.Location = New System.Drawing.Point(568, 186)
        Me.Fin_Misc_Contrib_EN.Name = "Fin_Misc_Contrib_EN"
        Me.Fin_Misc_Contrib_EN.Size = New System.Drawing.Size(20, 21)
        Me.Fin_Misc_Contrib_EN.TabIndex = 26
        Me.Fin_Misc_Contrib_EN.TabStop = False
        Me.Fin_Misc_Contrib_EN.UseVisualStyleBackColor = True
        '
        'Fin_Misc_ChildSup_EN
        '
        Me.Fin_Misc_ChildSup_EN.Location = New System.Drawing.Point(568, 388)
        Me.Fin_Misc_ChildSup_EN.Name = "Fin_Misc_ChildSup_EN"
        Me.Fin_Misc_ChildSup_EN.Size = New System.Drawing.Size(20, 21)
        Me.Fin_Misc_ChildSup_EN.TabIndex = 54
        Me.Fin_Misc_ChildSup_EN.TabStop = False
        Me.Fin_Misc_ChildSup_EN.UseVisualStyleBackColor = True
        '
        'Fin_Misc_ReligiousDues_EN
        '
        Me.Fin_Misc_ReligiousDues_EN.Location = New System.Drawing.Point(568, 215)
        Me.Fin_Misc_ReligiousDues_EN.Name = "Fin_Misc_ReligiousDues_EN"
        Me.Fin_Misc_ReligiousDues_EN.Size = New System.Drawing.Size(20, 21)
        Me.Fin_Misc_ReligiousDues_EN.TabIndex = 30
        Me.Fin_Misc_ReligiousDues_EN.TabStop = False
        Me.Fin_Misc_ReligiousDues_EN.UseVisualStyleBackColor = True
        '
        'Fin_Misc_DiaperSvc_EN
        '
        Me.Fin_Misc_DiaperSvc_EN.Location = New System.Drawing.Point(568, 272)
        Me.Fin_Misc_DiaperSvc_EN.Name = "Fin_Misc_DiaperSvc_EN"
        Me.Fin_Misc_DiaperSvc_EN.Size = New System.Drawing.Size(20, 21)
        Me.Fin_Misc_DiaperSvc_EN.TabIndex = 38
        Me.Fin_Misc_DiaperSvc_EN.TabStop = False
        Me.Fin_Misc_DiaperSvc_EN.UseVisualStyleBackColor = True
        '
        'Label65
        '
        Me.Label65.AutoSize = True
        Me.Label65.Location = New System.Drawing.Point(115, 74)
        Me.Label65.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label65.Name = "Label65"
        Me.Label65.Size = New System.Drawing.Size(115, 15)
        Me.Label65.TabIndex = 8
        Me.Label65.Text = "Cigarettes/tobacco"
        '
        'Fin_Misc_Gifts_EN
        '
        Me.Fin_Misc_Gifts_EN.Location = New System.Drawing.Point(568, 157)
        Me.Fin_Misc_Gifts_EN.Name = "Fin_Misc_Gifts_EN"
        Me.Fin_Misc_Gifts_EN.Size = New System.Drawing.Size(20, 21)
        Me.Fin_Misc_Gifts_EN.TabIndex = 22
        Me.Fin_Misc_Gifts_EN.TabStop = False
        Me.Fin_Misc_Gifts_EN.UseVisualStyleBackColor = True
        '
        'Fin_Misc_Allowances_EN
        '
        Me.Fin_Misc_Allowances_EN.Location = New System.Drawing.Point(568, 128)
        Me.Fin_Misc_Allowances_EN.Name = "Fin_Misc_Allowances_EN"
        Me.Fin_Misc_Allowances_EN.Size = New System.Drawing.Size(20, 21)
        Me.Fin_Misc_Allowances_EN.TabIndex = 18
        Me.Fin_Misc_Allowances_EN.TabStop = False
        Me.Fin_Misc_Allowances_EN.UseVisualStyleBackColor = True
        '
        'Fin_Misc_Magazines_EN
        '
        Me.Fin_Misc_Magazines_EN.Location = New System.Drawing.Point(568, 99)
        Me.Fin_Misc_Magazines_EN.Name = "Fin_Misc_Magazines_EN"
        Me.Fin_Misc_Magazines_EN.Size = New System.Drawing.Size(20, 21)
        Me.Fin_Misc_Magazines_EN.TabIndex = 14
        Me.Fin_Misc_Magazines_EN.TabStop = False
        Me.Fin_Misc_Magazines_EN.UseVisualStyleBackColor = True
        '
        'Label66
        '
        Me.Label66.AutoSize = True
        Me.Label66.Location = New System.Drawing.Point(27, 45)
        Me.Label66.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label66.Name = "Label66"
        Me.Label66.Size = New System.Drawing.Size(203, 15)
        Me.Label66.TabIndex = 4
        Me.Label66.Text = "Beauty aids/cosmetics, drug items"
        '
        'Fin_Misc_Cigarettes_EN
        '
        Me.Fin_Misc_Cigarettes_EN.Location = New System.Drawing.Point(568, 71)
        Me.Fin_Misc_Cigarettes_EN.Name = "Fin_Misc_Cigarettes_EN"
        Me.Fin_Misc_Cigarettes_EN.Size = New System.Drawing.Size(20, 21)
        Me.Fin_Misc_Cigarettes_EN.TabIndex = 10
        Me.Fin_Misc_Cigarettes_EN.TabStop = False
        Me.Fin_Misc_Cigarettes_EN.UseVisualStyleBackColor = True
        '
        'Fin_Misc_Cosmetics_EN
        '
        Me.Fin_Misc_Cosmetics_EN.Location = New System.Drawing.Point(568, 42)
        Me.Fin_Misc_Cosmetics_EN.Name = "Fin_Misc_Cosmetics_EN"
        Me.Fin_Misc_Cosmetics_EN.Size = New System.Drawing.Size(20, 21)
        Me.Fin_Misc_Cosmetics_EN.TabIndex = 6
        Me.Fin_Misc_Cosmetics_EN.TabStop = False
        Me.Fin_Misc_Cosmetics_EN.UseVisualStyleBackColor = True
        '
        'Label67
        '
        Me.Label67.AutoSize = True
        Me.Label67.Location = New System.Drawing.Point(106, 17)
        Me.Label67.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label67.Name = "Label67"
        Me.Label67.Size = New System.Drawing.Size(124, 15)
        Me.Label67.TabIndex = 0
        Me.Label67.Text = "Beauty parlor/barber"
        '
        'Fin_Misc_Parlour_EN
        '
        Me.Fin_Misc_Parlour_EN.Location = New System.Drawing.Point(568, 14)
        Me.Fin_Misc_Parlour_EN.Name = "Fin_Misc_Parlour_EN"
        Me.Fin_Misc_Parlour_EN.Size = New System.Drawing.Size(20, 21)
        Me.Fin_Misc_Parlour_EN.TabIndex = 2
        Me.Fin_Misc_Parlour_EN.TabStop = False
        Me.Fin_Misc_Parlour_EN.UseVisualStyleBackColor = True
        '
        'uneOther_Total
        '
        Appearance1.BackColor = System.Drawing.Color.Red
        Appearance1.BackColorDisabled = System.Drawing.Color.Red
        Appearance1.FontData.BoldAsString = "False"
        Appearance1.FontData.Name = "Courier New"
        Appearance1.ForeColorDisabled = System.Drawing.Color.White
        Me.uneOther_Total.Appearance = Appearance1
        Me.uneOther_Total.BackColor = System.Drawing.Color.Red
        Me.uneOther_Total.Enabled = False
        Me.uneOther_Total.Font = New System.Drawing.Font("Courier New", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.uneOther_Total.FormatString = "#,##0;-#,##0"
        Me.uneOther_Total.Location = New System.Drawing.Point(629, 2650)
        Me.uneOther_Total.MaskInput = "-nnn,nnn,nnn"
        Me.uneOther_Total.Name = "uneOther_Total"
        Me.uneOther_Total.Nullable = True
        Me.uneOther_Total.PromptChar = Global.Microsoft.VisualBasic.ChrW(32)
        Me.uneOther_Total.Size = New System.Drawing.Size(80, 23)
        Me.uneOther_Total.SpinButtonAlignment = Infragistics.Win.ButtonAlignment.Left
        Me.uneOther_Total.TabIndex = 28
        Me.uneOther_Total.TabNavigation = Infragistics.Win.UltraWinMaskedEdit.MaskedEditTabNavigation.NextControl
        Me.uneOther_Total.TabStop = False
        Me.uneOther_Total.Value = Nothing
        '
        'uneIncomeTax_Total
        '
        Appearance2.BackColor = System.Drawing.Color.Red
        Appearance2.BackColorDisabled = System.Drawing.Color.Red
        Appearance2.FontData.BoldAsString = "False"
        Appearance2.FontData.Name = "Courier New"
        Appearance2.ForeColorDisabled = System.Drawing.Color.White
        Me.uneIncomeTax_Total.Appearance = Appearance2
        Me.uneIncomeTax_Total.BackColor = System.Drawing.Color.Red
        Me.uneIncomeTax_Total.Enabled = False
        Me.uneIncomeTax_Total.Font = New System.Drawing.Font("Courier New", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.uneIncomeTax_Total.FormatString = "#,##0;-#,##0"
        Me.uneIncomeTax_Total.Location = New System.Drawing.Point(629, 1791)
        Me.uneIncomeTax_Total.MaskInput = "-nnn,nnn,nnn"
        Me.uneIncomeTax_Total.Name = "uneIncomeTax_Total"
        Me.uneIncomeTax_Total.Nullable = True
        Me.uneIncomeTax_Total.PromptChar = Global.Microsoft.VisualBasic.ChrW(32)
        Me.uneIncomeTax_Total.Size = New System.Drawing.Size(80, 23)
        Me.uneIncomeTax_Total.SpinButtonAlignment = Infragistics.Win.ButtonAlignment.Left
        Me.uneIncomeTax_Total.TabIndex = 20
        Me.uneIncomeTax_Total.TabNavigation = Infragistics.Win.UltraWinMaskedEdit.MaskedEditTabNavigation.NextControl
        Me.uneIncomeTax_Total.TabStop = False
        Me.uneIncomeTax_Total.Value = Nothing
        '
        'Label91
        '
        Me.Label91.AutoSize = True
        Me.Label91.Location = New System.Drawing.Point(454, 2652)
        Me.Label91.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label91.Name = "Label91"
        Me.Label91.Size = New System.Drawing.Size(117, 15)
        Me.Label91.TabIndex = 26
        Me.Label91.Text = "Other Monthly Total"
        '
        'Label55
        '
        Me.Label55.AutoSize = True
        Me.Label55.Location = New System.Drawing.Point(406, 1794)
        Me.Label55.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label55.Name = "Label55"
        Me.Label55.Size = New System.Drawing.Size(165, 15)
        Me.Label55.TabIndex = 18
        Me.Label55.Text = "Income Taxes Monthly Total"
        '
        'Fin_Other_Total_EN
        '
        Me.Fin_Other_Total_EN.Location = New System.Drawing.Point(573, 2650)
        Me.Fin_Other_Total_EN.Name = "Fin_Other_Total_EN"
        Me.Fin_Other_Total_EN.Size = New System.Drawing.Size(20, 21)
        Me.Fin_Other_Total_EN.TabIndex = 27
        Me.Fin_Other_Total_EN.TabStop = False
        Me.Fin_Other_Total_EN.UseVisualStyleBackColor = True
        '
        'Fin_IncomeTax_Total_EN
        '
        Me.Fin_IncomeTax_Total_EN.Location = New System.Drawing.Point(573, 1791)
        Me.Fin_IncomeTax_Total_EN.Name = "Fin_IncomeTax_Total_EN"
        Me.Fin_IncomeTax_Total_EN.Size = New System.Drawing.Size(20, 21)
        Me.Fin_IncomeTax_Total_EN.TabIndex = 19
        Me.Fin_IncomeTax_Total_EN.TabStop = False
        Me.Fin_IncomeTax_Total_EN.UseVisualStyleBackColor = True
        '
        'GroupBox6
        '
        Me.GroupBox6.Controls.Add(Me.uccRec_Other3_Amt)
        Me.GroupBox6.Controls.Add(Me.uccRec_SportingGoods_Amt)
        Me.GroupBox6.Controls.Add(Me.uccRec_Other2_Amt)
        Me.GroupBox6.Controls.Add(Me.uccRec_HealthClub_Amt)
        Me.GroupBox6.Controls.Add(Me.uccRec_Other1_Amt)
        Me.GroupBox6.Controls.Add(Me.uccRec_PoolClub_Amt)
        Me.GroupBox6.Controls.Add(Me.uccRec_DiningOut_Amt)
        Me.GroupBox6.Controls.Add(Me.uccRec_TeamSports_Amt)
        Me.GroupBox6.Controls.Add(Me.uccRec_CableTV_Amt)
        Me.GroupBox6.Controls.Add(Me.uccRec_BDayParties_Amt)
        Me.GroupBox6.Controls.Add(Me.uccRec_CDs_Amt)
        Me.GroupBox6.Controls.Add(Me.uccRec_SportsLessons_Amt)
        Me.GroupBox6.Controls.Add(Me.uccRec_VideoRentals_Amt)
        Me.GroupBox6.Controls.Add(Me.uccRec_MusicDanceLessons_Amt)
        Me.GroupBox6.Controls.Add(Me.uccRec_Theatre_Amt)
        Me.GroupBox6.Controls.Add(Me.uccRec_Hobbies_Amt)
        Me.GroupBox6.Controls.Add(Me.uccRec_Movies_Amt)
        Me.GroupBox6.Controls.Add(Me.txtRec_DiningOut_Notes)
        Me.GroupBox6.Controls.Add(Me.uccRec_Vacations_Amt)
        Me.GroupBox6.Controls.Add(Me.txtRec_Other3_Notes)
        Me.GroupBox6.Controls.Add(Me.txtRec_SportingGoods_Notes)
        Me.GroupBox6.Controls.Add(Me.txtRec_TeamSports_Notes)
        Me.GroupBox6.Controls.Add(Me.txtRec_Other2_Notes)
        Me.GroupBox6.Controls.Add(Me.txtRec_HealthClub_Notes)
        Me.GroupBox6.Controls.Add(Me.txtRec_CableTV_Notes)
        Me.GroupBox6.Controls.Add(Me.uccRec_SummerCamp_Amt)
        Me.GroupBox6.Controls.Add(Me.txtRec_BDayParties_Notes)
        Me.GroupBox6.Controls.Add(Me.txtRec_CDs_Notes)
        Me.GroupBox6.Controls.Add(Me.txtRec_Other1_Notes)
        Me.GroupBox6.Controls.Add(Me.txtRec_PoolClub_Notes)
        Me.GroupBox6.Controls.Add(Me.txtRec_SportsLessons_Notes)
        Me.GroupBox6.Controls.Add(Me.txtRec_VideoRentals_Notes)
        Me.GroupBox6.Controls.Add(Me.txtRec_MusicDanceLessons_Notes)
        Me.GroupBox6.Controls.Add(Me.txtRec_Theatre_Notes)
        Me.GroupBox6.Controls.Add(Me.txtRec_Hobbies_Notes)
        Me.GroupBox6.Controls.Add(Me.txtRec_Movies_Notes)
        Me.GroupBox6.Controls.Add(Me.txtRec_Vacations_Notes)
        Me.GroupBox6.Controls.Add(Me.Label50)
        Me.GroupBox6.Controls.Add(Me.Label56)
        Me.GroupBox6.Controls.Add(Me.txtRec_SummerCamp_Notes)
        Me.GroupBox6.Controls.Add(Me.Label51)
        Me.GroupBox6.Controls.Add(Me.Label54)
        Me.GroupBox6.Controls.Add(Me.Label49)
        Me.GroupBox6.Controls.Add(Me.Label40)
        Me.GroupBox6.Controls.Add(Me.Label48)
        Me.GroupBox6.Controls.Add(Me.Label52)
        Me.GroupBox6.Controls.Add(Me.Label39)
        Me.GroupBox6.Controls.Add(Me.Label47)
        Me.GroupBox6.Controls.Add(Me.Label38)
        Me.GroupBox6.Controls.Add(Me.Label41)
        Me.GroupBox6.Controls.Add(Me.Fin_Rec_Other3_EN)
        Me.GroupBox6.Controls.Add(Me.Label42)
        Me.GroupBox6.Controls.Add(Me.Fin_Rec_SportingGoods_EN)
        Me.GroupBox6.Controls.Add(Me.Fin_Rec_Other2_EN)
        Me.GroupBox6.Controls.Add(Me.Fin_Rec_DiningOut_EN)
        Me.GroupBox6.Controls.Add(Me.Fin_Rec_HealthClub_EN)
        Me.GroupBox6.Controls.Add(Me.Label37)
        Me.GroupBox6.Controls.Add(Me.Fin_Rec_TeamSports_EN)
        Me.GroupBox6.Controls.Add(Me.Label43)
        Me.GroupBox6.Controls.Add(Me.Fin_Rec_Other1_EN)
        Me.GroupBox6.Controls.Add(Me.Fin_Rec_CableTV_EN)
        Me.GroupBox6.Controls.Add(Me.Fin_Rec_BDayParties_EN)
        Me.GroupBox6.Controls.Add(Me.Fin_Rec_PoolClub_EN)
        Me.GroupBox6.Controls.Add(Me.Label36)
        Me.GroupBox6.Controls.Add(Me.Fin_Rec_CDs_EN)
        Me.GroupBox6.Controls.Add(Me.Fin_Rec_SportsLessons_EN)
        Me.GroupBox6.Controls.Add(Me.Label44)
        Me.GroupBox6.Controls.Add(Me.Fin_Rec_MusicDanceLessons_EN)
        Me.GroupBox6.Controls.Add(Me.Fin_Rec_VideoRentals_EN)
        Me.GroupBox6.Controls.Add(Me.Fin_Rec_Theatre_EN)
        Me.GroupBox6.Controls.Add(Me.Fin_Rec_Hobbies_EN)
        Me.GroupBox6.Controls.Add(Me.Label45)
        Me.GroupBox6.Controls.Add(Me.Fin_Rec_Movies_EN)
        Me.GroupBox6.Controls.Add(Me.Fin_Rec_Vacations_EN)
        Me.GroupBox6.Controls.Add(Me.Label46)
        Me.GroupBox6.Controls.Add(Me.Fin_Rec_SummerCamp_EN)
        Me.GroupBox6.Location = New System.Drawing.Point(5, 1011)
        Me.GroupBox6.Name = "GroupBox6"
        Me.GroupBox6.Size = New System.Drawing.Size(730, 561)
        Me.GroupBox6.TabIndex = 13
        Me.GroupBox6.TabStop = False
        Me.GroupBox6.Text = "(l) Recreational"
        '
        'txtRec_DiningOut_Notes
        '
        Me.txtRec_DiningOut_Notes.Font = New System.Drawing.Font("Courier New", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtRec_DiningOut_Notes.Location = New System.Drawing.Point(233, 241)
        Me.txtRec_DiningOut_Notes.MaxLength = 40
        Me.txtRec_DiningOut_Notes.Name = "txtRec_DiningOut_Notes"
        Me.txtRec_DiningOut_Notes.Size = New System.Drawing.Size(329, 21)
        Me.txtRec_DiningOut_Notes.TabIndex = 33
        '
        'txtRec_Other3_Notes
        '
        Me.txtRec_Other3_Notes.Font = New System.Drawing.Font("Courier New", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtRec_Other3_Notes.Location = New System.Drawing.Point(233, 531)
        Me.txtRec_Other3_Notes.MaxLength = 40
        Me.txtRec_Other3_Notes.Name = "txtRec_Other3_Notes"
        Me.txtRec_Other3_Notes.Size = New System.Drawing.Size(329, 21)
        Me.txtRec_Other3_Notes.TabIndex = 73
        '
        'txtRec_SportingGoods_Notes
        '
        Me.txtRec_SportingGoods_Notes.Font = New System.Drawing.Font("Courier New", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtRec_SportingGoods_Notes.Location = New System.Drawing.Point(233, 329)
        Me.txtRec_SportingGoods_Notes.MaxLength = 40
        Me.txtRec_SportingGoods_Notes.Name = "txtRec_SportingGoods_Notes"
        Me.txtRec_SportingGoods_Notes.Size = New System.Drawing.Size(329, 21)
        Me.txtRec_SportingGoods_Notes.TabIndex = 45
        '
        'txtRec_TeamSports_Notes
        '
        Me.txtRec_TeamSports_Notes.Font = New System.Drawing.Font("Courier New", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtRec_TeamSports_Notes.Location = New System.Drawing.Point(233, 212)
        Me.txtRec_TeamSports_Notes.MaxLength = 40
        Me.txtRec_TeamSports_Notes.Name = "txtRec_TeamSports_Notes"
        Me.txtRec_TeamSports_Notes.Size = New System.Drawing.Size(329, 21)
        Me.txtRec_TeamSports_Notes.TabIndex = 29
        '
        'txtRec_Other2_Notes
        '
        Me.txtRec_Other2_Notes.Font = New System.Drawing.Font("Courier New", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtRec_Other2_Notes.Location = New System.Drawing.Point(233, 501)
        Me.txtRec_Other2_Notes.MaxLength = 40
        Me.txtRec_Other2_Notes.Name = "txtRec_Other2_Notes"
        Me.txtRec_Other2_Notes.Size = New System.Drawing.Size(329, 21)
        Me.txtRec_Other2_Notes.TabIndex = 69
        '
        'txtRec_HealthClub_Notes
        '
        Me.txtRec_HealthClub_Notes.Font = New System.Drawing.Font("Courier New", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtRec_HealthClub_Notes.Location = New System.Drawing.Point(233, 299)
        Me.txtRec_HealthClub_Notes.MaxLength = 40
        Me.txtRec_HealthClub_Notes.Name = "txtRec_HealthClub_Notes"
        Me.txtRec_HealthClub_Notes.Size = New System.Drawing.Size(329, 21)
        Me.txtRec_HealthClub_Notes.TabIndex = 41
        '
        'txtRec_CableTV_Notes
        '
        Me.txtRec_CableTV_Notes.Font = New System.Drawing.Font("Courier New", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtRec_CableTV_Notes.Location = New System.Drawing.Point(233, 184)
        Me.txtRec_CableTV_Notes.MaxLength = 40
        Me.txtRec_CableTV_Notes.Name = "txtRec_CableTV_Notes"
        Me.txtRec_CableTV_Notes.Size = New System.Drawing.Size(329, 21)
        Me.txtRec_CableTV_Notes.TabIndex = 25
        '
        'txtRec_BDayParties_Notes
        '
        Me.txtRec_BDayParties_Notes.Font = New System.Drawing.Font("Courier New", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtRec_BDayParties_Notes.Location = New System.Drawing.Point(233, 443)
        Me.txtRec_BDayParties_Notes.MaxLength = 40
        Me.txtRec_BDayParties_Notes.Name = "txtRec_BDayParties_Notes"
        Me.txtRec_BDayParties_Notes.Size = New System.Drawing.Size(329, 21)
        Me.txtRec_BDayParties_Notes.TabIndex = 61
        '
        'txtRec_CDs_Notes
        '
        Me.txtRec_CDs_Notes.Font = New System.Drawing.Font("Courier New", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtRec_CDs_Notes.Location = New System.Drawing.Point(233, 156)
        Me.txtRec_CDs_Notes.MaxLength = 40
        Me.txtRec_CDs_Notes.Name = "txtRec_CDs_Notes"
        Me.txtRec_CDs_Notes.Size = New System.Drawing.Size(329, 21)
        Me.txtRec_CDs_Notes.TabIndex = 21
        '
        'txtRec_Other1_Notes
        '
        Me.txtRec_Other1_Notes.Font = New System.Drawing.Font("Courier New", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtRec_Other1_Notes.Location = New System.Drawing.Point(233, 472)
        Me.txtRec_Other1_Notes.MaxLength = 40
        Me.txtRec_Other1_Notes.Name = "txtRec_Other1_Notes"
        Me.txtRec_Other1_Notes.Size = New System.Drawing.Size(329, 21)
        Me.txtRec_Other1_Notes.TabIndex = 65
        '
        'txtRec_PoolClub_Notes
        '
        Me.txtRec_PoolClub_Notes.Font = New System.Drawing.Font("Courier New", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtRec_PoolClub_Notes.Location = New System.Drawing.Point(233, 270)
        Me.txtRec_PoolClub_Notes.MaxLength = 40
        Me.txtRec_PoolClub_Notes.Name = "txtRec_PoolClub_Notes"
        Me.txtRec_PoolClub_Notes.Size = New System.Drawing.Size(329, 21)
        Me.txtRec_PoolClub_Notes.TabIndex = 37
        '
        'txtRec_SportsLessons_Notes
        '
        Me.txtRec_SportsLessons_Notes.Font = New System.Drawing.Font("Courier New", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtRec_SportsLessons_Notes.Location = New System.Drawing.Point(233, 415)
        Me.txtRec_SportsLessons_Notes.MaxLength = 40
        Me.txtRec_SportsLessons_Notes.Name = "txtRec_SportsLessons_Notes"
        Me.txtRec_SportsLessons_Notes.Size = New System.Drawing.Size(329, 21)
        Me.txtRec_SportsLessons_Notes.TabIndex = 57
        '
        'txtRec_VideoRentals_Notes
        '
        Me.txtRec_VideoRentals_Notes.Font = New System.Drawing.Font("Courier New", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtRec_VideoRentals_Notes.Location = New System.Drawing.Point(233, 128)
        Me.txtRec_VideoRentals_Notes.MaxLength = 40
        Me.txtRec_VideoRentals_Notes.Name = "txtRec_VideoRentals_Notes"
        Me.txtRec_VideoRentals_Notes.Size = New System.Drawing.Size(329, 21)
        Me.txtRec_VideoRentals_Notes.TabIndex = 17
        '
        'txtRec_MusicDanceLessons_Notes
        '
        Me.txtRec_MusicDanceLessons_Notes.Font = New System.Drawing.Font("Courier New", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtRec_MusicDanceLessons_Notes.Location = New System.Drawing.Point(233, 386)
        Me.txtRec_MusicDanceLessons_Notes.MaxLength = 40
        Me.txtRec_MusicDanceLessons_Notes.Name = "txtRec_MusicDanceLessons_Notes"
        Me.txtRec_MusicDanceLessons_Notes.Size = New System.Drawing.Size(329, 21)
        Me.txtRec_MusicDanceLessons_Notes.TabIndex = 53
        '
        'txtRec_Theatre_Notes
        '
        Me.txtRec_Theatre_Notes.Font = New System.Drawing.Font("Courier New", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtRec_Theatre_Notes.Location = New System.Drawing.Point(233, 99)
        Me.txtRec_Theatre_Notes.MaxLength = 40
        Me.txtRec_Theatre_Notes.Name = "txtRec_Theatre_Notes"
        Me.txtRec_Theatre_Notes.Size = New System.Drawing.Size(329, 21)
        Me.txtRec_Theatre_Notes.TabIndex = 13
        '
        'txtRec_Hobbies_Notes
        '
        Me.txtRec_Hobbies_Notes.Font = New System.Drawing.Font("Courier New", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtRec_Hobbies_Notes.Location = New System.Drawing.Point(233, 358)
        Me.txtRec_Hobbies_Notes.MaxLength = 40
        Me.txtRec_Hobbies_Notes.Name = "txtRec_Hobbies_Notes"
        Me.txtRec_Hobbies_Notes.Size = New System.Drawing.Size(329, 21)
        Me.txtRec_Hobbies_Notes.TabIndex = 49
        '
        'txtRec_Movies_Notes
        '
        Me.txtRec_Movies_Notes.Font = New System.Drawing.Font("Courier New", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtRec_Movies_Notes.Location = New System.Drawing.Point(233, 71)
        Me.txtRec_Movies_Notes.MaxLength = 40
        Me.txtRec_Movies_Notes.Name = "txtRec_Movies_Notes"
        Me.txtRec_Movies_Notes.Size = New System.Drawing.Size(329, 21)
        Me.txtRec_Movies_Notes.TabIndex = 9
        '
        'txtRec_Vacations_Notes
        '
        Me.txtRec_Vacations_Notes.Font = New System.Drawing.Font("Courier New", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtRec_Vacations_Notes.Location = New System.Drawing.Point(233, 41)
        Me.txtRec_Vacations_Notes.MaxLength = 40
        Me.txtRec_Vacations_Notes.Name = "txtRec_Vacations_Notes"
        Me.txtRec_Vacations_Notes.Size = New System.Drawing.Size(329, 21)
        Me.txtRec_Vacations_Notes.TabIndex = 5
        '
        'Label50
        '
        Me.Label50.AutoSize = True
        Me.Label50.Location = New System.Drawing.Point(167, 244)
        Me.Label50.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label50.Name = "Label50"
        Me.Label50.Size = New System.Drawing.Size(63, 15)
        Me.Label50.TabIndex = 32
        Me.Label50.Text = "Dining out"
        '
        'Label56
        '
        Me.Label56.AutoSize = True
        Me.Label56.Location = New System.Drawing.Point(180, 534)
        Me.Label56.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label56.Name = "Label56"
        Me.Label56.Size = New System.Drawing.Size(50, 15)
        Me.Label56.TabIndex = 72
        Me.Label56.Text = "Other-3"
        '
        'txtRec_SummerCamp_Notes
        '
        Me.txtRec_SummerCamp_Notes.Font = New System.Drawing.Font("Courier New", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtRec_SummerCamp_Notes.Location = New System.Drawing.Point(233, 14)
        Me.txtRec_SummerCamp_Notes.MaxLength = 40
        Me.txtRec_SummerCamp_Notes.Name = "txtRec_SummerCamp_Notes"
        Me.txtRec_SummerCamp_Notes.Size = New System.Drawing.Size(329, 21)
        Me.txtRec_SummerCamp_Notes.TabIndex = 1
        '
        'Label51
        '
        Me.Label51.AutoSize = True
    End Sub

End Class
End Namespace
