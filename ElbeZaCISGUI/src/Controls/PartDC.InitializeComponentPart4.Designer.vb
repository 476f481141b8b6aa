Namespace Controls
Partial Public Class PartDC
    Inherits System.Windows.Forms.UserControl

    'NOTE: The following procedure is required by the Windows Form Designer
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponentPart4()
        Dim Appearance1 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim Appearance2 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim Appearance3 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim Appearance4 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim Appearance5 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim Appearance6 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim Appearance7 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim Appearance8 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim Appearance9 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim Appearance10 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim Appearance11 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim Appearance12 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim Appearance13 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Me.uccDC_DayCare_M.Size = New System.Drawing.Size(128, 25)
        Me.uccDC_DayCare_M.TabIndex = 69
        Appearance1.BackColor = System.Drawing.Color.Red
        Appearance1.BackColorDisabled = System.Drawing.Color.Red
        Appearance1.FontData.BoldAsString = "False"
        Appearance1.FontData.Name = "Courier New"
        Appearance1.ForeColorDisabled = System.Drawing.Color.White
        Me.uneDC_Total_M.Appearance = Appearance1
        Me.uneDC_Total_M.BackColor = System.Drawing.Color.Red
        Me.uneDC_Total_M.Enabled = False
        Me.uneDC_Total_M.Font = New System.Drawing.Font("Courier New", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.uneDC_Total_M.FormatString = "#,##0;-#,##0"
        Me.uneDC_Total_M.Location = New System.Drawing.Point(23, 1587)
        Me.uneDC_Total_M.MaskInput = "-nnn,nnn,nnn,nnn,nnn"
        Me.uneDC_Total_M.Name = "uneDC_Total_M"
        Me.uneDC_Total_M.PromptChar = Global.Microsoft.VisualBasic.ChrW(32)
        Me.uneDC_Total_M.Size = New System.Drawing.Size(92, 23)
        Me.uneDC_Total_M.TabIndex = 132
        Me.uneDC_Total_M.TabNavigation = Infragistics.Win.UltraWinMaskedEdit.MaskedEditTabNavigation.NextControl
        Me.uneDC_Total_M.TabStop = False
        '
        'uccDC_DryCleaning_F
        '
        Me.uccDC_DryCleaning_F.BackColor = System.Drawing.Color.Transparent
        Me.uccDC_DryCleaning_F.Location = New System.Drawing.Point(127, 240)
        Me.uccDC_DryCleaning_F.Name = "uccDC_DryCleaning_F"
        Me.uccDC_DryCleaning_F.ShowCalc = True
        Me.uccDC_DryCleaning_F.ShowHelp = True
        Me.uccDC_DryCleaning_F.Size = New System.Drawing.Size(128, 25)
        Me.uccDC_DryCleaning_F.TabIndex = 19
        '
        'uccDC_Camps_M
        '
        Me.uccDC_Camps_M.BackColor = System.Drawing.Color.Transparent
        Me.uccDC_Camps_M.Location = New System.Drawing.Point(1, 586)
        Me.uccDC_Camps_M.Name = "uccDC_Camps_M"
        Me.uccDC_Camps_M.ShowCalc = True
        Me.uccDC_Camps_M.ShowHelp = True
        Me.uccDC_Camps_M.Size = New System.Drawing.Size(128, 25)
        Me.uccDC_Camps_M.TabIndex = 51
        '
        'uccDC_MedIns_F
        '
        Me.uccDC_MedIns_F.BackColor = System.Drawing.Color.Transparent
        Me.uccDC_MedIns_F.Location = New System.Drawing.Point(126, 477)
        Me.uccDC_MedIns_F.Name = "uccDC_MedIns_F"
        Me.uccDC_MedIns_F.ShowCalc = True
        Me.uccDC_MedIns_F.ShowHelp = True
        Me.uccDC_MedIns_F.Size = New System.Drawing.Size(128, 25)
        Me.uccDC_MedIns_F.TabIndex = 43
        '
        'uccDC_NewsPapers_M
        '
        Me.uccDC_NewsPapers_M.BackColor = System.Drawing.Color.Transparent
        Me.uccDC_NewsPapers_M.Location = New System.Drawing.Point(1, 831)
        Me.uccDC_NewsPapers_M.Name = "uccDC_NewsPapers_M"
        Me.uccDC_NewsPapers_M.ShowCalc = True
        Me.uccDC_NewsPapers_M.ShowHelp = True
        Me.uccDC_NewsPapers_M.Size = New System.Drawing.Size(128, 25)
        Me.uccDC_NewsPapers_M.TabIndex = 78
        '
        'uccDC_Food_Child
        '
        Me.uccDC_Food_Child.BackColor = System.Drawing.Color.Transparent
        Me.uccDC_Food_Child.Location = New System.Drawing.Point(249, 78)
        Me.uccDC_Food_Child.Name = "uccDC_Food_Child"
        Me.uccDC_Food_Child.ShowCalc = True
        Me.uccDC_Food_Child.ShowHelp = True
        Me.uccDC_Food_Child.Size = New System.Drawing.Size(128, 25)
        Me.uccDC_Food_Child.TabIndex = 2
        '
        'uccDC_DayCare_Child
        '
        Me.uccDC_DayCare_Child.BackColor = System.Drawing.Color.Transparent
        Me.uccDC_DayCare_Child.Location = New System.Drawing.Point(249, 749)
        Me.uccDC_DayCare_Child.Name = "uccDC_DayCare_Child"
        Me.uccDC_DayCare_Child.ShowCalc = True
        Me.uccDC_DayCare_Child.ShowHelp = True
        Me.uccDC_DayCare_Child.Size = New System.Drawing.Size(128, 25)
        Me.uccDC_DayCare_Child.TabIndex = 71
        '
        'uccDC_Food_F
        '
        Me.uccDC_Food_F.BackColor = System.Drawing.Color.Transparent
        Me.uccDC_Food_F.Location = New System.Drawing.Point(127, 78)
        Me.uccDC_Food_F.Name = "uccDC_Food_F"
        Me.uccDC_Food_F.ShowCalc = True
        Me.uccDC_Food_F.ShowHelp = True
        Me.uccDC_Food_F.Size = New System.Drawing.Size(128, 25)
        Me.uccDC_Food_F.TabIndex = 1
        '
        'uccDC_ParentEdu_M
        '
        Me.uccDC_ParentEdu_M.BackColor = System.Drawing.Color.Transparent
        Me.uccDC_ParentEdu_M.Location = New System.Drawing.Point(1, 666)
        Me.uccDC_ParentEdu_M.Name = "uccDC_ParentEdu_M"
        Me.uccDC_ParentEdu_M.ShowCalc = True
        Me.uccDC_ParentEdu_M.ShowHelp = True
        Me.uccDC_ParentEdu_M.Size = New System.Drawing.Size(128, 25)
        Me.uccDC_ParentEdu_M.TabIndex = 60
        '
        'uccDC_DomesticHelp_M
        '
        Me.uccDC_DomesticHelp_M.BackColor = System.Drawing.Color.Transparent
        Me.uccDC_DomesticHelp_M.Location = New System.Drawing.Point(1, 295)
        Me.uccDC_DomesticHelp_M.Name = "uccDC_DomesticHelp_M"
        Me.uccDC_DomesticHelp_M.ShowCalc = True
        Me.uccDC_DomesticHelp_M.ShowHelp = True
        Me.uccDC_DomesticHelp_M.Size = New System.Drawing.Size(128, 25)
        Me.uccDC_DomesticHelp_M.TabIndex = 24
        '
        'uccDC_Camps_Child
        '
        Me.uccDC_Camps_Child.BackColor = System.Drawing.Color.Transparent
        Me.uccDC_Camps_Child.Location = New System.Drawing.Point(249, 586)
        Me.uccDC_Camps_Child.Name = "uccDC_Camps_Child"
        Me.uccDC_Camps_Child.ShowCalc = True
        Me.uccDC_Camps_Child.ShowHelp = True
        Me.uccDC_Camps_Child.Size = New System.Drawing.Size(128, 25)
        Me.uccDC_Camps_Child.TabIndex = 53
        '
        'uccDC_NonPresDrugs_M
        '
        Me.uccDC_NonPresDrugs_M.BackColor = System.Drawing.Color.Transparent
        Me.uccDC_NonPresDrugs_M.Location = New System.Drawing.Point(1, 132)
        Me.uccDC_NonPresDrugs_M.Name = "uccDC_NonPresDrugs_M"
        Me.uccDC_NonPresDrugs_M.ShowCalc = True
        Me.uccDC_NonPresDrugs_M.ShowHelp = True
        Me.uccDC_NonPresDrugs_M.Size = New System.Drawing.Size(128, 25)
        Me.uccDC_NonPresDrugs_M.TabIndex = 6
        '
        'uccDC_NewsPapers_Child
        '
        Me.uccDC_NewsPapers_Child.BackColor = System.Drawing.Color.Transparent
        Me.uccDC_NewsPapers_Child.Location = New System.Drawing.Point(249, 831)
        Me.uccDC_NewsPapers_Child.Name = "uccDC_NewsPapers_Child"
        Me.uccDC_NewsPapers_Child.ShowCalc = True
        Me.uccDC_NewsPapers_Child.ShowHelp = True
        Me.uccDC_NewsPapers_Child.Size = New System.Drawing.Size(128, 25)
        Me.uccDC_NewsPapers_Child.TabIndex = 80
        '
        'uccDC_DomesticHelp_Child
        '
        Me.uccDC_DomesticHelp_Child.BackColor = System.Drawing.Color.Transparent
        Me.uccDC_DomesticHelp_Child.Location = New System.Drawing.Point(249, 295)
        Me.uccDC_DomesticHelp_Child.Name = "uccDC_DomesticHelp_Child"
        Me.uccDC_DomesticHelp_Child.ShowCalc = True
        Me.uccDC_DomesticHelp_Child.ShowHelp = True
        Me.uccDC_DomesticHelp_Child.Size = New System.Drawing.Size(128, 25)
        Me.uccDC_DomesticHelp_Child.TabIndex = 26
        '
        'uccDC_DayCare_F
        '
        Me.uccDC_DayCare_F.BackColor = System.Drawing.Color.Transparent
        Me.uccDC_DayCare_F.Location = New System.Drawing.Point(127, 750)
        Me.uccDC_DayCare_F.Name = "uccDC_DayCare_F"
        Me.uccDC_DayCare_F.ShowCalc = True
        Me.uccDC_DayCare_F.ShowHelp = True
        Me.uccDC_DayCare_F.Size = New System.Drawing.Size(128, 25)
        Me.uccDC_DayCare_F.TabIndex = 70
        '
        'uccDC_Clothing_M
        '
        Me.uccDC_Clothing_M.BackColor = System.Drawing.Color.Transparent
        Me.uccDC_Clothing_M.Location = New System.Drawing.Point(1, 212)
        Me.uccDC_Clothing_M.Name = "uccDC_Clothing_M"
        Me.uccDC_Clothing_M.ShowCalc = True
        Me.uccDC_Clothing_M.ShowHelp = True
        Me.uccDC_Clothing_M.Size = New System.Drawing.Size(128, 25)
        Me.uccDC_Clothing_M.TabIndex = 15
        '
        'uccDC_ParentEdu_Child
        '
        Me.uccDC_ParentEdu_Child.BackColor = System.Drawing.Color.Transparent
        Me.uccDC_ParentEdu_Child.Location = New System.Drawing.Point(249, 666)
        Me.uccDC_ParentEdu_Child.Name = "uccDC_ParentEdu_Child"
        Me.uccDC_ParentEdu_Child.ShowCalc = True
        Me.uccDC_ParentEdu_Child.ShowHelp = True
        Me.uccDC_ParentEdu_Child.Size = New System.Drawing.Size(128, 25)
        Me.uccDC_ParentEdu_Child.TabIndex = 62
        '
        'uccDC_NonPresDrugs_Child
        '
        Me.uccDC_NonPresDrugs_Child.BackColor = System.Drawing.Color.Transparent
        Me.uccDC_NonPresDrugs_Child.Location = New System.Drawing.Point(249, 132)
        Me.uccDC_NonPresDrugs_Child.Name = "uccDC_NonPresDrugs_Child"
        Me.uccDC_NonPresDrugs_Child.ShowCalc = True
        Me.uccDC_NonPresDrugs_Child.ShowHelp = True
        Me.uccDC_NonPresDrugs_Child.Size = New System.Drawing.Size(128, 25)
        Me.uccDC_NonPresDrugs_Child.TabIndex = 8
        '
        'uccDC_NewsPapers_F
        '
        Me.uccDC_NewsPapers_F.BackColor = System.Drawing.Color.Transparent
        Me.uccDC_NewsPapers_F.Location = New System.Drawing.Point(127, 832)
        Me.uccDC_NewsPapers_F.Name = "uccDC_NewsPapers_F"
        Me.uccDC_NewsPapers_F.ShowCalc = True
        Me.uccDC_NewsPapers_F.ShowHelp = True
        Me.uccDC_NewsPapers_F.Size = New System.Drawing.Size(128, 25)
        Me.uccDC_NewsPapers_F.TabIndex = 79
        '
        'uccDC_DomesticHelp_F
        '
        Me.uccDC_DomesticHelp_F.BackColor = System.Drawing.Color.Transparent
        Me.uccDC_DomesticHelp_F.Location = New System.Drawing.Point(127, 296)
        Me.uccDC_DomesticHelp_F.Name = "uccDC_DomesticHelp_F"
        Me.uccDC_DomesticHelp_F.ShowCalc = True
        Me.uccDC_DomesticHelp_F.ShowHelp = True
        Me.uccDC_DomesticHelp_F.Size = New System.Drawing.Size(128, 25)
        Me.uccDC_DomesticHelp_F.TabIndex = 25
        '
        'uccDC_Camps_F
        '
        Me.uccDC_Camps_F.BackColor = System.Drawing.Color.Transparent
        Me.uccDC_Camps_F.Location = New System.Drawing.Point(127, 587)
        Me.uccDC_Camps_F.Name = "uccDC_Camps_F"
        Me.uccDC_Camps_F.ShowCalc = True
        Me.uccDC_Camps_F.ShowHelp = True
        Me.uccDC_Camps_F.Size = New System.Drawing.Size(128, 25)
        Me.uccDC_Camps_F.TabIndex = 52
        '
        'uccDC_Clothing_Child
        '
        Me.uccDC_Clothing_Child.BackColor = System.Drawing.Color.Transparent
        Me.uccDC_Clothing_Child.Location = New System.Drawing.Point(249, 212)
        Me.uccDC_Clothing_Child.Name = "uccDC_Clothing_Child"
        Me.uccDC_Clothing_Child.ShowCalc = True
        Me.uccDC_Clothing_Child.ShowHelp = True
        Me.uccDC_Clothing_Child.Size = New System.Drawing.Size(128, 25)
        Me.uccDC_Clothing_Child.TabIndex = 17
        '
        'uccDC_ParentEdu_F
        '
        Me.uccDC_ParentEdu_F.BackColor = System.Drawing.Color.Transparent
        Me.uccDC_ParentEdu_F.Location = New System.Drawing.Point(127, 667)
        Me.uccDC_ParentEdu_F.Name = "uccDC_ParentEdu_F"
        Me.uccDC_ParentEdu_F.ShowCalc = True
        Me.uccDC_ParentEdu_F.ShowHelp = True
        Me.uccDC_ParentEdu_F.Size = New System.Drawing.Size(128, 25)
        Me.uccDC_ParentEdu_F.TabIndex = 61
        '
        'uccDC_NonPresDrugs_F
        '
        Me.uccDC_NonPresDrugs_F.BackColor = System.Drawing.Color.Transparent
        Me.uccDC_NonPresDrugs_F.Location = New System.Drawing.Point(127, 133)
        Me.uccDC_NonPresDrugs_F.Name = "uccDC_NonPresDrugs_F"
        Me.uccDC_NonPresDrugs_F.ShowCalc = True
        Me.uccDC_NonPresDrugs_F.ShowHelp = True
        Me.uccDC_NonPresDrugs_F.Size = New System.Drawing.Size(128, 25)
        Me.uccDC_NonPresDrugs_F.TabIndex = 7
        '
        'uccDC_Clothing_F
        '
        Me.uccDC_Clothing_F.BackColor = System.Drawing.Color.Transparent
        Me.uccDC_Clothing_F.Location = New System.Drawing.Point(127, 213)
        Me.uccDC_Clothing_F.Name = "uccDC_Clothing_F"
        Me.uccDC_Clothing_F.ShowCalc = True
        Me.uccDC_Clothing_F.ShowHelp = True
        Me.uccDC_Clothing_F.Size = New System.Drawing.Size(128, 25)
        Me.uccDC_Clothing_F.TabIndex = 16
        '
        'uccDC_Other3_J
        '
        Me.uccDC_Other3_J.BackColor = System.Drawing.Color.Transparent
        Me.uccDC_Other3_J.Location = New System.Drawing.Point(454, 1504)
        Me.uccDC_Other3_J.Name = "uccDC_Other3_J"
        Me.uccDC_Other3_J.ShowCalc = True
        Me.uccDC_Other3_J.ShowHelp = True
        Me.uccDC_Other3_J.Size = New System.Drawing.Size(128, 25)
        Me.uccDC_Other3_J.TabIndex = 103
        '
        'grpCombinedTotal
        '
        Me.grpCombinedTotal.Controls.Add(Me.D_FinalTotal_EN)
        Me.grpCombinedTotal.Controls.Add(Me.DC_FinalTotal_EN)
        Me.grpCombinedTotal.Controls.Add(Me.DB_FinalTotal_EN)
        Me.grpCombinedTotal.Controls.Add(Me.DA_FinalTotal_EN)
        Me.grpCombinedTotal.Controls.Add(Me.uneGrandTotal_C)
        Me.grpCombinedTotal.Controls.Add(Me.uneGrandTotal_J)
        Me.grpCombinedTotal.Controls.Add(Me.uneSummary_DC_C)
        Me.grpCombinedTotal.Controls.Add(Me.uneSummary_DC_J)
        Me.grpCombinedTotal.Controls.Add(Me.uneSummary_DB_C)
        Me.grpCombinedTotal.Controls.Add(Me.uneSummary_DB_J)
        Me.grpCombinedTotal.Controls.Add(Me.uneSummary_DA_C)
        Me.grpCombinedTotal.Controls.Add(Me.uneSummary_DA_J)
        Me.grpCombinedTotal.Controls.Add(Me.uneSummaryNumChildren_C)
        Me.grpCombinedTotal.Controls.Add(Me.uneSummaryNumChildren_J)
        Me.grpCombinedTotal.Controls.Add(Me.Label47)
        Me.grpCombinedTotal.Controls.Add(Me.Label46)
        Me.grpCombinedTotal.Controls.Add(Me.Label45)
        Me.grpCombinedTotal.Controls.Add(Me.Label44)
        Me.grpCombinedTotal.Controls.Add(Me.Label57)
        Me.grpCombinedTotal.Controls.Add(Me.Label63)
        Me.grpCombinedTotal.Controls.Add(Me.Label62)
        Me.grpCombinedTotal.Controls.Add(Me.Label61)
        Me.grpCombinedTotal.Controls.Add(Me.Label60)
        Me.grpCombinedTotal.Controls.Add(Me.Label59)
        Me.grpCombinedTotal.Controls.Add(Me.Label58)
        Me.grpCombinedTotal.Controls.Add(Me.Label56)
        Me.grpCombinedTotal.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.grpCombinedTotal.Location = New System.Drawing.Point(265, 1663)
        Me.grpCombinedTotal.Name = "grpCombinedTotal"
        Me.grpCombinedTotal.Size = New System.Drawing.Size(449, 209)
        Me.grpCombinedTotal.TabIndex = 2
        Me.grpCombinedTotal.TabStop = False
        Me.grpCombinedTotal.Text = "Summary of Monthly Expenses (Computed at 4.3 weeks/month)"
        '
        'D_FinalTotal_EN
        '
        Me.D_FinalTotal_EN.Location = New System.Drawing.Point(426, 180)
        Me.D_FinalTotal_EN.Name = "D_FinalTotal_EN"
        Me.D_FinalTotal_EN.Size = New System.Drawing.Size(20, 21)
        Me.D_FinalTotal_EN.TabIndex = 166
        Me.D_FinalTotal_EN.TabStop = False
        Me.D_FinalTotal_EN.UseVisualStyleBackColor = True
        '
        'DC_FinalTotal_EN
        '
        Me.DC_FinalTotal_EN.Location = New System.Drawing.Point(426, 153)
        Me.DC_FinalTotal_EN.Name = "DC_FinalTotal_EN"
        Me.DC_FinalTotal_EN.Size = New System.Drawing.Size(20, 21)
        Me.DC_FinalTotal_EN.TabIndex = 166
        Me.DC_FinalTotal_EN.TabStop = False
        Me.DC_FinalTotal_EN.UseVisualStyleBackColor = True
        '
        'DB_FinalTotal_EN
        '
        Me.DB_FinalTotal_EN.Location = New System.Drawing.Point(425, 125)
        Me.DB_FinalTotal_EN.Name = "DB_FinalTotal_EN"
        Me.DB_FinalTotal_EN.Size = New System.Drawing.Size(20, 21)
        Me.DB_FinalTotal_EN.TabIndex = 166
        Me.DB_FinalTotal_EN.TabStop = False
        Me.DB_FinalTotal_EN.UseVisualStyleBackColor = True
        '
        'DA_FinalTotal_EN
        '
        Me.DA_FinalTotal_EN.Location = New System.Drawing.Point(425, 96)
        Me.DA_FinalTotal_EN.Name = "DA_FinalTotal_EN"
        Me.DA_FinalTotal_EN.Size = New System.Drawing.Size(20, 21)
        Me.DA_FinalTotal_EN.TabIndex = 166
        Me.DA_FinalTotal_EN.TabStop = False
        Me.DA_FinalTotal_EN.UseVisualStyleBackColor = True
        '
        'uneGrandTotal_C
        '
        Appearance2.BackColor = System.Drawing.Color.Red
        Appearance2.BackColorDisabled = System.Drawing.Color.Red
        Appearance2.FontData.BoldAsString = "False"
        Appearance2.FontData.Name = "Courier New"
        Appearance2.ForeColorDisabled = System.Drawing.Color.White
        Me.uneGrandTotal_C.Appearance = Appearance2
        Me.uneGrandTotal_C.BackColor = System.Drawing.Color.Red
        Me.uneGrandTotal_C.Enabled = False
        Me.uneGrandTotal_C.Font = New System.Drawing.Font("Courier New", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.uneGrandTotal_C.FormatString = "#,##0;-#,##0"
        Me.uneGrandTotal_C.Location = New System.Drawing.Point(331, 181)
        Me.uneGrandTotal_C.MaskInput = "-nnn,nnn,nnn,nnn,nnn"
        Me.uneGrandTotal_C.Name = "uneGrandTotal_C"
        Me.uneGrandTotal_C.PromptChar = Global.Microsoft.VisualBasic.ChrW(32)
        Me.uneGrandTotal_C.Size = New System.Drawing.Size(92, 23)
        Me.uneGrandTotal_C.TabIndex = 165
        Me.uneGrandTotal_C.TabNavigation = Infragistics.Win.UltraWinMaskedEdit.MaskedEditTabNavigation.NextControl
        Me.uneGrandTotal_C.TabStop = False
        '
        'uneGrandTotal_J
        '
        Appearance3.BackColor = System.Drawing.Color.Red
        Appearance3.BackColorDisabled = System.Drawing.Color.Red
        Appearance3.FontData.BoldAsString = "False"
        Appearance3.FontData.Name = "Courier New"
        Appearance3.ForeColorDisabled = System.Drawing.Color.White
        Me.uneGrandTotal_J.Appearance = Appearance3
        Me.uneGrandTotal_J.BackColor = System.Drawing.Color.Red
        Me.uneGrandTotal_J.Enabled = False
        Me.uneGrandTotal_J.Font = New System.Drawing.Font("Courier New", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.uneGrandTotal_J.FormatString = "#,##0;-#,##0"
        Me.uneGrandTotal_J.Location = New System.Drawing.Point(202, 181)
        Me.uneGrandTotal_J.MaskInput = "-nnn,nnn,nnn,nnn,nnn"
        Me.uneGrandTotal_J.Name = "uneGrandTotal_J"
        Me.uneGrandTotal_J.PromptChar = Global.Microsoft.VisualBasic.ChrW(32)
        Me.uneGrandTotal_J.Size = New System.Drawing.Size(92, 23)
        Me.uneGrandTotal_J.TabIndex = 164
        Me.uneGrandTotal_J.TabNavigation = Infragistics.Win.UltraWinMaskedEdit.MaskedEditTabNavigation.NextControl
        Me.uneGrandTotal_J.TabStop = False
        '
        'uneSummary_DC_C
        '
        Appearance4.BackColor = System.Drawing.Color.Red
        Appearance4.BackColorDisabled = System.Drawing.Color.Red
        Appearance4.FontData.BoldAsString = "False"
        Appearance4.FontData.Name = "Courier New"
        Appearance4.ForeColorDisabled = System.Drawing.Color.White
        Me.uneSummary_DC_C.Appearance = Appearance4
        Me.uneSummary_DC_C.BackColor = System.Drawing.Color.Red
        Me.uneSummary_DC_C.Enabled = False
        Me.uneSummary_DC_C.Font = New System.Drawing.Font("Courier New", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.uneSummary_DC_C.FormatString = "#,##0;-#,##0"
        Me.uneSummary_DC_C.Location = New System.Drawing.Point(331, 152)
        Me.uneSummary_DC_C.MaskInput = "-nnn,nnn,nnn,nnn,nnn"
        Me.uneSummary_DC_C.Name = "uneSummary_DC_C"
        Me.uneSummary_DC_C.PromptChar = Global.Microsoft.VisualBasic.ChrW(32)
        Me.uneSummary_DC_C.Size = New System.Drawing.Size(92, 23)
        Me.uneSummary_DC_C.TabIndex = 165
        Me.uneSummary_DC_C.TabNavigation = Infragistics.Win.UltraWinMaskedEdit.MaskedEditTabNavigation.NextControl
        Me.uneSummary_DC_C.TabStop = False
        '
        'uneSummary_DC_J
        '
        Appearance5.BackColor = System.Drawing.Color.Red
        Appearance5.BackColorDisabled = System.Drawing.Color.Red
        Appearance5.FontData.BoldAsString = "False"
        Appearance5.FontData.Name = "Courier New"
        Appearance5.ForeColorDisabled = System.Drawing.Color.White
        Me.uneSummary_DC_J.Appearance = Appearance5
        Me.uneSummary_DC_J.BackColor = System.Drawing.Color.Red
        Me.uneSummary_DC_J.Enabled = False
        Me.uneSummary_DC_J.Font = New System.Drawing.Font("Courier New", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.uneSummary_DC_J.FormatString = "#,##0;-#,##0"
        Me.uneSummary_DC_J.Location = New System.Drawing.Point(202, 152)
        Me.uneSummary_DC_J.MaskInput = "-nnn,nnn,nnn,nnn,nnn"
        Me.uneSummary_DC_J.Name = "uneSummary_DC_J"
        Me.uneSummary_DC_J.PromptChar = Global.Microsoft.VisualBasic.ChrW(32)
        Me.uneSummary_DC_J.Size = New System.Drawing.Size(92, 23)
        Me.uneSummary_DC_J.TabIndex = 164
        Me.uneSummary_DC_J.TabNavigation = Infragistics.Win.UltraWinMaskedEdit.MaskedEditTabNavigation.NextControl
        Me.uneSummary_DC_J.TabStop = False
        '
        'uneSummary_DB_C
        '
        Appearance6.BackColor = System.Drawing.Color.Red
        Appearance6.BackColorDisabled = System.Drawing.Color.Red
        Appearance6.FontData.BoldAsString = "False"
        Appearance6.FontData.Name = "Courier New"
        Appearance6.ForeColorDisabled = System.Drawing.Color.White
        Me.uneSummary_DB_C.Appearance = Appearance6
        Me.uneSummary_DB_C.BackColor = System.Drawing.Color.Red
        Me.uneSummary_DB_C.Enabled = False
        Me.uneSummary_DB_C.Font = New System.Drawing.Font("Courier New", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.uneSummary_DB_C.FormatString = "#,##0;-#,##0"
        Me.uneSummary_DB_C.Location = New System.Drawing.Point(331, 124)
        Me.uneSummary_DB_C.MaskInput = "-nnn,nnn,nnn,nnn,nnn"
        Me.uneSummary_DB_C.Name = "uneSummary_DB_C"
        Me.uneSummary_DB_C.PromptChar = Global.Microsoft.VisualBasic.ChrW(32)
        Me.uneSummary_DB_C.Size = New System.Drawing.Size(92, 23)
        Me.uneSummary_DB_C.TabIndex = 165
        Me.uneSummary_DB_C.TabNavigation = Infragistics.Win.UltraWinMaskedEdit.MaskedEditTabNavigation.NextControl
        Me.uneSummary_DB_C.TabStop = False
        '
        'uneSummary_DB_J
        '
        Appearance7.BackColor = System.Drawing.Color.Red
        Appearance7.BackColorDisabled = System.Drawing.Color.Red
        Appearance7.FontData.BoldAsString = "False"
        Appearance7.FontData.Name = "Courier New"
        Appearance7.ForeColorDisabled = System.Drawing.Color.White
        Me.uneSummary_DB_J.Appearance = Appearance7
        Me.uneSummary_DB_J.BackColor = System.Drawing.Color.Red
        Me.uneSummary_DB_J.Enabled = False
        Me.uneSummary_DB_J.Font = New System.Drawing.Font("Courier New", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.uneSummary_DB_J.FormatString = "#,##0;-#,##0"
        Me.uneSummary_DB_J.Location = New System.Drawing.Point(202, 124)
        Me.uneSummary_DB_J.MaskInput = "-nnn,nnn,nnn,nnn,nnn"
        Me.uneSummary_DB_J.Name = "uneSummary_DB_J"
        Me.uneSummary_DB_J.PromptChar = Global.Microsoft.VisualBasic.ChrW(32)
        Me.uneSummary_DB_J.Size = New System.Drawing.Size(92, 23)
        Me.uneSummary_DB_J.TabIndex = 164
        Me.uneSummary_DB_J.TabNavigation = Infragistics.Win.UltraWinMaskedEdit.MaskedEditTabNavigation.NextControl
        Me.uneSummary_DB_J.TabStop = False
        '
        'uneSummary_DA_C
        '
        Appearance8.BackColor = System.Drawing.Color.Red
        Appearance8.BackColorDisabled = System.Drawing.Color.Red
        Appearance8.FontData.BoldAsString = "False"
        Appearance8.FontData.Name = "Courier New"
        Appearance8.ForeColorDisabled = System.Drawing.Color.White
        Me.uneSummary_DA_C.Appearance = Appearance8
        Me.uneSummary_DA_C.BackColor = System.Drawing.Color.Red
        Me.uneSummary_DA_C.Enabled = False
        Me.uneSummary_DA_C.Font = New System.Drawing.Font("Courier New", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.uneSummary_DA_C.FormatString = "#,##0;-#,##0"
        Me.uneSummary_DA_C.Location = New System.Drawing.Point(331, 96)
        Me.uneSummary_DA_C.MaskInput = "-nnn,nnn,nnn,nnn,nnn"
        Me.uneSummary_DA_C.Name = "uneSummary_DA_C"
        Me.uneSummary_DA_C.PromptChar = Global.Microsoft.VisualBasic.ChrW(32)
        Me.uneSummary_DA_C.Size = New System.Drawing.Size(92, 23)
        Me.uneSummary_DA_C.TabIndex = 165
        Me.uneSummary_DA_C.TabNavigation = Infragistics.Win.UltraWinMaskedEdit.MaskedEditTabNavigation.NextControl
        Me.uneSummary_DA_C.TabStop = False
        '
        'uneSummary_DA_J
        '
        Appearance9.BackColor = System.Drawing.Color.Red
        Appearance9.BackColorDisabled = System.Drawing.Color.Red
        Appearance9.FontData.BoldAsString = "False"
        Appearance9.FontData.Name = "Courier New"
        Appearance9.ForeColorDisabled = System.Drawing.Color.White
        Me.uneSummary_DA_J.Appearance = Appearance9
        Me.uneSummary_DA_J.BackColor = System.Drawing.Color.Red
        Me.uneSummary_DA_J.Enabled = False
        Me.uneSummary_DA_J.Font = New System.Drawing.Font("Courier New", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.uneSummary_DA_J.FormatString = "#,##0;-#,##0"
        Me.uneSummary_DA_J.Location = New System.Drawing.Point(202, 96)
        Me.uneSummary_DA_J.MaskInput = "-nnn,nnn,nnn,nnn,nnn"
        Me.uneSummary_DA_J.Name = "uneSummary_DA_J"
        Me.uneSummary_DA_J.PromptChar = Global.Microsoft.VisualBasic.ChrW(32)
        Me.uneSummary_DA_J.Size = New System.Drawing.Size(92, 23)
        Me.uneSummary_DA_J.TabIndex = 164
        Me.uneSummary_DA_J.TabNavigation = Infragistics.Win.UltraWinMaskedEdit.MaskedEditTabNavigation.NextControl
        Me.uneSummary_DA_J.TabStop = False
        '
        'uneSummaryNumChildren_C
        '
        Appearance10.BackColor = System.Drawing.Color.Red
        Appearance10.BackColorDisabled = System.Drawing.Color.Red
        Appearance10.FontData.BoldAsString = "False"
        Appearance10.FontData.Name = "Courier New"
        Appearance10.ForeColor = System.Drawing.Color.White
        Appearance10.ForeColorDisabled = System.Drawing.Color.White
        Me.uneSummaryNumChildren_C.Appearance = Appearance10
        Me.uneSummaryNumChildren_C.BackColor = System.Drawing.Color.Red
        Appearance11.BackColor = System.Drawing.SystemColors.Window
        Me.uneSummaryNumChildren_C.ButtonAppearance = Appearance11
        Me.uneSummaryNumChildren_C.Enabled = False
        Me.uneSummaryNumChildren_C.Font = New System.Drawing.Font("Courier New", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.uneSummaryNumChildren_C.FormatString = "#,##0;-#,##0"
        Me.uneSummaryNumChildren_C.Location = New System.Drawing.Point(392, 33)
        Me.uneSummaryNumChildren_C.MaskInput = "-nnn,nnn,nnn"
        Me.uneSummaryNumChildren_C.Name = "uneSummaryNumChildren_C"
        Me.uneSummaryNumChildren_C.Nullable = True
        Me.uneSummaryNumChildren_C.PromptChar = Global.Microsoft.VisualBasic.ChrW(32)
        Me.uneSummaryNumChildren_C.Size = New System.Drawing.Size(27, 23)
        Me.uneSummaryNumChildren_C.SpinButtonAlignment = Infragistics.Win.ButtonAlignment.Left
        Me.uneSummaryNumChildren_C.TabIndex = 6
        Me.uneSummaryNumChildren_C.TabNavigation = Infragistics.Win.UltraWinMaskedEdit.MaskedEditTabNavigation.NextControl
        Me.uneSummaryNumChildren_C.Value = Nothing
        '
        'uneSummaryNumChildren_J
        '
        Appearance12.BackColor = System.Drawing.Color.Red
        Appearance12.BackColorDisabled = System.Drawing.Color.Red
        Appearance12.FontData.BoldAsString = "False"
        Appearance12.FontData.Name = "Courier New"
        Appearance12.ForeColor = System.Drawing.Color.White
        Appearance12.ForeColorDisabled = System.Drawing.Color.White
        Me.uneSummaryNumChildren_J.Appearance = Appearance12
        Me.uneSummaryNumChildren_J.BackColor = System.Drawing.Color.Red
        Appearance13.BackColor = System.Drawing.SystemColors.Window
        Me.uneSummaryNumChildren_J.ButtonAppearance = Appearance13
        Me.uneSummaryNumChildren_J.Enabled = False
        Me.uneSummaryNumChildren_J.Font = New System.Drawing.Font("Courier New", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.uneSummaryNumChildren_J.FormatString = "#,##0;-#,##0"
        Me.uneSummaryNumChildren_J.Location = New System.Drawing.Point(267, 33)
        Me.uneSummaryNumChildren_J.MaskInput = "-nnn,nnn,nnn"
        Me.uneSummaryNumChildren_J.Name = "uneSummaryNumChildren_J"
        Me.uneSummaryNumChildren_J.Nullable = True
        Me.uneSummaryNumChildren_J.PromptChar = Global.Microsoft.VisualBasic.ChrW(32)
        Me.uneSummaryNumChildren_J.Size = New System.Drawing.Size(27, 23)
        Me.uneSummaryNumChildren_J.SpinButtonAlignment = Infragistics.Win.ButtonAlignment.Left
        Me.uneSummaryNumChildren_J.TabIndex = 3
        Me.uneSummaryNumChildren_J.TabNavigation = Infragistics.Win.UltraWinMaskedEdit.MaskedEditTabNavigation.NextControl
        Me.uneSummaryNumChildren_J.Value = Nothing
        '
        'Label47
        '
        Me.Label47.AutoSize = True
        Me.Label47.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label47.Location = New System.Drawing.Point(8, 183)
        Me.Label47.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label47.Name = "Label47"
        Me.Label47.Size = New System.Drawing.Size(82, 15)
        Me.Label47.TabIndex = 19
        Me.Label47.Text = "Grand Totals:"
        '
        'Label46
        '
        Me.Label46.AutoSize = True
        Me.Label46.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label46.Location = New System.Drawing.Point(8, 154)
        Me.Label46.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label46.Name = "Label46"
        Me.Label46.Size = New System.Drawing.Size(136, 15)
        Me.Label46.TabIndex = 16
        Me.Label46.Text = "SCHEDULE C: Personal"
        '
        'Label45
        '
        Me.Label45.AutoSize = True
        Me.Label45.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label45.Location = New System.Drawing.Point(8, 125)
        Me.Label45.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label45.Name = "Label45"
        Me.Label45.Size = New System.Drawing.Size(169, 15)
        Me.Label45.TabIndex = 13
        Me.Label45.Text = "SCHEDULE B: Transportation"
        '
        'Label44
        '
        Me.Label44.AutoSize = True
        Me.Label44.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label44.Location = New System.Drawing.Point(8, 96)
        Me.Label44.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label44.Name = "Label44"
        Me.Label44.Size = New System.Drawing.Size(132, 15)
        Me.Label44.TabIndex = 10
        Me.Label44.Text = "SCHEDULE A: Shelter  "
        '
        'Label57
        '
        Me.Label57.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label57.Location = New System.Drawing.Point(314, 19)
        Me.Label57.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label57.Name = "Label57"
        Me.Label57.Size = New System.Drawing.Size(110, 18)
        Me.Label57.TabIndex = 1
        Me.Label57.Text = "Current Life Style"
        '
        'Label63
        '
        Me.Label63.AutoSize = True
        Me.Label63.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label63.Location = New System.Drawing.Point(416, 34)
        Me.Label63.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label63.Name = "Label63"
        Me.Label63.Size = New System.Drawing.Size(0, 15)
        Me.Label63.TabIndex = 7
        '
        'Label62
        '
        Me.Label62.AutoSize = True
        Me.Label62.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label62.Location = New System.Drawing.Point(323, 51)
        Me.Label62.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label62.Name = "Label62"
        Me.Label62.Size = New System.Drawing.Size(62, 15)
        Me.Label62.TabIndex = 9
        Me.Label62.Text = "Child(ren)"
        '
        'Label61
        '
        Me.Label61.AutoSize = True
        Me.Label61.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label61.Location = New System.Drawing.Point(291, 34)
        Me.Label61.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label61.Name = "Label61"
        Me.Label61.Size = New System.Drawing.Size(0, 15)
        Me.Label61.TabIndex = 4
        '
        'Label60
        '
        Me.Label60.AutoSize = True
        Me.Label60.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label60.Location = New System.Drawing.Point(325, 35)
        Me.Label60.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label60.Name = "Label60"
        Me.Label60.Size = New System.Drawing.Size(64, 15)
        Me.Label60.TabIndex = 5
        Me.Label60.Text = "Yours and"
        '
        'Label59
        '
        Me.Label59.AutoSize = True
        Me.Label59.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label59.Location = New System.Drawing.Point(194, 51)
        Me.Label59.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label59.Name = "Label59"
        Me.Label59.Size = New System.Drawing.Size(62, 15)
        Me.Label59.TabIndex = 8
        Me.Label59.Text = "Child(ren)"
        '
        'Label58
        '
        Me.Label58.AutoSize = True
        Me.Label58.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label58.Location = New System.Drawing.Point(162, 35)
        Me.Label58.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label58.Name = "Label58"
        Me.Label58.Size = New System.Drawing.Size(103, 15)
        Me.Label58.TabIndex = 2
        Me.Label58.Text = " Family, including"
        '
        'Label56
        '
        Me.Label56.AutoSize = True
        Me.Label56.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label56.Location = New System.Drawing.Point(170, 19)
        Me.Label56.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label56.Name = "Label56"
        Me.Label56.Size = New System.Drawing.Size(90, 15)
        Me.Label56.TabIndex = 0
        Me.Label56.Text = "Joint Life Style"
        '
        'uccDC_LifeIns_J
        '
        Me.uccDC_LifeIns_J.BackColor = System.Drawing.Color.Transparent
        Me.uccDC_LifeIns_J.Location = New System.Drawing.Point(455, 1082)
        Me.uccDC_LifeIns_J.Name = "uccDC_LifeIns_J"
        Me.uccDC_LifeIns_J.ShowCalc = True
        Me.uccDC_LifeIns_J.ShowHelp = True
        Me.uccDC_LifeIns_J.Size = New System.Drawing.Size(128, 25)
        Me.uccDC_LifeIns_J.TabIndex = 78
        '
        'uccDC_Other1_J
        '
        Me.uccDC_Other1_J.BackColor = System.Drawing.Color.Transparent
        Me.uccDC_Other1_J.Location = New System.Drawing.Point(453, 1449)
        Me.uccDC_Other1_J.Name = "uccDC_Other1_J"
        Me.uccDC_Other1_J.ShowCalc = True
        Me.uccDC_Other1_J.ShowHelp = True
        Me.uccDC_Other1_J.Size = New System.Drawing.Size(128, 25)
        Me.uccDC_Other1_J.TabIndex = 97
        '
        'Label43
        '
        Me.Label43.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label43.Location = New System.Drawing.Point(7, 1630)
        Me.Label43.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label43.Name = "Label43"
        Me.Label43.Size = New System.Drawing.Size(706, 32)
        Me.Label43.TabIndex = 1
        Me.Label43.Text = "Please Note: If you are paying expense for a spouse or civil union partner and/or" & _
            " children not reflected in this budget, attach a schedule of such payments"
        '
        'uccDC_Alcohol_J
        '
        Me.uccDC_Alcohol_J.BackColor = System.Drawing.Color.Transparent
        Me.uccDC_Alcohol_J.Location = New System.Drawing.Point(453, 805)
        Me.uccDC_Alcohol_J.Name = "uccDC_Alcohol_J"
        Me.uccDC_Alcohol_J.ShowCalc = True
        Me.uccDC_Alcohol_J.ShowHelp = True
        Me.uccDC_Alcohol_J.Size = New System.Drawing.Size(128, 25)
        Me.uccDC_Alcohol_J.TabIndex = 59
        '
        'uccDC_Other3_C
        '
        Me.uccDC_Other3_C.BackColor = System.Drawing.Color.Transparent
        Me.uccDC_Other3_C.Location = New System.Drawing.Point(582, 1504)
        Me.uccDC_Other3_C.Name = "uccDC_Other3_C"
        Me.uccDC_Other3_C.ShowCalc = True
        Me.uccDC_Other3_C.ShowHelp = True
        Me.uccDC_Other3_C.Size = New System.Drawing.Size(128, 25)
        Me.uccDC_Other3_C.TabIndex = 104
        '
        'uccDC_LifeIns_C
        '
        Me.uccDC_LifeIns_C.BackColor = System.Drawing.Color.Transparent
        Me.uccDC_LifeIns_C.Location = New System.Drawing.Point(583, 1082)
        Me.uccDC_LifeIns_C.Name = "uccDC_LifeIns_C"
        Me.uccDC_LifeIns_C.ShowCalc = True
        Me.uccDC_LifeIns_C.ShowHelp = True
    End Sub
End Class
End Namespace
