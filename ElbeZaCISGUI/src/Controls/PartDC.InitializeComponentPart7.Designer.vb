Namespace Controls
Partial Class PartDC
    Inherits System.Windows.Forms.UserControl

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponentPart7()
        Me.txtDC_Psychiatric_Desc.Location = New System.Drawing.Point(239, 74)
        Me.txtDC_Psychiatric_Desc.Name = "txtDC_Psychiatric_Desc"
        Me.txtDC_Psychiatric_Desc.Size = New System.Drawing.Size(176, 21)
        Me.txtDC_Psychiatric_Desc.TabIndex = 6
        Me.txtDC_Orthodontic_Desc.BackColor = System.Drawing.Color.LightBlue
        Me.txtDC_Orthodontic_Desc.Font = New System.Drawing.Font("Courier New", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtDC_Orthodontic_Desc.Location = New System.Drawing.Point(186, 129)
        Me.txtDC_Orthodontic_Desc.Name = "txtDC_Orthodontic_Desc"
        Me.txtDC_Orthodontic_Desc.Size = New System.Drawing.Size(229, 21)
        Me.txtDC_Orthodontic_Desc.TabIndex = 12
        Me.txtDC_EyeCare_Desc.Font = New System.Drawing.Font("Courier New", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtDC_EyeCare_Desc.Location = New System.Drawing.Point(186, 48)
        Me.txtDC_EyeCare_Desc.Name = "txtDC_EyeCare_Desc"
        Me.txtDC_EyeCare_Desc.Size = New System.Drawing.Size(229, 21)
        Me.txtDC_EyeCare_Desc.TabIndex = 3
        Me.txtDC_Other_Desc.Font = New System.Drawing.Font("Courier New", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtDC_Other_Desc.Location = New System.Drawing.Point(195, 1426)
        Me.txtDC_Other_Desc.Name = "txtDC_Other_Desc"
        Me.txtDC_Other_Desc.Size = New System.Drawing.Size(229, 21)
        Me.txtDC_Other_Desc.TabIndex = 93
        Me.txtDC_Other_Notes.Font = New System.Drawing.Font("Courier New", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtDC_Other_Notes.Location = New System.Drawing.Point(12, 1574)
        Me.txtDC_Other_Notes.Multiline = True
        Me.txtDC_Other_Notes.Name = "txtDC_Other_Notes"
        Me.txtDC_Other_Notes.ScrollBars = System.Windows.Forms.ScrollBars.Vertical
        Me.txtDC_Other_Notes.Size = New System.Drawing.Size(363, 43)
        Me.txtDC_Other_Notes.TabIndex = 108
        Me.txtDC_Other4_Desc.Font = New System.Drawing.Font("Courier New", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtDC_Other4_Desc.Location = New System.Drawing.Point(12, 1537)
        Me.txtDC_Other4_Desc.Name = "txtDC_Other4_Desc"
        Me.txtDC_Other4_Desc.Size = New System.Drawing.Size(412, 21)
        Me.txtDC_Other4_Desc.TabIndex = 105
        Me.txtDC_Other3_Desc.BackColor = System.Drawing.Color.LightBlue
        Me.txtDC_Other3_Desc.Font = New System.Drawing.Font("Courier New", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtDC_Other3_Desc.Location = New System.Drawing.Point(12, 1509)
        Me.txtDC_Other3_Desc.Name = "txtDC_Other3_Desc"
        Me.txtDC_Other3_Desc.Size = New System.Drawing.Size(412, 21)
        Me.txtDC_Other3_Desc.TabIndex = 102
        Me.txtDC_Other2_Desc.Font = New System.Drawing.Font("Courier New", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtDC_Other2_Desc.Location = New System.Drawing.Point(12, 1481)
        Me.txtDC_Other2_Desc.Name = "txtDC_Other2_Desc"
        Me.txtDC_Other2_Desc.Size = New System.Drawing.Size(412, 21)
        Me.txtDC_Other2_Desc.TabIndex = 99
        Me.txtDC_Other1_Desc.BackColor = System.Drawing.Color.LightBlue
        Me.txtDC_Other1_Desc.Font = New System.Drawing.Font("Courier New", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtDC_Other1_Desc.Location = New System.Drawing.Point(12, 1453)
        Me.txtDC_Other1_Desc.Name = "txtDC_Other1_Desc"
        Me.txtDC_Other1_Desc.Size = New System.Drawing.Size(412, 21)
        Me.txtDC_Other1_Desc.TabIndex = 96
        Me.txtDC_ProfessionalExp2_Desc.BackColor = System.Drawing.Color.LightBlue
        Me.txtDC_ProfessionalExp2_Desc.Font = New System.Drawing.Font("Courier New", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtDC_ProfessionalExp2_Desc.Location = New System.Drawing.Point(12, 1396)
        Me.txtDC_ProfessionalExp2_Desc.Name = "txtDC_ProfessionalExp2_Desc"
        Me.txtDC_ProfessionalExp2_Desc.Size = New System.Drawing.Size(412, 21)
        Me.txtDC_ProfessionalExp2_Desc.TabIndex = 90
        Me.txtDC_ProfessionalExp1_Desc.Font = New System.Drawing.Font("Courier New", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtDC_ProfessionalExp1_Desc.Location = New System.Drawing.Point(12, 1369)
        Me.txtDC_ProfessionalExp1_Desc.Name = "txtDC_ProfessionalExp1_Desc"
        Me.txtDC_ProfessionalExp1_Desc.Size = New System.Drawing.Size(412, 21)
        Me.txtDC_ProfessionalExp1_Desc.TabIndex = 87
        Me.Label10.AutoSize = True
        Me.Label10.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label10.Location = New System.Drawing.Point(9, 305)
        Me.Label10.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label10.Name = "Label10"
        Me.Label10.Size = New System.Drawing.Size(89, 15)
        Me.Label10.TabIndex = 42
        Me.Label10.Text = "Domestic Help"
        Me.Label40.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label40.Location = New System.Drawing.Point(9, 1344)
        Me.Label40.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label40.Name = "Label40"
        Me.Label40.Size = New System.Drawing.Size(321, 22)
        Me.Label40.TabIndex = 125
        Me.Label40.Text = "Professional Expenses (other than this proceeding)"
        Me.Label55.AutoSize = True
        Me.Label55.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label55.Location = New System.Drawing.Point(706, 32)
        Me.Label55.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label55.Name = "Label55"
        Me.Label55.Size = New System.Drawing.Size(0, 15)
        Me.Label55.TabIndex = 7
        Me.Label54.AutoSize = True
        Me.Label54.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label54.Location = New System.Drawing.Point(613, 49)
        Me.Label54.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label54.Name = "Label54"
        Me.Label54.Size = New System.Drawing.Size(62, 15)
        Me.Label54.TabIndex = 9
        Me.Label54.Text = "Child(ren)"
        Me.Label52.AutoSize = True
        Me.Label52.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label52.Location = New System.Drawing.Point(581, 32)
        Me.Label52.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label52.Name = "Label52"
        Me.Label52.Size = New System.Drawing.Size(0, 15)
        Me.Label52.TabIndex = 4
        Me.Label53.AutoSize = True
        Me.Label53.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label53.Location = New System.Drawing.Point(604, 33)
        Me.Label53.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label53.Name = "Label53"
        Me.Label53.Size = New System.Drawing.Size(64, 15)
        Me.Label53.TabIndex = 5
        Me.Label53.Text = "Yours and"
        Me.Label50.AutoSize = True
        Me.Label50.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label50.Location = New System.Drawing.Point(478, 49)
        Me.Label50.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label50.Name = "Label50"
        Me.Label50.Size = New System.Drawing.Size(62, 15)
        Me.Label50.TabIndex = 8
        Me.Label50.Text = "Child(ren)"
        Me.Label51.AutoSize = True
        Me.Label51.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label51.Location = New System.Drawing.Point(445, 33)
        Me.Label51.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label51.Name = "Label51"
        Me.Label51.Size = New System.Drawing.Size(103, 15)
        Me.Label51.TabIndex = 2
        Me.Label51.Text = " Family, including"
        Me.Label6.AutoSize = True
        Me.Label6.BackColor = System.Drawing.Color.LightBlue
        Me.Label6.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label6.Location = New System.Drawing.Point(9, 277)
        Me.Label6.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label6.Name = "Label6"
        Me.Label6.Size = New System.Drawing.Size(60, 15)
        Me.Label6.TabIndex = 38
        Me.Label6.Text = "Hair Care"
        Me.Label41.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label41.Location = New System.Drawing.Point(9, 1423)
        Me.Label41.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label41.Name = "Label41"
        Me.Label41.Size = New System.Drawing.Size(127, 21)
        Me.Label41.TabIndex = 132
        Me.Label41.Text = "Other (specify)"
        Me.Label39.BackColor = System.Drawing.Color.LightBlue
        Me.Label39.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label39.Location = New System.Drawing.Point(9, 1316)
        Me.Label39.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label39.Name = "Label39"
        Me.Label39.Size = New System.Drawing.Size(172, 22)
        Me.Label39.TabIndex = 121
        Me.Label39.Text = "Parenting Time Expenses"
        Me.Label35.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label35.Location = New System.Drawing.Point(9, 1114)
        Me.Label35.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label35.Name = "Label35"
        Me.Label35.Size = New System.Drawing.Size(179, 22)
        Me.Label35.TabIndex = 116
        Me.Label35.Text = "Savings/Investment"
        Me.Label25.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label25.Location = New System.Drawing.Point(9, 781)
        Me.Label25.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label25.Name = "Label25"
        Me.Label25.Size = New System.Drawing.Size(160, 22)
        Me.Label25.TabIndex = 83
        Me.Label25.Text = "Entertainment"
        Me.Label34.BackColor = System.Drawing.Color.LightBlue
        Me.Label34.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label34.Location = New System.Drawing.Point(9, 1086)
        Me.Label34.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label34.Name = "Label34"
        Me.Label34.Size = New System.Drawing.Size(179, 22)
        Me.Label34.TabIndex = 112
        Me.Label34.Text = "Life Insurance"
        Me.Label33.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label33.Location = New System.Drawing.Point(9, 1058)
        Me.Label33.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label33.Name = "Label33"
        Me.Label33.Size = New System.Drawing.Size(221, 22)
        Me.Label33.TabIndex = 108
        Me.Label33.Text = "&Tax Reserve (not listed elsewhere)"
        Me.Label24.BackColor = System.Drawing.Color.LightBlue
        Me.Label24.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label24.Location = New System.Drawing.Point(9, 753)
        Me.Label24.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label24.Name = "Label24"
        Me.Label24.Size = New System.Drawing.Size(127, 22)
        Me.Label24.TabIndex = 79
        Me.Label24.Text = "Day Care Expenses"
        Me.Label30.BackColor = System.Drawing.Color.LightBlue
        Me.Label30.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label30.Location = New System.Drawing.Point(9, 918)
        Me.Label30.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label30.Name = "Label30"
        Me.Label30.Size = New System.Drawing.Size(211, 22)
        Me.Label30.TabIndex = 103
        Me.Label30.Text = "Payments to Non-Child Dependents"
        Me.txtDC_NonChildDepPayments_Desc.BackColor = System.Drawing.Color.LightBlue
        Me.txtDC_NonChildDepPayments_Desc.Font = New System.Drawing.Font("Courier New", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtDC_NonChildDepPayments_Desc.Location = New System.Drawing.Point(239, 919)
        Me.txtDC_NonChildDepPayments_Desc.Name = "txtDC_NonChildDepPayments_Desc"
        Me.txtDC_NonChildDepPayments_Desc.Size = New System.Drawing.Size(185, 21)
        Me.txtDC_NonChildDepPayments_Desc.TabIndex = 70
        Me.txtDC_Contributions_Desc.Font = New System.Drawing.Font("Courier New", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtDC_Contributions_Desc.Location = New System.Drawing.Point(195, 890)
        Me.txtDC_Contributions_Desc.Name = "txtDC_Contributions_Desc"
        Me.txtDC_Contributions_Desc.Size = New System.Drawing.Size(229, 21)
        Me.txtDC_Contributions_Desc.TabIndex = 67
        Me.txtDC_Gifts_Desc.BackColor = System.Drawing.Color.LightBlue
        Me.txtDC_Gifts_Desc.Font = New System.Drawing.Font("Courier New", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtDC_Gifts_Desc.Location = New System.Drawing.Point(195, 863)
        Me.txtDC_Gifts_Desc.Name = "txtDC_Gifts_Desc"
        Me.txtDC_Gifts_Desc.Size = New System.Drawing.Size(229, 21)
        Me.txtDC_Gifts_Desc.TabIndex = 64
        Me.txtDC_NewsPapers_Desc.Font = New System.Drawing.Font("Courier New", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtDC_NewsPapers_Desc.Location = New System.Drawing.Point(195, 835)
        Me.txtDC_NewsPapers_Desc.Name = "txtDC_NewsPapers_Desc"
        Me.txtDC_NewsPapers_Desc.Size = New System.Drawing.Size(229, 21)
        Me.txtDC_NewsPapers_Desc.TabIndex = 61
        Me.txtDC_Alcohol_Desc.BackColor = System.Drawing.Color.LightBlue
        Me.txtDC_Alcohol_Desc.Font = New System.Drawing.Font("Courier New", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtDC_Alcohol_Desc.Location = New System.Drawing.Point(195, 808)
        Me.txtDC_Alcohol_Desc.Name = "txtDC_Alcohol_Desc"
        Me.txtDC_Alcohol_Desc.Size = New System.Drawing.Size(229, 21)
        Me.txtDC_Alcohol_Desc.TabIndex = 58
        Me.txtDC_Entertainment_Desc.Font = New System.Drawing.Font("Courier New", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtDC_Entertainment_Desc.Location = New System.Drawing.Point(195, 780)
        Me.txtDC_Entertainment_Desc.Name = "txtDC_Entertainment_Desc"
        Me.txtDC_Entertainment_Desc.Size = New System.Drawing.Size(229, 21)
        Me.txtDC_Entertainment_Desc.TabIndex = 55
        Me.Label29.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label29.Location = New System.Drawing.Point(9, 890)
        Me.Label29.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label29.Name = "Label29"
        Me.Label29.Size = New System.Drawing.Size(321, 22)
        Me.Label29.TabIndex = 99
        Me.Label29.Text = "Contributions"
        Me.Label23.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label23.Location = New System.Drawing.Point(9, 725)
        Me.Label23.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label23.Name = "Label23"
        Me.Label23.Size = New System.Drawing.Size(145, 22)
        Me.Label23.TabIndex = 75
        Me.Label23.Text = "&Babysitting"
        Me.Label28.BackColor = System.Drawing.Color.LightBlue
        Me.Label28.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label28.Location = New System.Drawing.Point(9, 863)
        Me.Label28.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label28.Name = "Label28"
        Me.Label28.Size = New System.Drawing.Size(34, 22)
        Me.Label28.TabIndex = 95
        Me.Label28.Text = "Gifts "
        Me.txtDC_DayCare_Desc.BackColor = System.Drawing.Color.LightBlue
        Me.txtDC_DayCare_Desc.Font = New System.Drawing.Font("Courier New", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtDC_DayCare_Desc.Location = New System.Drawing.Point(195, 752)
        Me.txtDC_DayCare_Desc.Name = "txtDC_DayCare_Desc"
        Me.txtDC_DayCare_Desc.Size = New System.Drawing.Size(229, 21)
        Me.txtDC_DayCare_Desc.TabIndex = 52
        Me.Label27.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label27.Location = New System.Drawing.Point(9, 836)
        Me.Label27.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label27.Name = "Label27"
        Me.Label27.Size = New System.Drawing.Size(321, 22)
        Me.Label27.TabIndex = 91
        Me.Label27.Text = "Newspapers and Periodicals"
        Me.txtDC_Babysitting_Desc.Font = New System.Drawing.Font("Courier New", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtDC_Babysitting_Desc.Location = New System.Drawing.Point(195, 724)
        Me.txtDC_Babysitting_Desc.Name = "txtDC_Babysitting_Desc"
        Me.txtDC_Babysitting_Desc.Size = New System.Drawing.Size(229, 21)
        Me.txtDC_Babysitting_Desc.TabIndex = 49
        Me.txtDC_ChildrenLessons_Desc.BackColor = System.Drawing.Color.LightBlue
        Me.txtDC_ChildrenLessons_Desc.Font = New System.Drawing.Font("Courier New", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtDC_ChildrenLessons_Desc.Location = New System.Drawing.Point(266, 697)
        Me.txtDC_ChildrenLessons_Desc.Name = "txtDC_ChildrenLessons_Desc"
        Me.txtDC_ChildrenLessons_Desc.Size = New System.Drawing.Size(158, 21)
        Me.txtDC_ChildrenLessons_Desc.TabIndex = 46
        Me.txtDC_ParentEdu_Desc.Font = New System.Drawing.Font("Courier New", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtDC_ParentEdu_Desc.Location = New System.Drawing.Point(195, 670)
        Me.txtDC_ParentEdu_Desc.Name = "txtDC_ParentEdu_Desc"
        Me.txtDC_ParentEdu_Desc.Size = New System.Drawing.Size(229, 21)
        Me.txtDC_ParentEdu_Desc.TabIndex = 43
        Me.txtDC_PrivateSchool_Desc.BackColor = System.Drawing.Color.LightBlue
        Me.txtDC_PrivateSchool_Desc.Font = New System.Drawing.Font("Courier New", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtDC_PrivateSchool_Desc.Location = New System.Drawing.Point(195, 643)
        Me.txtDC_PrivateSchool_Desc.Name = "txtDC_PrivateSchool_Desc"
        Me.txtDC_PrivateSchool_Desc.Size = New System.Drawing.Size(229, 21)
        Me.txtDC_PrivateSchool_Desc.TabIndex = 40
        Me.txtDC_Vacation_Desc.Font = New System.Drawing.Font("Courier New", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtDC_Vacation_Desc.Location = New System.Drawing.Point(195, 616)
        Me.txtDC_Vacation_Desc.Name = "txtDC_Vacation_Desc"
        Me.txtDC_Vacation_Desc.Size = New System.Drawing.Size(229, 21)
        Me.txtDC_Vacation_Desc.TabIndex = 37
        Me.Label26.BackColor = System.Drawing.Color.LightBlue
        Me.Label26.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label26.Location = New System.Drawing.Point(9, 808)
        Me.Label26.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label26.Name = "Label26"
        Me.Label26.Size = New System.Drawing.Size(127, 22)
        Me.Label26.TabIndex = 87
        Me.Label26.Text = "Alcohol and Tobacco"
        Me.txtDC_Camps_Desc.BackColor = System.Drawing.Color.LightBlue
        Me.txtDC_Camps_Desc.Font = New System.Drawing.Font("Courier New", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtDC_Camps_Desc.Location = New System.Drawing.Point(195, 589)
        Me.txtDC_Camps_Desc.Name = "txtDC_Camps_Desc"
        Me.txtDC_Camps_Desc.Size = New System.Drawing.Size(229, 21)
        Me.txtDC_Camps_Desc.TabIndex = 34
        Me.Label22.BackColor = System.Drawing.Color.LightBlue
        Me.Label22.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label22.Location = New System.Drawing.Point(9, 697)
        Me.Label22.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label22.Name = "Label22"
        Me.Label22.Size = New System.Drawing.Size(240, 22)
        Me.Label22.TabIndex = 71
        Me.Label22.Text = "Children's Lessons (dancing, music, etc.)"
        Me.Label5.AutoSize = True
        Me.Label5.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label5.Location = New System.Drawing.Point(9, 248)
        Me.Label5.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label5.Name = "Label5"
        Me.Label5.Size = New System.Drawing.Size(202, 15)
        Me.Label5.TabIndex = 34
        Me.Label5.Text = "Dry Cleaning, Commercial Laundry"
        Me.Label21.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label21.Location = New System.Drawing.Point(9, 670)
        Me.Label21.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label21.Name = "Label21"
        Me.Label21.Size = New System.Drawing.Size(172, 22)
        Me.Label21.TabIndex = 67
        Me.Label21.Text = "Parent's Educational Costs"
        Me.txtDC_Sports_Desc.Font = New System.Drawing.Font("Courier New", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtDC_Sports_Desc.Location = New System.Drawing.Point(195, 562)
        Me.txtDC_Sports_Desc.Name = "txtDC_Sports_Desc"
        Me.txtDC_Sports_Desc.Size = New System.Drawing.Size(229, 21)
        Me.txtDC_Sports_Desc.TabIndex = 31
        Me.Label20.BackColor = System.Drawing.Color.LightBlue
        Me.Label20.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label20.Location = New System.Drawing.Point(9, 643)
        Me.Label20.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label20.Name = "Label20"
        Me.Label20.Size = New System.Drawing.Size(193, 22)
        Me.Label20.TabIndex = 63
        Me.Label20.Text = "Children's Private School Costs"
        Me.Label36.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label36.Location = New System.Drawing.Point(9, 616)
        Me.Label36.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label36.Name = "Label36"
        Me.Label36.Size = New System.Drawing.Size(172, 22)
        Me.Label36.TabIndex = 59
        Me.Label36.Text = "Vacations"
        Me.Label19.BackColor = System.Drawing.Color.LightBlue
        Me.Label19.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label19.Location = New System.Drawing.Point(9, 589)
        Me.Label19.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label19.Name = "Label19"
        Me.Label19.Size = New System.Drawing.Size(172, 22)
        Me.Label19.TabIndex = 55
        Me.Label19.Text = "Camps"
        Me.txtDC_Club_Desc.BackColor = System.Drawing.Color.LightBlue
        Me.txtDC_Club_Desc.Font = New System.Drawing.Font("Courier New", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtDC_Club_Desc.Location = New System.Drawing.Point(195, 534)
        Me.txtDC_Club_Desc.Name = "txtDC_Club_Desc"
        Me.txtDC_Club_Desc.Size = New System.Drawing.Size(229, 21)
        Me.txtDC_Club_Desc.TabIndex = 28
        Me.Label37.AutoSize = True
        Me.Label37.BackColor = System.Drawing.Color.LightBlue
        Me.Label37.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label37.Location = New System.Drawing.Point(9, 221)
        Me.Label37.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label37.Name = "Label37"
        Me.Label37.Size = New System.Drawing.Size(53, 15)
        Me.Label37.TabIndex = 30
        Me.Label37.Text = "Clothing"
        Me.Label18.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label18.Location = New System.Drawing.Point(9, 562)
        Me.Label18.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label18.Name = "Label18"
        Me.Label18.Size = New System.Drawing.Size(172, 22)
        Me.Label18.TabIndex = 51
        Me.Label18.Text = "Sports and Hobbies"
        Me.Label4.AutoSize = True
        Me.Label4.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label4.Location = New System.Drawing.Point(9, 192)
        Me.Label4.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(77, 15)
        Me.Label4.TabIndex = 26
        Me.Label4.Text = "Restaurants"
        Me.Label17.BackColor = System.Drawing.Color.LightBlue
        Me.Label17.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label17.Location = New System.Drawing.Point(9, 534)
        Me.Label17.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label17.Name = "Label17"
        Me.Label17.Size = New System.Drawing.Size(172, 22)
        Me.Label17.TabIndex = 47
        Me.Label17.Text = "Club Dues and Memberships"
        Me.txtDC_DomesticHelp_Desc.Font = New System.Drawing.Font("Courier New", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtDC_DomesticHelp_Desc.Location = New System.Drawing.Point(189, 305)
        Me.txtDC_DomesticHelp_Desc.Name = "txtDC_DomesticHelp_Desc"
        Me.txtDC_DomesticHelp_Desc.Size = New System.Drawing.Size(235, 21)
        Me.txtDC_DomesticHelp_Desc.TabIndex = 24
        Me.txtDC_DryCleaning_Desc.Font = New System.Drawing.Font("Courier New", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtDC_DryCleaning_Desc.Location = New System.Drawing.Point(212, 247)
        Me.txtDC_DryCleaning_Desc.Name = "txtDC_DryCleaning_Desc"
        Me.txtDC_DryCleaning_Desc.Size = New System.Drawing.Size(212, 21)
        Me.txtDC_DryCleaning_Desc.TabIndex = 18
        Me.txtDC_Clothing_Desc.BackColor = System.Drawing.Color.LightBlue
        Me.txtDC_Clothing_Desc.Font = New System.Drawing.Font("Courier New", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtDC_Clothing_Desc.Location = New System.Drawing.Point(189, 220)
        Me.txtDC_Clothing_Desc.Name = "txtDC_Clothing_Desc"
        Me.txtDC_Clothing_Desc.Size = New System.Drawing.Size(235, 21)
        Me.txtDC_Clothing_Desc.TabIndex = 15
        Me.Label3.AutoSize = True
        Me.Label3.BackColor = System.Drawing.Color.LightBlue
        Me.Label3.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label3.Location = New System.Drawing.Point(9, 165)
        Me.Label3.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(84, 15)
        Me.Label3.TabIndex = 22
        Me.Label3.Text = "School Lunch"
        Me.txtDC_HairCare_Desc.BackColor = System.Drawing.Color.LightBlue
        Me.txtDC_HairCare_Desc.Font = New System.Drawing.Font("Courier New", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtDC_HairCare_Desc.Location = New System.Drawing.Point(189, 277)
        Me.txtDC_HairCare_Desc.Name = "txtDC_HairCare_Desc"
        Me.txtDC_HairCare_Desc.Size = New System.Drawing.Size(235, 21)
        Me.txtDC_HairCare_Desc.TabIndex = 21
        Me.txtDC_PresDrugs_Desc.BackColor = System.Drawing.Color.LightBlue
        Me.txtDC_PresDrugs_Desc.Font = New System.Drawing.Font("Courier New", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtDC_PresDrugs_Desc.Location = New System.Drawing.Point(189, 111)
        Me.txtDC_PresDrugs_Desc.Name = "txtDC_PresDrugs_Desc"
        Me.txtDC_PresDrugs_Desc.Size = New System.Drawing.Size(235, 21)
        Me.txtDC_PresDrugs_Desc.TabIndex = 3
        Me.txtDC_Restaurants_Desc.Font = New System.Drawing.Font("Courier New", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtDC_Restaurants_Desc.Location = New System.Drawing.Point(189, 192)
        Me.txtDC_Restaurants_Desc.Name = "txtDC_Restaurants_Desc"
        Me.txtDC_Restaurants_Desc.Size = New System.Drawing.Size(235, 21)
        Me.txtDC_Restaurants_Desc.TabIndex = 12
        Me.txtDC_NonPresDrugs_Desc.Font = New System.Drawing.Font("Courier New", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtDC_NonPresDrugs_Desc.Location = New System.Drawing.Point(350, 138)
        Me.txtDC_NonPresDrugs_Desc.Name = "txtDC_NonPresDrugs_Desc"
        Me.txtDC_NonPresDrugs_Desc.Size = New System.Drawing.Size(74, 21)
        Me.txtDC_NonPresDrugs_Desc.TabIndex = 6
        Me.txtDC_Food_Desc.Font = New System.Drawing.Font("Courier New", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtDC_Food_Desc.Location = New System.Drawing.Point(221, 84)
        Me.txtDC_Food_Desc.Name = "txtDC_Food_Desc"
        Me.txtDC_Food_Desc.Size = New System.Drawing.Size(203, 21)
        Me.txtDC_Food_Desc.TabIndex = 0
        Me.txtDC_SchoolLunch_Desc.BackColor = System.Drawing.Color.LightBlue
        Me.txtDC_SchoolLunch_Desc.Font = New System.Drawing.Font("Courier New", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtDC_SchoolLunch_Desc.Location = New System.Drawing.Point(189, 165)
        Me.txtDC_SchoolLunch_Desc.Name = "txtDC_SchoolLunch_Desc"
        Me.txtDC_SchoolLunch_Desc.Size = New System.Drawing.Size(235, 21)
        Me.txtDC_SchoolLunch_Desc.TabIndex = 9
        Me.Label2.AutoSize = True
        Me.Label2.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label2.Location = New System.Drawing.Point(9, 138)
        Me.Label2.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(340, 15)
        Me.Label2.TabIndex = 18
        Me.Label2.Text = "Non-prescription drugs, cosmetics, toiletries and sundries "
        Me.Label8.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label8.Location = New System.Drawing.Point(598, 17)
        Me.Label8.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label8.Name = "Label8"
        Me.Label8.Size = New System.Drawing.Size(110, 16)
        Me.Label8.TabIndex = 1
        Me.Label8.Text = "Current Life Style"
        Me.Label1.AutoSize = True
        Me.Label1.BackColor = System.Drawing.Color.LightBlue
        Me.Label1.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label1.Location = New System.Drawing.Point(9, 111)
        Me.Label1.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(114, 15)
        Me.Label1.TabIndex = 14
        Me.Label1.Text = "Prescription Drugs"
        Me.Label7.AutoSize = True
        Me.Label7.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label7.Location = New System.Drawing.Point(453, 17)
        Me.Label7.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label7.Name = "Label7"
        Me.Label7.Size = New System.Drawing.Size(90, 15)
        Me.Label7.TabIndex = 0
        Me.Label7.Text = "Joint Life Style"
        Me.Label9.AutoSize = True
        Me.Label9.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label9.Location = New System.Drawing.Point(9, 84)
        Me.Label9.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label9.Name = "Label9"
        Me.Label9.Size = New System.Drawing.Size(211, 15)
        Me.Label9.TabIndex = 10
        Me.Label9.Text = "Food at Home && Household Supplies"
        Me.lblNotes.AutoSize = True
        Me.lblNotes.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblNotes.Location = New System.Drawing.Point(4, 1882)
        Me.lblNotes.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.lblNotes.Name = "lblNotes"
        Me.lblNotes.Size = New System.Drawing.Size(328, 15)
        Me.lblNotes.TabIndex = 3
        Me.lblNotes.Text = "Notes (for internal use only - will not be printed with CIS) :"
        Me.lblNotes.TextAlign = System.Drawing.ContentAlignment.TopCenter
        Me.txtNotes.Font = New System.Drawing.Font("Courier New", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtNotes.Location = New System.Drawing.Point(6, 1900)
        Me.txtNotes.Multiline = True
        Me.txtNotes.Name = "txtNotes"
        Me.txtNotes.ScrollBars = System.Windows.Forms.ScrollBars.Vertical
        Me.txtNotes.Size = New System.Drawing.Size(750, 78)
        Me.txtNotes.TabIndex = 4
        Me.AutoScaleDimensions = New System.Drawing.SizeF(96.0!, 96.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Dpi
        Me.AutoScroll = True
        Me.BackColor = System.Drawing.Color.Transparent
        Me.Controls.Add(Me.lblNotes)
        Me.Controls.Add(Me.txtNotes)
        Me.Controls.Add(Me.grpScheduleC)
        Me.Name = "PartDC"
        Me.Size = New System.Drawing.Size(1110, 1985)
        Me.grpScheduleC.ResumeLayout(False)
        Me.grpScheduleC.PerformLayout()
        Me.grpHE3.ResumeLayout(False)
        Me.grpHE3.PerformLayout()
        CType(Me.uneGrandTotal_Child, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.uneGrandTotal_F, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.uneGrandTotal_M, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.uneSummary_DC_Child, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.uneSummary_DC_F, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.uneSummary_DC_M, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.uneSummary_DB_Child, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.uneSummary_DB_F, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.uneSummary_DB_M, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.uneSummary_DA_Child, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.uneSummary_DA_F, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.uneDC_DebtService_Child, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.uneSummary_DA_M, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.uneDC_DebtService_F, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.uneDC_DebtService_M, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.uneDC_Total_Child, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.uneDC_Total_F, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.uneDC_Total_M, System.ComponentModel.ISupportInitialize).EndInit()
        Me.grpCombinedTotal.ResumeLayout(False)
        Me.grpCombinedTotal.PerformLayout()
        CType(Me.uneGrandTotal_C, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.uneGrandTotal_J, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.uneSummary_DC_C, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.uneSummary_DC_J, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.uneSummary_DB_C, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.uneSummary_DB_J, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.uneSummary_DA_C, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.uneSummary_DA_J, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.uneSummaryNumChildren_C, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.uneSummaryNumChildren_J, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.uneDC_Total_C, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.uneDC_Total_J, System.ComponentModel.ISupportInitialize).EndInit()
        Me.grpDebtService.ResumeLayout(False)
        Me.grpDebtService.PerformLayout()
        CType(Me.uneDC_DebtService_C, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.uneDC_DebtService_J, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.uneNumChildren_C, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.uneNumChildren_J, System.ComponentModel.ISupportInitialize).EndInit()
        Me.grpPriorSupportObligation.ResumeLayout(False)
        Me.grpPriorSupportObligation.PerformLayout()
        Me.grpUnreimbursedOnly.ResumeLayout(False)
        Me.grpUnreimbursedOnly.PerformLayout()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub

End Class
End Namespace
