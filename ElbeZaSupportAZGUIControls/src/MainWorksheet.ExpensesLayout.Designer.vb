Partial Class MainWorksheet
    Inherits System.Windows.Forms.UserControl

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponentPart3()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(MainWorksheet))
        Dim Appearance71 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim Appearance82 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim Appearance76 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim Appearance75 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim Appearance79 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim Appearance83 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim Appearance84 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim Appearance89 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim Appearance85 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim Appearance86 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim Appearance90 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim Appearance91 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim Appearance96 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim Appearance68 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim Appearance94 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim Appearance95 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim Appearance7 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Me.uneExtraordinaryChildExp_Com.SpinButtonAlignment = Infragistics.Win.ButtonAlignment.Left
        Me.uneExtraordinaryChildExp_Com.TabIndex = 10
        Me.uneExtraordinaryChildExp_Com.TabNavigation = Infragistics.Win.UltraWinMaskedEdit.MaskedEditTabNavigation.NextControl
        Me.uneExtraordinaryChildExp_Com.Value = Nothing
        Appearance71.BackColor = System.Drawing.Color.Red
        Appearance71.BackColorDisabled = System.Drawing.Color.Red
        Appearance71.FontData.BoldAsString = "False"
        Appearance71.FontData.Name = "Courier New"
        Appearance71.ForeColorDisabled = System.Drawing.Color.White
        Me.uneEdu_Exp_Com.Appearance = Appearance71
        Me.uneEdu_Exp_Com.BackColor = System.Drawing.Color.Red
        Me.uneEdu_Exp_Com.Enabled = False
        Me.uneEdu_Exp_Com.Font = New System.Drawing.Font("Courier New", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.uneEdu_Exp_Com.FormatString = "#,##0;-#,##0"
        Me.uneEdu_Exp_Com.Location = New System.Drawing.Point(668, 79)
        Me.uneEdu_Exp_Com.MaskInput = "-nnn,nnn,nnn"
        Me.uneEdu_Exp_Com.Name = "uneEdu_Exp_Com"
        Me.uneEdu_Exp_Com.Nullable = True
        Me.uneEdu_Exp_Com.PromptChar = Global.Microsoft.VisualBasic.ChrW(32)
        Me.uneEdu_Exp_Com.Size = New System.Drawing.Size(80, 23)
        Me.uneEdu_Exp_Com.SpinButtonAlignment = Infragistics.Win.ButtonAlignment.Left
        Me.uneEdu_Exp_Com.TabIndex = 10
        Me.uneEdu_Exp_Com.TabNavigation = Infragistics.Win.UltraWinMaskedEdit.MaskedEditTabNavigation.NextControl
        Me.uneEdu_Exp_Com.Value = Nothing
        Appearance82.BackColor = System.Drawing.Color.Red
        Appearance82.BackColorDisabled = System.Drawing.Color.Red
        Appearance82.FontData.BoldAsString = "False"
        Appearance82.FontData.Name = "Courier New"
        Appearance82.ForeColorDisabled = System.Drawing.Color.White
        Me.uneNetChildCareCost_Com.Appearance = Appearance82
        Me.uneNetChildCareCost_Com.BackColor = System.Drawing.Color.Red
        Me.uneNetChildCareCost_Com.Enabled = False
        Me.uneNetChildCareCost_Com.Font = New System.Drawing.Font("Courier New", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.uneNetChildCareCost_Com.FormatString = "#,##0;-#,##0"
        Me.uneNetChildCareCost_Com.Location = New System.Drawing.Point(668, 52)
        Me.uneNetChildCareCost_Com.MaskInput = "-nnn,nnn,nnn"
        Me.uneNetChildCareCost_Com.Name = "uneNetChildCareCost_Com"
        Me.uneNetChildCareCost_Com.Nullable = True
        Me.uneNetChildCareCost_Com.PromptChar = Global.Microsoft.VisualBasic.ChrW(32)
        Me.uneNetChildCareCost_Com.Size = New System.Drawing.Size(80, 23)
        Me.uneNetChildCareCost_Com.SpinButtonAlignment = Infragistics.Win.ButtonAlignment.Left
        Me.uneNetChildCareCost_Com.TabIndex = 10
        Me.uneNetChildCareCost_Com.TabNavigation = Infragistics.Win.UltraWinMaskedEdit.MaskedEditTabNavigation.NextControl
        Me.uneNetChildCareCost_Com.Value = Nothing
        Appearance76.BackColor = System.Drawing.Color.Red
        Appearance76.BackColorDisabled = System.Drawing.Color.Red
        Appearance76.FontData.BoldAsString = "False"
        Appearance76.FontData.Name = "Courier New"
        Appearance76.ForeColorDisabled = System.Drawing.Color.White
        Me.uneMedicalSupport_Com.Appearance = Appearance76
        Me.uneMedicalSupport_Com.BackColor = System.Drawing.Color.Red
        Me.uneMedicalSupport_Com.Enabled = False
        Me.uneMedicalSupport_Com.Font = New System.Drawing.Font("Courier New", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.uneMedicalSupport_Com.FormatString = "#,##0;-#,##0"
        Me.uneMedicalSupport_Com.Location = New System.Drawing.Point(668, 25)
        Me.uneMedicalSupport_Com.MaskInput = "-nnn,nnn,nnn"
        Me.uneMedicalSupport_Com.Name = "uneMedicalSupport_Com"
        Me.uneMedicalSupport_Com.Nullable = True
        Me.uneMedicalSupport_Com.PromptChar = Global.Microsoft.VisualBasic.ChrW(32)
        Me.uneMedicalSupport_Com.Size = New System.Drawing.Size(80, 23)
        Me.uneMedicalSupport_Com.SpinButtonAlignment = Infragistics.Win.ButtonAlignment.Left
        Me.uneMedicalSupport_Com.TabIndex = 10
        Me.uneMedicalSupport_Com.TabNavigation = Infragistics.Win.UltraWinMaskedEdit.MaskedEditTabNavigation.NextControl
        Me.uneMedicalSupport_Com.Value = Nothing
        Appearance75.BackColor = System.Drawing.Color.Red
        Appearance75.BackColorDisabled = System.Drawing.Color.Red
        Appearance75.FontData.BoldAsString = "False"
        Appearance75.FontData.Name = "Courier New"
        Appearance75.ForeColorDisabled = System.Drawing.Color.White
        Me.uneTotalExpenses_Com.Appearance = Appearance75
        Me.uneTotalExpenses_Com.BackColor = System.Drawing.Color.Red
        Me.uneTotalExpenses_Com.Enabled = False
        Me.uneTotalExpenses_Com.Font = New System.Drawing.Font("Courier New", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.uneTotalExpenses_Com.FormatString = "#,##0;-#,##0"
        Me.uneTotalExpenses_Com.Location = New System.Drawing.Point(667, 164)
        Me.uneTotalExpenses_Com.MaskInput = "-nnn,nnn,nnn"
        Me.uneTotalExpenses_Com.Name = "uneTotalExpenses_Com"
        Me.uneTotalExpenses_Com.Nullable = True
        Me.uneTotalExpenses_Com.PromptChar = Global.Microsoft.VisualBasic.ChrW(32)
        Me.uneTotalExpenses_Com.Size = New System.Drawing.Size(80, 23)
        Me.uneTotalExpenses_Com.SpinButtonAlignment = Infragistics.Win.ButtonAlignment.Left
        Me.uneTotalExpenses_Com.TabIndex = 3
        Me.uneTotalExpenses_Com.TabNavigation = Infragistics.Win.UltraWinMaskedEdit.MaskedEditTabNavigation.NextControl
        Me.uneTotalExpenses_Com.Value = Nothing
        '
        'Label3
        '
        Me.Label3.AutoSize = True
        Me.Label3.Location = New System.Drawing.Point(10, 10)
        Me.Label3.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(0, 15)
        Me.Label3.TabIndex = 2
        '
        'Label14
        '
        Me.Label14.AutoSize = True
        Me.Label14.Location = New System.Drawing.Point(5, 3)
        Me.Label14.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label14.Name = "Label14"
        Me.Label14.Size = New System.Drawing.Size(209, 18)
        Me.Label14.TabIndex = 0
        Me.Label14.Text = "Additional Child-Related Expenses"
        Me.Label14.UseCompatibleTextRendering = True
        '
        'Label25
        '
        Me.Label25.AutoSize = True
        Me.Label25.Location = New System.Drawing.Point(5, 168)
        Me.Label25.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label25.Name = "Label25"
        Me.Label25.Size = New System.Drawing.Size(353, 15)
        Me.Label25.TabIndex = 0
        Me.Label25.Text = "4. Total Additional Child-Related Expenses (4a+4b+4c+4d+4e)"
        '
        'Label11
        '
        Me.Label11.AutoSize = True
        Me.Label11.Location = New System.Drawing.Point(29, 139)
        Me.Label11.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label11.Name = "Label11"
        Me.Label11.Size = New System.Drawing.Size(333, 15)
        Me.Label11.TabIndex = 0
        Me.Label11.Text = "4e. Teen Child(ren) Adjustment (10% for basic support for "
        '
        'Label19
        '
        Me.Label19.AutoSize = True
        Me.Label19.Location = New System.Drawing.Point(29, 111)
        Me.Label19.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label19.Name = "Label19"
        Me.Label19.Size = New System.Drawing.Size(194, 15)
        Me.Label19.TabIndex = 0
        Me.Label19.Text = "4d. Extraordinary Child Expenses"
        '
        'Label18
        '
        Me.Label18.AutoSize = True
        Me.Label18.Location = New System.Drawing.Point(29, 84)
        Me.Label18.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label18.Name = "Label18"
        Me.Label18.Size = New System.Drawing.Size(142, 15)
        Me.Label18.TabIndex = 0
        Me.Label18.Text = "4c. Education Expenses"
        '
        'Label13
        '
        Me.Label13.AutoSize = True
        Me.Label13.Location = New System.Drawing.Point(29, 57)
        Me.Label13.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label13.Name = "Label13"
        Me.Label13.Size = New System.Drawing.Size(139, 15)
        Me.Label13.TabIndex = 0
        Me.Label13.Text = "4b. Net Childcare Costs"
        '
        'Label16
        '
        Me.Label16.AutoSize = True
        Me.Label16.Location = New System.Drawing.Point(29, 30)
        Me.Label16.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label16.Name = "Label16"
        Me.Label16.Size = New System.Drawing.Size(196, 15)
        Me.Label16.TabIndex = 0
        Me.Label16.Text = "4a. Medical/Dental/Vision Support"
        '
        'Panel20
        '
        Me.Panel20.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Panel20.Controls.Add(Me.PictureBox2)
        Me.Panel20.Controls.Add(Me.btnChildCareExpAdj1)
        Me.Panel20.Controls.Add(Me.Label58)
        Me.Panel20.Controls.Add(Me.Label33)
        Me.Panel20.Controls.Add(Me.Label34)
        Me.Panel20.Controls.Add(Me.Label35)
        Me.Panel20.Controls.Add(Me.Label22)
        Me.Panel20.Controls.Add(Me.Label26)
        Me.Panel20.Controls.Add(Me.Label41)
        Me.Panel20.Controls.Add(Me.uneExtradChildExp_F)
        Me.Panel20.Controls.Add(Me.uneNetChildCareCost_F)
        Me.Panel20.Controls.Add(Me.uneExtradChildExp_M)
        Me.Panel20.Controls.Add(Me.uneNetChildCareCost_M)
        Me.Panel20.Controls.Add(Me.uneEduExpenses_F)
        Me.Panel20.Controls.Add(Me.uneEduExpenses_M)
        Me.Panel20.Controls.Add(Me.uneMed_De_Ve_F)
        Me.Panel20.Controls.Add(Me.uneMed_De_Ve_M)
        Me.Panel20.Location = New System.Drawing.Point(3, 909)
        Me.Panel20.Name = "Panel20"
        Me.Panel20.Size = New System.Drawing.Size(777, 136)
        Me.Panel20.TabIndex = 9
        '
        'PictureBox2
        '
        Me.PictureBox2.Image = CType(resources.GetObject("PictureBox2.Image"), System.Drawing.Image)
        Me.PictureBox2.Location = New System.Drawing.Point(218, 58)
        Me.PictureBox2.Name = "PictureBox2"
        Me.PictureBox2.Size = New System.Drawing.Size(16, 18)
        Me.PictureBox2.TabIndex = 25
        Me.PictureBox2.TabStop = False
        '
        'btnChildCareExpAdj1
        '
        Me.btnChildCareExpAdj1.BackColor = System.Drawing.Color.LightSkyBlue
        Me.btnChildCareExpAdj1.Font = New System.Drawing.Font("Arial", 9.0!, CType((System.Drawing.FontStyle.Bold Or System.Drawing.FontStyle.Italic), System.Drawing.FontStyle), System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnChildCareExpAdj1.Location = New System.Drawing.Point(243, 28)
        Me.btnChildCareExpAdj1.Name = "btnChildCareExpAdj1"
        Me.btnChildCareExpAdj1.Size = New System.Drawing.Size(50, 23)
        Me.btnChildCareExpAdj1.TabIndex = 7
        Me.btnChildCareExpAdj1.Text = "WKS"
        Me.btnChildCareExpAdj1.UseVisualStyleBackColor = False
        '
        'Label58
        '
        Me.Label58.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label58.Location = New System.Drawing.Point(239, 58)
        Me.Label58.Name = "Label58"
        Me.Label58.Size = New System.Drawing.Size(133, 49)
        Me.Label58.TabIndex = 24
        Me.Label58.Text = "Use  ""WKS"" to enter amounts for Line 7a to 7d."
        '
        'Label33
        '
        Me.Label33.AutoSize = True
        Me.Label33.Location = New System.Drawing.Point(24, 108)
        Me.Label33.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label33.Name = "Label33"
        Me.Label33.Size = New System.Drawing.Size(194, 15)
        Me.Label33.TabIndex = 6
        Me.Label33.Text = "7d. Extraordinary Child Expenses"
        '
        'Label34
        '
        Me.Label34.AutoSize = True
        Me.Label34.Location = New System.Drawing.Point(24, 81)
        Me.Label34.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label34.Name = "Label34"
        Me.Label34.Size = New System.Drawing.Size(170, 15)
        Me.Label34.TabIndex = 5
        Me.Label34.Text = "7c. Education Expenses Paid"
        '
        'Label35
        '
        Me.Label35.AutoSize = True
        Me.Label35.Location = New System.Drawing.Point(24, 54)
        Me.Label35.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label35.Name = "Label35"
        Me.Label35.Size = New System.Drawing.Size(139, 15)
        Me.Label35.TabIndex = 4
        Me.Label35.Text = "7b. Net Childcare Costs"
        '
        'Label22
        '
        Me.Label22.AutoSize = True
        Me.Label22.Location = New System.Drawing.Point(24, 30)
        Me.Label22.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label22.Name = "Label22"
        Me.Label22.Size = New System.Drawing.Size(196, 15)
        Me.Label22.TabIndex = 3
        Me.Label22.Text = "7a. Medical/Dental/Vision Support"
        '
        'Label26
        '
        Me.Label26.AutoSize = True
        Me.Label26.Location = New System.Drawing.Point(10, 10)
        Me.Label26.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label26.Name = "Label26"
        Me.Label26.Size = New System.Drawing.Size(0, 15)
        Me.Label26.TabIndex = 0
        '
        'Label41
        '
        Me.Label41.AutoSize = True
        Me.Label41.Location = New System.Drawing.Point(5, 6)
        Me.Label41.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label41.Name = "Label41"
        Me.Label41.Size = New System.Drawing.Size(180, 15)
        Me.Label41.TabIndex = 0
        Me.Label41.Text = "7. Less Each Parent’s Cost For"
        '
        'uneExtradChildExp_F
        '
        Appearance79.BackColor = System.Drawing.Color.Red
        Appearance79.BackColorDisabled = System.Drawing.Color.Red
        Appearance79.FontData.BoldAsString = "False"
        Appearance79.FontData.Name = "Courier New"
        Appearance79.ForeColorDisabled = System.Drawing.Color.White
        Me.uneExtradChildExp_F.Appearance = Appearance79
        Me.uneExtradChildExp_F.BackColor = System.Drawing.Color.Red
        Me.uneExtradChildExp_F.Enabled = False
        Me.uneExtradChildExp_F.Font = New System.Drawing.Font("Courier New", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.uneExtradChildExp_F.FormatString = "#,##0;-#,##0"
        Me.uneExtradChildExp_F.Location = New System.Drawing.Point(389, 104)
        Me.uneExtradChildExp_F.MaskInput = "-nnn,nnn,nnn"
        Me.uneExtradChildExp_F.Name = "uneExtradChildExp_F"
        Me.uneExtradChildExp_F.Nullable = True
        Me.uneExtradChildExp_F.PromptChar = Global.Microsoft.VisualBasic.ChrW(32)
        Me.uneExtradChildExp_F.Size = New System.Drawing.Size(80, 23)
        Me.uneExtradChildExp_F.SpinButtonAlignment = Infragistics.Win.ButtonAlignment.Left
        Me.uneExtradChildExp_F.TabIndex = 1
        Me.uneExtradChildExp_F.TabNavigation = Infragistics.Win.UltraWinMaskedEdit.MaskedEditTabNavigation.NextControl
        Me.uneExtradChildExp_F.Value = Nothing
        '
        'uneNetChildCareCost_F
        '
        Appearance83.BackColor = System.Drawing.Color.Red
        Appearance83.BackColorDisabled = System.Drawing.Color.Red
        Appearance83.FontData.BoldAsString = "False"
        Appearance83.FontData.Name = "Courier New"
        Appearance83.ForeColorDisabled = System.Drawing.Color.White
        Me.uneNetChildCareCost_F.Appearance = Appearance83
        Me.uneNetChildCareCost_F.BackColor = System.Drawing.Color.Red
        Me.uneNetChildCareCost_F.Enabled = False
        Me.uneNetChildCareCost_F.Font = New System.Drawing.Font("Courier New", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.uneNetChildCareCost_F.FormatString = "#,##0;-#,##0"
        Me.uneNetChildCareCost_F.Location = New System.Drawing.Point(389, 47)
        Me.uneNetChildCareCost_F.MaskInput = "-nnn,nnn,nnn"
        Me.uneNetChildCareCost_F.Name = "uneNetChildCareCost_F"
        Me.uneNetChildCareCost_F.Nullable = True
        Me.uneNetChildCareCost_F.PromptChar = Global.Microsoft.VisualBasic.ChrW(32)
        Me.uneNetChildCareCost_F.Size = New System.Drawing.Size(80, 23)
        Me.uneNetChildCareCost_F.SpinButtonAlignment = Infragistics.Win.ButtonAlignment.Left
        Me.uneNetChildCareCost_F.TabIndex = 1
        Me.uneNetChildCareCost_F.TabNavigation = Infragistics.Win.UltraWinMaskedEdit.MaskedEditTabNavigation.NextControl
        Me.uneNetChildCareCost_F.Value = Nothing
        '
        'uneExtradChildExp_M
        '
        Appearance84.BackColor = System.Drawing.Color.Red
        Appearance84.BackColorDisabled = System.Drawing.Color.Red
        Appearance84.FontData.BoldAsString = "False"
        Appearance84.FontData.Name = "Courier New"
        Appearance84.ForeColorDisabled = System.Drawing.Color.White
        Me.uneExtradChildExp_M.Appearance = Appearance84
        Me.uneExtradChildExp_M.BackColor = System.Drawing.Color.Red
        Me.uneExtradChildExp_M.Enabled = False
        Me.uneExtradChildExp_M.Font = New System.Drawing.Font("Courier New", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.uneExtradChildExp_M.FormatString = "#,##0;-#,##0"
        Me.uneExtradChildExp_M.Location = New System.Drawing.Point(540, 102)
        Me.uneExtradChildExp_M.MaskInput = "-nnn,nnn,nnn"
        Me.uneExtradChildExp_M.Name = "uneExtradChildExp_M"
        Me.uneExtradChildExp_M.Nullable = True
        Me.uneExtradChildExp_M.PromptChar = Global.Microsoft.VisualBasic.ChrW(32)
        Me.uneExtradChildExp_M.Size = New System.Drawing.Size(80, 23)
        Me.uneExtradChildExp_M.SpinButtonAlignment = Infragistics.Win.ButtonAlignment.Left
        Me.uneExtradChildExp_M.TabIndex = 2
        Me.uneExtradChildExp_M.TabNavigation = Infragistics.Win.UltraWinMaskedEdit.MaskedEditTabNavigation.NextControl
        Me.uneExtradChildExp_M.Value = Nothing
        '
        'uneNetChildCareCost_M
        '
        Appearance89.BackColor = System.Drawing.Color.Red
        Appearance89.BackColorDisabled = System.Drawing.Color.Red
        Appearance89.FontData.BoldAsString = "False"
        Appearance89.FontData.Name = "Courier New"
        Appearance89.ForeColorDisabled = System.Drawing.Color.White
        Me.uneNetChildCareCost_M.Appearance = Appearance89
        Me.uneNetChildCareCost_M.BackColor = System.Drawing.Color.Red
        Me.uneNetChildCareCost_M.Enabled = False
        Me.uneNetChildCareCost_M.Font = New System.Drawing.Font("Courier New", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.uneNetChildCareCost_M.FormatString = "#,##0;-#,##0"
        Me.uneNetChildCareCost_M.Location = New System.Drawing.Point(540, 45)
        Me.uneNetChildCareCost_M.MaskInput = "-nnn,nnn,nnn"
        Me.uneNetChildCareCost_M.Name = "uneNetChildCareCost_M"
        Me.uneNetChildCareCost_M.Nullable = True
        Me.uneNetChildCareCost_M.PromptChar = Global.Microsoft.VisualBasic.ChrW(32)
        Me.uneNetChildCareCost_M.Size = New System.Drawing.Size(80, 23)
        Me.uneNetChildCareCost_M.SpinButtonAlignment = Infragistics.Win.ButtonAlignment.Left
        Me.uneNetChildCareCost_M.TabIndex = 2
        Me.uneNetChildCareCost_M.TabNavigation = Infragistics.Win.UltraWinMaskedEdit.MaskedEditTabNavigation.NextControl
        Me.uneNetChildCareCost_M.Value = Nothing
        '
        'uneEduExpenses_F
        '
        Appearance85.BackColor = System.Drawing.Color.Red
        Appearance85.BackColorDisabled = System.Drawing.Color.Red
        Appearance85.FontData.BoldAsString = "False"
        Appearance85.FontData.Name = "Courier New"
        Appearance85.ForeColorDisabled = System.Drawing.Color.White
        Me.uneEduExpenses_F.Appearance = Appearance85
        Me.uneEduExpenses_F.BackColor = System.Drawing.Color.Red
        Me.uneEduExpenses_F.Enabled = False
        Me.uneEduExpenses_F.Font = New System.Drawing.Font("Courier New", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.uneEduExpenses_F.FormatString = "#,##0;-#,##0"
        Me.uneEduExpenses_F.Location = New System.Drawing.Point(389, 75)
        Me.uneEduExpenses_F.MaskInput = "-nnn,nnn,nnn"
        Me.uneEduExpenses_F.Name = "uneEduExpenses_F"
        Me.uneEduExpenses_F.Nullable = True
        Me.uneEduExpenses_F.PromptChar = Global.Microsoft.VisualBasic.ChrW(32)
        Me.uneEduExpenses_F.Size = New System.Drawing.Size(80, 23)
        Me.uneEduExpenses_F.SpinButtonAlignment = Infragistics.Win.ButtonAlignment.Left
        Me.uneEduExpenses_F.TabIndex = 1
        Me.uneEduExpenses_F.TabNavigation = Infragistics.Win.UltraWinMaskedEdit.MaskedEditTabNavigation.NextControl
        Me.uneEduExpenses_F.Value = Nothing
        '
        'uneEduExpenses_M
        '
        Appearance86.BackColor = System.Drawing.Color.Red
        Appearance86.BackColorDisabled = System.Drawing.Color.Red
        Appearance86.FontData.BoldAsString = "False"
        Appearance86.FontData.Name = "Courier New"
        Appearance86.ForeColorDisabled = System.Drawing.Color.White
        Me.uneEduExpenses_M.Appearance = Appearance86
        Me.uneEduExpenses_M.BackColor = System.Drawing.Color.Red
        Me.uneEduExpenses_M.Enabled = False
        Me.uneEduExpenses_M.Font = New System.Drawing.Font("Courier New", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.uneEduExpenses_M.FormatString = "#,##0;-#,##0"
        Me.uneEduExpenses_M.Location = New System.Drawing.Point(540, 73)
        Me.uneEduExpenses_M.MaskInput = "-nnn,nnn,nnn"
        Me.uneEduExpenses_M.Name = "uneEduExpenses_M"
        Me.uneEduExpenses_M.Nullable = True
        Me.uneEduExpenses_M.PromptChar = Global.Microsoft.VisualBasic.ChrW(32)
        Me.uneEduExpenses_M.Size = New System.Drawing.Size(80, 23)
        Me.uneEduExpenses_M.SpinButtonAlignment = Infragistics.Win.ButtonAlignment.Left
        Me.uneEduExpenses_M.TabIndex = 2
        Me.uneEduExpenses_M.TabNavigation = Infragistics.Win.UltraWinMaskedEdit.MaskedEditTabNavigation.NextControl
        Me.uneEduExpenses_M.Value = Nothing
        '
        'uneMed_De_Ve_F
        '
        Appearance90.BackColor = System.Drawing.Color.Red
        Appearance90.BackColorDisabled = System.Drawing.Color.Red
        Appearance90.FontData.BoldAsString = "False"
        Appearance90.FontData.Name = "Courier New"
        Appearance90.ForeColorDisabled = System.Drawing.Color.White
        Me.uneMed_De_Ve_F.Appearance = Appearance90
        Me.uneMed_De_Ve_F.BackColor = System.Drawing.Color.Red
        Me.uneMed_De_Ve_F.Enabled = False
        Me.uneMed_De_Ve_F.Font = New System.Drawing.Font("Courier New", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.uneMed_De_Ve_F.FormatString = "#,##0;-#,##0"
        Me.uneMed_De_Ve_F.Location = New System.Drawing.Point(389, 18)
        Me.uneMed_De_Ve_F.MaskInput = "-nnn,nnn,nnn"
        Me.uneMed_De_Ve_F.Name = "uneMed_De_Ve_F"
        Me.uneMed_De_Ve_F.Nullable = True
        Me.uneMed_De_Ve_F.PromptChar = Global.Microsoft.VisualBasic.ChrW(32)
        Me.uneMed_De_Ve_F.Size = New System.Drawing.Size(80, 23)
        Me.uneMed_De_Ve_F.SpinButtonAlignment = Infragistics.Win.ButtonAlignment.Left
        Me.uneMed_De_Ve_F.TabIndex = 1
        Me.uneMed_De_Ve_F.TabNavigation = Infragistics.Win.UltraWinMaskedEdit.MaskedEditTabNavigation.NextControl
        Me.uneMed_De_Ve_F.Value = Nothing
        '
        'uneMed_De_Ve_M
        '
        Appearance91.BackColor = System.Drawing.Color.Red
        Appearance91.BackColorDisabled = System.Drawing.Color.Red
        Appearance91.FontData.BoldAsString = "False"
        Appearance91.FontData.Name = "Courier New"
        Appearance91.ForeColorDisabled = System.Drawing.Color.White
        Me.uneMed_De_Ve_M.Appearance = Appearance91
        Me.uneMed_De_Ve_M.BackColor = System.Drawing.Color.Red
        Me.uneMed_De_Ve_M.Enabled = False
        Me.uneMed_De_Ve_M.Font = New System.Drawing.Font("Courier New", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.uneMed_De_Ve_M.FormatString = "#,##0;-#,##0"
        Me.uneMed_De_Ve_M.Location = New System.Drawing.Point(540, 16)
        Me.uneMed_De_Ve_M.MaskInput = "-nnn,nnn,nnn"
        Me.uneMed_De_Ve_M.Name = "uneMed_De_Ve_M"
        Me.uneMed_De_Ve_M.Nullable = True
        Me.uneMed_De_Ve_M.PromptChar = Global.Microsoft.VisualBasic.ChrW(32)
        Me.uneMed_De_Ve_M.Size = New System.Drawing.Size(80, 23)
        Me.uneMed_De_Ve_M.SpinButtonAlignment = Infragistics.Win.ButtonAlignment.Left
        Me.uneMed_De_Ve_M.TabIndex = 2
        Me.uneMed_De_Ve_M.TabNavigation = Infragistics.Win.UltraWinMaskedEdit.MaskedEditTabNavigation.NextControl
        Me.uneMed_De_Ve_M.Value = Nothing
        '
        'Panel22
        '
        Me.Panel22.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Panel22.Controls.Add(Me.uccCOArrearsPaid)
        Me.Panel22.Controls.Add(Me.uneObligorTestInc)
        Me.Panel22.Controls.Add(Me.uneSelfSupportReserveAmt)
        Me.Panel22.Controls.Add(Me.Label44)
        Me.Panel22.Controls.Add(Me.Label42)
        Me.Panel22.Controls.Add(Me.Label46)
        Me.Panel22.Controls.Add(Me.Label43)
        Me.Panel22.Controls.Add(Me.Label45)
        Me.Panel22.Location = New System.Drawing.Point(3, 1198)
        Me.Panel22.Name = "Panel22"
        Me.Panel22.Size = New System.Drawing.Size(777, 109)
        Me.Panel22.TabIndex = 12
        '
        'uccCOArrearsPaid
        '
        Me.uccCOArrearsPaid.BackColor = System.Drawing.Color.Transparent
        Me.uccCOArrearsPaid.Location = New System.Drawing.Point(260, 49)
        Me.uccCOArrearsPaid.Margin = New System.Windows.Forms.Padding(4)
        Me.uccCOArrearsPaid.Name = "uccCOArrearsPaid"
        Me.uccCOArrearsPaid.ShowCalc = True
        Me.uccCOArrearsPaid.ShowHelp = True
        Me.uccCOArrearsPaid.Size = New System.Drawing.Size(128, 27)
        Me.uccCOArrearsPaid.TabIndex = 3
        '
        'uneObligorTestInc
        '
        Appearance96.BackColor = System.Drawing.Color.Red
        Appearance96.BackColorDisabled = System.Drawing.Color.Red
        Appearance96.FontData.BoldAsString = "False"
        Appearance96.FontData.Name = "Courier New"
        Appearance96.ForeColorDisabled = System.Drawing.Color.White
        Me.uneObligorTestInc.Appearance = Appearance96
        Me.uneObligorTestInc.AutoSize = False
        Me.uneObligorTestInc.BackColor = System.Drawing.Color.Red
        Me.uneObligorTestInc.Enabled = False
        Me.uneObligorTestInc.Font = New System.Drawing.Font("Courier New", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.uneObligorTestInc.FormatString = "#,##0;-#,##0"
        Me.uneObligorTestInc.Location = New System.Drawing.Point(281, 81)
        Me.uneObligorTestInc.MaskInput = "-nnn,nnn,nnn"
        Me.uneObligorTestInc.Name = "uneObligorTestInc"
        Me.uneObligorTestInc.Nullable = True
        Me.uneObligorTestInc.PromptChar = Global.Microsoft.VisualBasic.ChrW(32)
        Me.uneObligorTestInc.Size = New System.Drawing.Size(89, 20)
        Me.uneObligorTestInc.SpinButtonAlignment = Infragistics.Win.ButtonAlignment.Left
        Me.uneObligorTestInc.TabIndex = 2
        Me.uneObligorTestInc.TabNavigation = Infragistics.Win.UltraWinMaskedEdit.MaskedEditTabNavigation.NextControl
        Me.uneObligorTestInc.Value = Nothing
        '
        'uneSelfSupportReserveAmt
        '
        Appearance68.BackColor = System.Drawing.Color.Red
        Appearance68.BackColorDisabled = System.Drawing.Color.Red
        Appearance68.FontData.BoldAsString = "False"
        Appearance68.FontData.Name = "Courier New"
        Appearance68.ForeColorDisabled = System.Drawing.Color.White
        Me.uneSelfSupportReserveAmt.Appearance = Appearance68
        Me.uneSelfSupportReserveAmt.AutoSize = False
        Me.uneSelfSupportReserveAmt.BackColor = System.Drawing.Color.Red
        Me.uneSelfSupportReserveAmt.Enabled = False
        Me.uneSelfSupportReserveAmt.Font = New System.Drawing.Font("Courier New", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.uneSelfSupportReserveAmt.FormatString = "#,##0;-#,##0"
        Me.uneSelfSupportReserveAmt.Location = New System.Drawing.Point(281, 25)
        Me.uneSelfSupportReserveAmt.MaskInput = "-nnn,nnn,nnn"
        Me.uneSelfSupportReserveAmt.Name = "uneSelfSupportReserveAmt"
        Me.uneSelfSupportReserveAmt.Nullable = True
        Me.uneSelfSupportReserveAmt.PromptChar = Global.Microsoft.VisualBasic.ChrW(32)
        Me.uneSelfSupportReserveAmt.Size = New System.Drawing.Size(89, 20)
        Me.uneSelfSupportReserveAmt.SpinButtonAlignment = Infragistics.Win.ButtonAlignment.Left
        Me.uneSelfSupportReserveAmt.TabIndex = 2
        Me.uneSelfSupportReserveAmt.TabNavigation = Infragistics.Win.UltraWinMaskedEdit.MaskedEditTabNavigation.NextControl
        Me.uneSelfSupportReserveAmt.Value = Nothing
        '
        'Label44
        '
        Me.Label44.AutoSize = True
        Me.Label44.Location = New System.Drawing.Point(10, 10)
        Me.Label44.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label44.Name = "Label44"
        Me.Label44.Size = New System.Drawing.Size(0, 15)
        Me.Label44.TabIndex = 0
        '
        'Label42
        '
        Me.Label42.AutoSize = True
        Me.Label42.Location = New System.Drawing.Point(56, 55)
        Me.Label42.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label42.Name = "Label42"
        Me.Label42.Size = New System.Drawing.Size(206, 15)
        Me.Label42.TabIndex = 0
        Me.Label42.Text = "Court ordered arrears actually paid"
        '
        'Label46
        '
        Me.Label46.AutoSize = True
        Me.Label46.Location = New System.Drawing.Point(56, 84)
        Me.Label46.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label46.Name = "Label46"
        Me.Label46.Size = New System.Drawing.Size(203, 15)
        Me.Label46.TabIndex = 0
        Me.Label46.Text = "Obligor’s Adjusted Income for Test"
        '
        'Label43
        '
        Me.Label43.AutoSize = True
        Me.Label43.Location = New System.Drawing.Point(56, 27)
        Me.Label43.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label43.Name = "Label43"
        Me.Label43.Size = New System.Drawing.Size(174, 15)
        Me.Label43.TabIndex = 0
        Me.Label43.Text = "Self Support Reserve Amount"
        '
        'Label45
        '
        Me.Label45.AutoSize = True
        Me.Label45.Location = New System.Drawing.Point(5, 7)
        Me.Label45.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label45.Name = "Label45"
        Me.Label45.Size = New System.Drawing.Size(175, 15)
        Me.Label45.TabIndex = 0
        Me.Label45.Text = "12. Self Support Reserve Test"
        '
        'Panel23
        '
        Me.Panel23.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Panel23.Controls.Add(Me.chkManualSupportOrder)
        Me.Panel23.Controls.Add(Me.Label47)
        Me.Panel23.Controls.Add(Me.lblLine13)
        Me.Panel23.Controls.Add(Me.Label48)
        Me.Panel23.Controls.Add(Me.uneSupportOrdered_F)
        Me.Panel23.Controls.Add(Me.uneSupportOrdered_M)
        Me.Panel23.Location = New System.Drawing.Point(3, 1313)
        Me.Panel23.Name = "Panel23"
        Me.Panel23.Size = New System.Drawing.Size(777, 58)
        Me.Panel23.TabIndex = 12
        '
        'chkManualSupportOrder
        '
        Me.chkManualSupportOrder.AutoSize = True
        Me.chkManualSupportOrder.Location = New System.Drawing.Point(305, 11)
        Me.chkManualSupportOrder.Name = "chkManualSupportOrder"
        Me.chkManualSupportOrder.Size = New System.Drawing.Size(67, 19)
        Me.chkManualSupportOrder.TabIndex = 3
        Me.chkManualSupportOrder.Text = "Manual"
        Me.chkManualSupportOrder.UseVisualStyleBackColor = True
        '
        'Label47
        '
        Me.Label47.AutoSize = True
        Me.Label47.Location = New System.Drawing.Point(10, 10)
        Me.Label47.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label47.Name = "Label47"
        Me.Label47.Size = New System.Drawing.Size(0, 15)
        Me.Label47.TabIndex = 0
        '
        'lblLine13
        '
        Me.lblLine13.AutoSize = True
        Me.lblLine13.ForeColor = System.Drawing.Color.Red
        Me.lblLine13.Location = New System.Drawing.Point(18, 35)
        Me.lblLine13.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.lblLine13.Name = "lblLine13"
        Me.lblLine13.Size = New System.Drawing.Size(34, 15)
        Me.lblLine13.TabIndex = 18
        Me.lblLine13.Text = "lbl13"
        '
        'Label48
        '
        Me.Label48.AutoSize = True
        Me.Label48.Location = New System.Drawing.Point(5, 12)
        Me.Label48.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label48.Name = "Label48"
        Me.Label48.Size = New System.Drawing.Size(147, 15)
        Me.Label48.TabIndex = 0
        Me.Label48.Text = "13.Total Support Amount"
        '
        'uneSupportOrdered_F
        '
        Appearance94.BackColor = System.Drawing.Color.Red
        Appearance94.BackColorDisabled = System.Drawing.Color.Red
        Appearance94.FontData.BoldAsString = "False"
        Appearance94.FontData.Name = "Courier New"
        Appearance94.ForeColorDisabled = System.Drawing.Color.White
        Me.uneSupportOrdered_F.Appearance = Appearance94
        Me.uneSupportOrdered_F.BackColor = System.Drawing.Color.Red
        Me.uneSupportOrdered_F.Enabled = False
        Me.uneSupportOrdered_F.Font = New System.Drawing.Font("Courier New", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.uneSupportOrdered_F.FormatString = "#,##0;-#,##0"
        Me.uneSupportOrdered_F.Location = New System.Drawing.Point(390, 7)
        Me.uneSupportOrdered_F.MaskInput = "-nnn,nnn,nnn"
        Me.uneSupportOrdered_F.Name = "uneSupportOrdered_F"
        Me.uneSupportOrdered_F.Nullable = True
        Me.uneSupportOrdered_F.PromptChar = Global.Microsoft.VisualBasic.ChrW(32)
        Me.uneSupportOrdered_F.Size = New System.Drawing.Size(80, 23)
        Me.uneSupportOrdered_F.SpinButtonAlignment = Infragistics.Win.ButtonAlignment.Left
        Me.uneSupportOrdered_F.TabIndex = 1
        Me.uneSupportOrdered_F.TabNavigation = Infragistics.Win.UltraWinMaskedEdit.MaskedEditTabNavigation.NextControl
        Me.uneSupportOrdered_F.Value = Nothing
        '
        'uneSupportOrdered_M
        '
        Appearance95.BackColor = System.Drawing.Color.Red
        Appearance95.BackColorDisabled = System.Drawing.Color.Red
        Appearance95.FontData.BoldAsString = "False"
        Appearance95.FontData.Name = "Courier New"
        Appearance95.ForeColorDisabled = System.Drawing.Color.White
        Me.uneSupportOrdered_M.Appearance = Appearance95
        Me.uneSupportOrdered_M.BackColor = System.Drawing.Color.Red
        Me.uneSupportOrdered_M.Enabled = False
        Me.uneSupportOrdered_M.Font = New System.Drawing.Font("Courier New", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.uneSupportOrdered_M.FormatString = "#,##0;-#,##0"
        Me.uneSupportOrdered_M.Location = New System.Drawing.Point(540, 7)
        Me.uneSupportOrdered_M.MaskInput = "-nnn,nnn,nnn"
        Me.uneSupportOrdered_M.Name = "uneSupportOrdered_M"
        Me.uneSupportOrdered_M.Nullable = True
        Me.uneSupportOrdered_M.PromptChar = Global.Microsoft.VisualBasic.ChrW(32)
        Me.uneSupportOrdered_M.Size = New System.Drawing.Size(80, 23)
        Me.uneSupportOrdered_M.SpinButtonAlignment = Infragistics.Win.ButtonAlignment.Left
        Me.uneSupportOrdered_M.TabIndex = 2
        Me.uneSupportOrdered_M.TabNavigation = Infragistics.Win.UltraWinMaskedEdit.MaskedEditTabNavigation.NextControl
        Me.uneSupportOrdered_M.Value = Nothing
        '
        'lblNotes
        '
        Me.lblNotes.AutoSize = True
        Me.lblNotes.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblNotes.Location = New System.Drawing.Point(9, 1509)
        Me.lblNotes.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.lblNotes.Name = "lblNotes"
        Me.lblNotes.Size = New System.Drawing.Size(372, 15)
        Me.lblNotes.TabIndex = 14
        Me.lblNotes.Text = "Notes (for internal use only - will not be printed with Worksheet) :"
        Me.lblNotes.TextAlign = System.Drawing.ContentAlignment.TopCenter
        '
        'txtNotes
        '
        Me.txtNotes.Font = New System.Drawing.Font("Courier New", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtNotes.Location = New System.Drawing.Point(3, 1527)
        Me.txtNotes.Multiline = True
        Me.txtNotes.Name = "txtNotes"
        Me.txtNotes.ScrollBars = System.Windows.Forms.ScrollBars.Vertical
        Me.txtNotes.Size = New System.Drawing.Size(774, 78)
        Me.txtNotes.TabIndex = 13
        '
        'txtComments
        '
        Me.txtComments.Font = New System.Drawing.Font("Courier New", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtComments.Location = New System.Drawing.Point(3, 1425)
        Me.txtComments.Multiline = True
        Me.txtComments.Name = "txtComments"
        Me.txtComments.ScrollBars = System.Windows.Forms.ScrollBars.Vertical
        Me.txtComments.Size = New System.Drawing.Size(774, 78)
        Me.txtComments.TabIndex = 13
        '
        'Label50
        '
        Me.Label50.AutoSize = True
        Me.Label50.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label50.Location = New System.Drawing.Point(6, 1404)
        Me.Label50.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label50.Name = "Label50"
        Me.Label50.Size = New System.Drawing.Size(159, 15)
        Me.Label50.TabIndex = 14
        Me.Label50.Text = "Comments (will be printed)"
        Me.Label50.TextAlign = System.Drawing.ContentAlignment.TopCenter
        '
        'Panel1
        '
        Me.Panel1.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Panel1.Controls.Add(Me.Label55)
        Me.Panel1.Controls.Add(Me.uneBasicSupportAmt_Com)
        Me.Panel1.Location = New System.Drawing.Point(3, 492)
        Me.Panel1.Name = "Panel1"
        Me.Panel1.Size = New System.Drawing.Size(777, 36)
        Me.Panel1.TabIndex = 5
        '
        'Label55
        '
        Me.Label55.AutoSize = True
        Me.Label55.Location = New System.Drawing.Point(5, 10)
        Me.Label55.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label55.Name = "Label55"
        Me.Label55.Size = New System.Drawing.Size(191, 15)
        Me.Label55.TabIndex = 0
        Me.Label55.Text = "3. Basic Child Support Obligation"
        '
        'uneBasicSupportAmt_Com
        '
        Appearance7.BackColor = System.Drawing.Color.Red
        Appearance7.BackColorDisabled = System.Drawing.Color.Red
        Appearance7.FontData.BoldAsString = "False"
        Appearance7.FontData.Name = "Courier New"
        Appearance7.ForeColorDisabled = System.Drawing.Color.White
        Me.uneBasicSupportAmt_Com.Appearance = Appearance7
        Me.uneBasicSupportAmt_Com.BackColor = System.Drawing.Color.Red
        Me.uneBasicSupportAmt_Com.Enabled = False
        Me.uneBasicSupportAmt_Com.Font = New System.Drawing.Font("Courier New", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.uneBasicSupportAmt_Com.FormatString = "#,##0;-#,##0"
        Me.uneBasicSupportAmt_Com.Location = New System.Drawing.Point(668, 6)
        Me.uneBasicSupportAmt_Com.MaskInput = "-nnn,nnn,nnn"
        Me.uneBasicSupportAmt_Com.Name = "uneBasicSupportAmt_Com"
        Me.uneBasicSupportAmt_Com.Nullable = True
        Me.uneBasicSupportAmt_Com.PromptChar = Global.Microsoft.VisualBasic.ChrW(32)
    End Sub

End Class
