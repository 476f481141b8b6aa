Imports CISAmountCtl
Imports CISCalcAmountCtl
Imports Infragistics.Win.UltraWinEditors
Imports Infragistics.Win.UltraWinGrid
Imports System.ComponentModel
Imports ElbeZa.CIS.Common.Util
Imports ElbeZa.CIS.Data
Imports ElbeZa.CIS.BO
Imports ElbeZa.CIS.Common
Imports ElbeZa.CIS.GUI.Controls.Util
Imports System.Windows.Forms

Namespace Controls

    Partial Public Class PartDC
        Inherits System.Windows.Forms.UserControl
        Implements ICISControl

#Region " Component Designer generated code "

        <System.Diagnostics.DebuggerStepThrough()>
        Private Sub InitializeComponentPart2()
            Dim Appearance117 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
            Dim Appearance120 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
            Dim Appearance118 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
            Dim Appearance121 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
            Dim Appearance122 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
            Dim Appearance123 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
            Dim Appearance124 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
            Dim Appearance125 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
            Dim Appearance126 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
            Dim Appearance115 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
            Dim Appearance116 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
            Dim Appearance114 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
            Dim Appearance119 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
            Dim Appearance127 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
            Dim Appearance128 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
            Me.grpHE3.Controls.Add(Me.uccDC_ChildrenLessons_Child)
            Me.grpHE3.Controls.Add(Me.uccDC_SchoolLunch_F)
            Me.grpHE3.Controls.Add(Me.uccDC_ChildrenLessons_F)
            Me.grpHE3.Controls.Add(Me.uccDC_MedIns_Child)
            Me.grpHE3.Controls.Add(Me.uccDC_Club_Child)
            Me.grpHE3.Controls.Add(Me.uccDC_DryCleaning_Child)
            Me.grpHE3.Controls.Add(Me.uccDC_Club_F)
            Me.grpHE3.Controls.Add(Me.uneDC_Total_Child)
            Me.grpHE3.Controls.Add(Me.uccDC_Psychiatric_F)
            Me.grpHE3.Controls.Add(Me.uneDC_Total_F)
            Me.grpHE3.Controls.Add(Me.uccDC_DayCare_M)
            Me.grpHE3.Controls.Add(Me.uneDC_Total_M)
            Me.grpHE3.Controls.Add(Me.uccDC_DryCleaning_F)
            Me.grpHE3.Controls.Add(Me.uccDC_Camps_M)
            Me.grpHE3.Controls.Add(Me.uccDC_MedIns_F)
            Me.grpHE3.Controls.Add(Me.uccDC_NewsPapers_M)
            Me.grpHE3.Controls.Add(Me.uccDC_Food_Child)
            Me.grpHE3.Controls.Add(Me.uccDC_DayCare_Child)
            Me.grpHE3.Controls.Add(Me.uccDC_Food_F)
            Me.grpHE3.Controls.Add(Me.uccDC_ParentEdu_M)
            Me.grpHE3.Controls.Add(Me.uccDC_DomesticHelp_M)
            Me.grpHE3.Controls.Add(Me.uccDC_Camps_Child)
            Me.grpHE3.Controls.Add(Me.uccDC_NonPresDrugs_M)
            Me.grpHE3.Controls.Add(Me.uccDC_NewsPapers_Child)
            Me.grpHE3.Controls.Add(Me.uccDC_DomesticHelp_Child)
            Me.grpHE3.Controls.Add(Me.uccDC_DayCare_F)
            Me.grpHE3.Controls.Add(Me.uccDC_Clothing_M)
            Me.grpHE3.Controls.Add(Me.uccDC_ParentEdu_Child)
            Me.grpHE3.Controls.Add(Me.uccDC_NonPresDrugs_Child)
            Me.grpHE3.Controls.Add(Me.uccDC_NewsPapers_F)
            Me.grpHE3.Controls.Add(Me.uccDC_DomesticHelp_F)
            Me.grpHE3.Controls.Add(Me.uccDC_Camps_F)
            Me.grpHE3.Controls.Add(Me.uccDC_Clothing_Child)
            Me.grpHE3.Controls.Add(Me.uccDC_ParentEdu_F)
            Me.grpHE3.Controls.Add(Me.uccDC_NonPresDrugs_F)
            Me.grpHE3.Controls.Add(Me.uccDC_Clothing_F)
            Me.grpHE3.Location = New System.Drawing.Point(720, 2)
            Me.grpHE3.Name = "grpHE3"
            Me.grpHE3.Size = New System.Drawing.Size(376, 1868)
            Me.grpHE3.TabIndex = 109
            Me.grpHE3.TabStop = False
            Me.grpHE3.Visible = False
            '
            'Label66
            '
            Me.Label66.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
            Me.Label66.Location = New System.Drawing.Point(108, 36)
            Me.Label66.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
            Me.Label66.Name = "Label66"
            Me.Label66.Size = New System.Drawing.Size(162, 18)
            Me.Label66.TabIndex = 167
            Me.Label66.Text = "(Data Not Required For CIS)"
            '
            'Label67
            '
            Me.Label67.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
            Me.Label67.Location = New System.Drawing.Point(117, 17)
            Me.Label67.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
            Me.Label67.Name = "Label67"
            Me.Label67.Size = New System.Drawing.Size(137, 18)
            Me.Label67.TabIndex = 166
            Me.Label67.Text = "Historical Expenditure"
            '
            'Label68
            '
            Me.Label68.AutoSize = True
            Me.Label68.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
            Me.Label68.Location = New System.Drawing.Point(278, 53)
            Me.Label68.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
            Me.Label68.Name = "Label68"
            Me.Label68.Size = New System.Drawing.Size(75, 15)
            Me.Label68.TabIndex = 170
            Me.Label68.Text = "For Children"
            '
            'Label69
            '
            Me.Label69.AutoSize = True
            Me.Label69.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
            Me.Label69.Location = New System.Drawing.Point(150, 55)
            Me.Label69.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
            Me.Label69.Name = "Label69"
            Me.Label69.Size = New System.Drawing.Size(86, 15)
            Me.Label69.TabIndex = 169
            Me.Label69.Text = "For Defendant"
            '
            'uneGrandTotal_Child
            '
            Appearance117.BackColor = System.Drawing.Color.Red
            Appearance117.BackColorDisabled = System.Drawing.Color.Red
            Appearance117.FontData.BoldAsString = "False"
            Appearance117.FontData.Name = "Courier New"
            Appearance117.ForeColorDisabled = System.Drawing.Color.White
            Me.uneGrandTotal_Child.Appearance = Appearance117
            Me.uneGrandTotal_Child.BackColor = System.Drawing.Color.Red
            Me.uneGrandTotal_Child.Enabled = False
            Me.uneGrandTotal_Child.Font = New System.Drawing.Font("Courier New", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
            Me.uneGrandTotal_Child.FormatString = "#,##0;-#,##0"
            Me.uneGrandTotal_Child.Location = New System.Drawing.Point(267, 1840)
            Me.uneGrandTotal_Child.MaskInput = "-nnn,nnn,nnn,nnn,nnn"
            Me.uneGrandTotal_Child.Name = "uneGrandTotal_Child"
            Me.uneGrandTotal_Child.PromptChar = Global.Microsoft.VisualBasic.ChrW(32)
            Me.uneGrandTotal_Child.Size = New System.Drawing.Size(92, 23)
            Me.uneGrandTotal_Child.TabIndex = 165
            Me.uneGrandTotal_Child.TabNavigation = Infragistics.Win.UltraWinMaskedEdit.MaskedEditTabNavigation.NextControl
            Me.uneGrandTotal_Child.TabStop = False
            '
            'uneGrandTotal_F
            '
            Appearance120.BackColor = System.Drawing.Color.Red
            Appearance120.BackColorDisabled = System.Drawing.Color.Red
            Appearance120.FontData.BoldAsString = "False"
            Appearance120.FontData.Name = "Courier New"
            Appearance120.ForeColorDisabled = System.Drawing.Color.White
            Me.uneGrandTotal_F.Appearance = Appearance120
            Me.uneGrandTotal_F.BackColor = System.Drawing.Color.Red
            Me.uneGrandTotal_F.Enabled = False
            Me.uneGrandTotal_F.Font = New System.Drawing.Font("Courier New", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
            Me.uneGrandTotal_F.FormatString = "#,##0;-#,##0"
            Me.uneGrandTotal_F.Location = New System.Drawing.Point(144, 1840)
            Me.uneGrandTotal_F.MaskInput = "-nnn,nnn,nnn,nnn,nnn"
            Me.uneGrandTotal_F.Name = "uneGrandTotal_F"
            Me.uneGrandTotal_F.PromptChar = Global.Microsoft.VisualBasic.ChrW(32)
            Me.uneGrandTotal_F.Size = New System.Drawing.Size(92, 23)
            Me.uneGrandTotal_F.TabIndex = 165
            Me.uneGrandTotal_F.TabNavigation = Infragistics.Win.UltraWinMaskedEdit.MaskedEditTabNavigation.NextControl
            Me.uneGrandTotal_F.TabStop = False
            '
            'Label70
            '
            Me.Label70.AutoSize = True
            Me.Label70.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
            Me.Label70.Location = New System.Drawing.Point(30, 55)
            Me.Label70.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
            Me.Label70.Name = "Label70"
            Me.Label70.Size = New System.Drawing.Size(71, 15)
            Me.Label70.TabIndex = 168
            Me.Label70.Text = "For Plaintiff"
            '
            'uneGrandTotal_M
            '
            Appearance118.BackColor = System.Drawing.Color.Red
            Appearance118.BackColorDisabled = System.Drawing.Color.Red
            Appearance118.FontData.BoldAsString = "False"
            Appearance118.FontData.Name = "Courier New"
            Appearance118.ForeColorDisabled = System.Drawing.Color.White
            Me.uneGrandTotal_M.Appearance = Appearance118
            Me.uneGrandTotal_M.BackColor = System.Drawing.Color.Red
            Me.uneGrandTotal_M.Enabled = False
            Me.uneGrandTotal_M.Font = New System.Drawing.Font("Courier New", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
            Me.uneGrandTotal_M.FormatString = "#,##0;-#,##0"
            Me.uneGrandTotal_M.Location = New System.Drawing.Point(23, 1842)
            Me.uneGrandTotal_M.MaskInput = "-nnn,nnn,nnn,nnn,nnn"
            Me.uneGrandTotal_M.Name = "uneGrandTotal_M"
            Me.uneGrandTotal_M.PromptChar = Global.Microsoft.VisualBasic.ChrW(32)
            Me.uneGrandTotal_M.Size = New System.Drawing.Size(92, 23)
            Me.uneGrandTotal_M.TabIndex = 164
            Me.uneGrandTotal_M.TabNavigation = Infragistics.Win.UltraWinMaskedEdit.MaskedEditTabNavigation.NextControl
            Me.uneGrandTotal_M.TabStop = False
            '
            'uccDC_Other3_M
            '
            Me.uccDC_Other3_M.BackColor = System.Drawing.Color.Transparent
            Me.uccDC_Other3_M.Location = New System.Drawing.Point(0, 1503)
            Me.uccDC_Other3_M.Name = "uccDC_Other3_M"
            Me.uccDC_Other3_M.ShowCalc = True
            Me.uccDC_Other3_M.ShowHelp = True
            Me.uccDC_Other3_M.Size = New System.Drawing.Size(128, 25)
            Me.uccDC_Other3_M.TabIndex = 126
            '
            'uneSummary_DC_Child
            '
            Appearance121.BackColor = System.Drawing.Color.Red
            Appearance121.BackColorDisabled = System.Drawing.Color.Red
            Appearance121.FontData.BoldAsString = "False"
            Appearance121.FontData.Name = "Courier New"
            Appearance121.ForeColorDisabled = System.Drawing.Color.White
            Me.uneSummary_DC_Child.Appearance = Appearance121
            Me.uneSummary_DC_Child.BackColor = System.Drawing.Color.Red
            Me.uneSummary_DC_Child.Enabled = False
            Me.uneSummary_DC_Child.Font = New System.Drawing.Font("Courier New", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
            Me.uneSummary_DC_Child.FormatString = "#,##0;-#,##0"
            Me.uneSummary_DC_Child.Location = New System.Drawing.Point(267, 1811)
            Me.uneSummary_DC_Child.MaskInput = "-nnn,nnn,nnn,nnn,nnn"
            Me.uneSummary_DC_Child.Name = "uneSummary_DC_Child"
            Me.uneSummary_DC_Child.PromptChar = Global.Microsoft.VisualBasic.ChrW(32)
            Me.uneSummary_DC_Child.Size = New System.Drawing.Size(92, 23)
            Me.uneSummary_DC_Child.TabIndex = 165
            Me.uneSummary_DC_Child.TabNavigation = Infragistics.Win.UltraWinMaskedEdit.MaskedEditTabNavigation.NextControl
            Me.uneSummary_DC_Child.TabStop = False
            '
            'uneSummary_DC_F
            '
            Appearance122.BackColor = System.Drawing.Color.Red
            Appearance122.BackColorDisabled = System.Drawing.Color.Red
            Appearance122.FontData.BoldAsString = "False"
            Appearance122.FontData.Name = "Courier New"
            Appearance122.ForeColorDisabled = System.Drawing.Color.White
            Me.uneSummary_DC_F.Appearance = Appearance122
            Me.uneSummary_DC_F.BackColor = System.Drawing.Color.Red
            Me.uneSummary_DC_F.Enabled = False
            Me.uneSummary_DC_F.Font = New System.Drawing.Font("Courier New", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
            Me.uneSummary_DC_F.FormatString = "#,##0;-#,##0"
            Me.uneSummary_DC_F.Location = New System.Drawing.Point(144, 1811)
            Me.uneSummary_DC_F.MaskInput = "-nnn,nnn,nnn,nnn,nnn"
            Me.uneSummary_DC_F.Name = "uneSummary_DC_F"
            Me.uneSummary_DC_F.PromptChar = Global.Microsoft.VisualBasic.ChrW(32)
            Me.uneSummary_DC_F.Size = New System.Drawing.Size(92, 23)
            Me.uneSummary_DC_F.TabIndex = 165
            Me.uneSummary_DC_F.TabNavigation = Infragistics.Win.UltraWinMaskedEdit.MaskedEditTabNavigation.NextControl
            Me.uneSummary_DC_F.TabStop = False
            '
            'uccDC_LifeIns_M
            '
            Me.uccDC_LifeIns_M.BackColor = System.Drawing.Color.Transparent
            Me.uccDC_LifeIns_M.Location = New System.Drawing.Point(1, 1080)
            Me.uccDC_LifeIns_M.Name = "uccDC_LifeIns_M"
            Me.uccDC_LifeIns_M.ShowCalc = True
            Me.uccDC_LifeIns_M.ShowHelp = True
            Me.uccDC_LifeIns_M.Size = New System.Drawing.Size(128, 25)
            Me.uccDC_LifeIns_M.TabIndex = 99
            '
            'uneSummary_DC_M
            '
            Appearance123.BackColor = System.Drawing.Color.Red
            Appearance123.BackColorDisabled = System.Drawing.Color.Red
            Appearance123.FontData.BoldAsString = "False"
            Appearance123.FontData.Name = "Courier New"
            Appearance123.ForeColorDisabled = System.Drawing.Color.White
            Me.uneSummary_DC_M.Appearance = Appearance123
            Me.uneSummary_DC_M.BackColor = System.Drawing.Color.Red
            Me.uneSummary_DC_M.Enabled = False
            Me.uneSummary_DC_M.Font = New System.Drawing.Font("Courier New", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
            Me.uneSummary_DC_M.FormatString = "#,##0;-#,##0"
            Me.uneSummary_DC_M.Location = New System.Drawing.Point(23, 1813)
            Me.uneSummary_DC_M.MaskInput = "-nnn,nnn,nnn,nnn,nnn"
            Me.uneSummary_DC_M.Name = "uneSummary_DC_M"
            Me.uneSummary_DC_M.PromptChar = Global.Microsoft.VisualBasic.ChrW(32)
            Me.uneSummary_DC_M.Size = New System.Drawing.Size(92, 23)
            Me.uneSummary_DC_M.TabIndex = 164
            Me.uneSummary_DC_M.TabNavigation = Infragistics.Win.UltraWinMaskedEdit.MaskedEditTabNavigation.NextControl
            Me.uneSummary_DC_M.TabStop = False
            '
            'uccDC_Other1_M
            '
            Me.uccDC_Other1_M.BackColor = System.Drawing.Color.Transparent
            Me.uccDC_Other1_M.Location = New System.Drawing.Point(0, 1447)
            Me.uccDC_Other1_M.Name = "uccDC_Other1_M"
            Me.uccDC_Other1_M.ShowCalc = True
            Me.uccDC_Other1_M.ShowHelp = True
            Me.uccDC_Other1_M.Size = New System.Drawing.Size(128, 25)
            Me.uccDC_Other1_M.TabIndex = 120
            '
            'uneSummary_DB_Child
            '
            Appearance124.BackColor = System.Drawing.Color.Red
            Appearance124.BackColorDisabled = System.Drawing.Color.Red
            Appearance124.FontData.BoldAsString = "False"
            Appearance124.FontData.Name = "Courier New"
            Appearance124.ForeColorDisabled = System.Drawing.Color.White
            Me.uneSummary_DB_Child.Appearance = Appearance124
            Me.uneSummary_DB_Child.BackColor = System.Drawing.Color.Red
            Me.uneSummary_DB_Child.Enabled = False
            Me.uneSummary_DB_Child.Font = New System.Drawing.Font("Courier New", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
            Me.uneSummary_DB_Child.FormatString = "#,##0;-#,##0"
            Me.uneSummary_DB_Child.Location = New System.Drawing.Point(267, 1783)
            Me.uneSummary_DB_Child.MaskInput = "-nnn,nnn,nnn,nnn,nnn"
            Me.uneSummary_DB_Child.Name = "uneSummary_DB_Child"
            Me.uneSummary_DB_Child.PromptChar = Global.Microsoft.VisualBasic.ChrW(32)
            Me.uneSummary_DB_Child.Size = New System.Drawing.Size(92, 23)
            Me.uneSummary_DB_Child.TabIndex = 165
            Me.uneSummary_DB_Child.TabNavigation = Infragistics.Win.UltraWinMaskedEdit.MaskedEditTabNavigation.NextControl
            Me.uneSummary_DB_Child.TabStop = False
            '
            'uneSummary_DB_F
            '
            Appearance125.BackColor = System.Drawing.Color.Red
            Appearance125.BackColorDisabled = System.Drawing.Color.Red
            Appearance125.FontData.BoldAsString = "False"
            Appearance125.FontData.Name = "Courier New"
            Appearance125.ForeColorDisabled = System.Drawing.Color.White
            Me.uneSummary_DB_F.Appearance = Appearance125
            Me.uneSummary_DB_F.BackColor = System.Drawing.Color.Red
            Me.uneSummary_DB_F.Enabled = False
            Me.uneSummary_DB_F.Font = New System.Drawing.Font("Courier New", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
            Me.uneSummary_DB_F.FormatString = "#,##0;-#,##0"
            Me.uneSummary_DB_F.Location = New System.Drawing.Point(144, 1783)
            Me.uneSummary_DB_F.MaskInput = "-nnn,nnn,nnn,nnn,nnn"
            Me.uneSummary_DB_F.Name = "uneSummary_DB_F"
            Me.uneSummary_DB_F.PromptChar = Global.Microsoft.VisualBasic.ChrW(32)
            Me.uneSummary_DB_F.Size = New System.Drawing.Size(92, 23)
            Me.uneSummary_DB_F.TabIndex = 165
            Me.uneSummary_DB_F.TabNavigation = Infragistics.Win.UltraWinMaskedEdit.MaskedEditTabNavigation.NextControl
            Me.uneSummary_DB_F.TabStop = False
            '
            'uccDC_OtherFlyObligation_Child
            '
            Me.uccDC_OtherFlyObligation_Child.BackColor = System.Drawing.Color.Transparent
            Me.uccDC_OtherFlyObligation_Child.Location = New System.Drawing.Point(250, 1004)
            Me.uccDC_OtherFlyObligation_Child.Name = "uccDC_OtherFlyObligation_Child"
            Me.uccDC_OtherFlyObligation_Child.ShowCalc = True
            Me.uccDC_OtherFlyObligation_Child.ShowHelp = True
            Me.uccDC_OtherFlyObligation_Child.Size = New System.Drawing.Size(128, 25)
            Me.uccDC_OtherFlyObligation_Child.TabIndex = 95
            '
            'uneSummary_DB_M
            '
            Appearance126.BackColor = System.Drawing.Color.Red
            Appearance126.BackColorDisabled = System.Drawing.Color.Red
            Appearance126.FontData.BoldAsString = "False"
            Appearance126.FontData.Name = "Courier New"
            Appearance126.ForeColorDisabled = System.Drawing.Color.White
            Me.uneSummary_DB_M.Appearance = Appearance126
            Me.uneSummary_DB_M.BackColor = System.Drawing.Color.Red
            Me.uneSummary_DB_M.Enabled = False
            Me.uneSummary_DB_M.Font = New System.Drawing.Font("Courier New", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
            Me.uneSummary_DB_M.FormatString = "#,##0;-#,##0"
            Me.uneSummary_DB_M.Location = New System.Drawing.Point(23, 1785)
            Me.uneSummary_DB_M.MaskInput = "-nnn,nnn,nnn,nnn,nnn"
            Me.uneSummary_DB_M.Name = "uneSummary_DB_M"
            Me.uneSummary_DB_M.PromptChar = Global.Microsoft.VisualBasic.ChrW(32)
            Me.uneSummary_DB_M.Size = New System.Drawing.Size(92, 23)
            Me.uneSummary_DB_M.TabIndex = 164
            Me.uneSummary_DB_M.TabNavigation = Infragistics.Win.UltraWinMaskedEdit.MaskedEditTabNavigation.NextControl
            Me.uneSummary_DB_M.TabStop = False
            '
            'uccDC_Other3_Child
            '
            Me.uccDC_Other3_Child.BackColor = System.Drawing.Color.Transparent
            Me.uccDC_Other3_Child.Location = New System.Drawing.Point(248, 1503)
            Me.uccDC_Other3_Child.Name = "uccDC_Other3_Child"
            Me.uccDC_Other3_Child.ShowCalc = True
            Me.uccDC_Other3_Child.ShowHelp = True
            Me.uccDC_Other3_Child.Size = New System.Drawing.Size(128, 25)
            Me.uccDC_Other3_Child.TabIndex = 128
            '
            'uneSummary_DA_Child
            '
            Appearance115.BackColor = System.Drawing.Color.Red
            Appearance115.BackColorDisabled = System.Drawing.Color.Red
            Appearance115.FontData.BoldAsString = "False"
            Appearance115.FontData.Name = "Courier New"
            Appearance115.ForeColorDisabled = System.Drawing.Color.White
            Me.uneSummary_DA_Child.Appearance = Appearance115
            Me.uneSummary_DA_Child.BackColor = System.Drawing.Color.Red
            Me.uneSummary_DA_Child.Enabled = False
            Me.uneSummary_DA_Child.Font = New System.Drawing.Font("Courier New", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
            Me.uneSummary_DA_Child.FormatString = "#,##0;-#,##0"
            Me.uneSummary_DA_Child.Location = New System.Drawing.Point(267, 1755)
            Me.uneSummary_DA_Child.MaskInput = "-nnn,nnn,nnn,nnn,nnn"
            Me.uneSummary_DA_Child.Name = "uneSummary_DA_Child"
            Me.uneSummary_DA_Child.PromptChar = Global.Microsoft.VisualBasic.ChrW(32)
            Me.uneSummary_DA_Child.Size = New System.Drawing.Size(92, 23)
            Me.uneSummary_DA_Child.TabIndex = 165
            Me.uneSummary_DA_Child.TabNavigation = Infragistics.Win.UltraWinMaskedEdit.MaskedEditTabNavigation.NextControl
            Me.uneSummary_DA_Child.TabStop = False
            '
            'uneSummary_DA_F
            '
            Appearance116.BackColor = System.Drawing.Color.Red
            Appearance116.BackColorDisabled = System.Drawing.Color.Red
            Appearance116.FontData.BoldAsString = "False"
            Appearance116.FontData.Name = "Courier New"
            Appearance116.ForeColorDisabled = System.Drawing.Color.White
            Me.uneSummary_DA_F.Appearance = Appearance116
            Me.uneSummary_DA_F.BackColor = System.Drawing.Color.Red
            Me.uneSummary_DA_F.Enabled = False
            Me.uneSummary_DA_F.Font = New System.Drawing.Font("Courier New", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
            Me.uneSummary_DA_F.FormatString = "#,##0;-#,##0"
            Me.uneSummary_DA_F.Location = New System.Drawing.Point(144, 1755)
            Me.uneSummary_DA_F.MaskInput = "-nnn,nnn,nnn,nnn,nnn"
            Me.uneSummary_DA_F.Name = "uneSummary_DA_F"
            Me.uneSummary_DA_F.PromptChar = Global.Microsoft.VisualBasic.ChrW(32)
            Me.uneSummary_DA_F.Size = New System.Drawing.Size(92, 23)
            Me.uneSummary_DA_F.TabIndex = 165
            Me.uneSummary_DA_F.TabNavigation = Infragistics.Win.UltraWinMaskedEdit.MaskedEditTabNavigation.NextControl
            Me.uneSummary_DA_F.TabStop = False
            '
            'uneDC_DebtService_Child
            '
            Appearance114.BackColorDisabled = System.Drawing.Color.Red
            Appearance114.ForeColorDisabled = System.Drawing.Color.White
            Me.uneDC_DebtService_Child.Appearance = Appearance114
            Me.uneDC_DebtService_Child.Font = New System.Drawing.Font("Courier New", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
            Me.uneDC_DebtService_Child.FormatString = "#,##0;-#,##0"
            Me.uneDC_DebtService_Child.Location = New System.Drawing.Point(258, 1233)
            Me.uneDC_DebtService_Child.MaskInput = "-n,nnn,nnn"
            Me.uneDC_DebtService_Child.Name = "uneDC_DebtService_Child"
            Me.uneDC_DebtService_Child.Nullable = True
            Me.uneDC_DebtService_Child.PromptChar = Global.Microsoft.VisualBasic.ChrW(32)
            Me.uneDC_DebtService_Child.Size = New System.Drawing.Size(92, 23)
            Me.uneDC_DebtService_Child.SpinButtonAlignment = Infragistics.Win.ButtonAlignment.Left
            Me.uneDC_DebtService_Child.TabIndex = 107
            Me.uneDC_DebtService_Child.TabNavigation = Infragistics.Win.UltraWinMaskedEdit.MaskedEditTabNavigation.NextControl
            Me.uneDC_DebtService_Child.Value = Nothing
            '
            'uneSummary_DA_M
            '
            Appearance119.BackColor = System.Drawing.Color.Red
            Appearance119.BackColorDisabled = System.Drawing.Color.Red
            Appearance119.FontData.BoldAsString = "False"
            Appearance119.FontData.Name = "Courier New"
            Appearance119.ForeColorDisabled = System.Drawing.Color.White
            Me.uneSummary_DA_M.Appearance = Appearance119
            Me.uneSummary_DA_M.BackColor = System.Drawing.Color.Red
            Me.uneSummary_DA_M.Enabled = False
            Me.uneSummary_DA_M.Font = New System.Drawing.Font("Courier New", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
            Me.uneSummary_DA_M.FormatString = "#,##0;-#,##0"
            Me.uneSummary_DA_M.Location = New System.Drawing.Point(23, 1757)
            Me.uneSummary_DA_M.MaskInput = "-nnn,nnn,nnn,nnn,nnn"
            Me.uneSummary_DA_M.Name = "uneSummary_DA_M"
            Me.uneSummary_DA_M.PromptChar = Global.Microsoft.VisualBasic.ChrW(32)
            Me.uneSummary_DA_M.Size = New System.Drawing.Size(92, 23)
            Me.uneSummary_DA_M.TabIndex = 164
            Me.uneSummary_DA_M.TabNavigation = Infragistics.Win.UltraWinMaskedEdit.MaskedEditTabNavigation.NextControl
            Me.uneSummary_DA_M.TabStop = False
            '
            'uccDC_ProfessionalExp1_M
            '
            Me.uccDC_ProfessionalExp1_M.BackColor = System.Drawing.Color.Transparent
            Me.uccDC_ProfessionalExp1_M.Location = New System.Drawing.Point(1, 1366)
            Me.uccDC_ProfessionalExp1_M.Name = "uccDC_ProfessionalExp1_M"
            Me.uccDC_ProfessionalExp1_M.ShowCalc = True
            Me.uccDC_ProfessionalExp1_M.ShowHelp = True
            Me.uccDC_ProfessionalExp1_M.Size = New System.Drawing.Size(128, 25)
            Me.uccDC_ProfessionalExp1_M.TabIndex = 111
            '
            'uccDC_LifeIns_Child
            '
            Me.uccDC_LifeIns_Child.BackColor = System.Drawing.Color.Transparent
            Me.uccDC_LifeIns_Child.Location = New System.Drawing.Point(249, 1080)
            Me.uccDC_LifeIns_Child.Name = "uccDC_LifeIns_Child"
            Me.uccDC_LifeIns_Child.ShowCalc = True
            Me.uccDC_LifeIns_Child.ShowHelp = True
            Me.uccDC_LifeIns_Child.Size = New System.Drawing.Size(128, 25)
            Me.uccDC_LifeIns_Child.TabIndex = 101
            '
            'uccDC_Other3_F
            '
            Me.uccDC_Other3_F.BackColor = System.Drawing.Color.Transparent
            Me.uccDC_Other3_F.Location = New System.Drawing.Point(126, 1504)
            Me.uccDC_Other3_F.Name = "uccDC_Other3_F"
            Me.uccDC_Other3_F.ShowCalc = True
            Me.uccDC_Other3_F.ShowHelp = True
            Me.uccDC_Other3_F.Size = New System.Drawing.Size(128, 25)
            Me.uccDC_Other3_F.TabIndex = 127
            '
            'uneDC_DebtService_F
            '
            Appearance127.BackColorDisabled = System.Drawing.Color.Red
            Appearance127.ForeColorDisabled = System.Drawing.Color.White
            Me.uneDC_DebtService_F.Appearance = Appearance127
            Me.uneDC_DebtService_F.Font = New System.Drawing.Font("Courier New", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
            Me.uneDC_DebtService_F.FormatString = "#,##0;-#,##0"
            Me.uneDC_DebtService_F.Location = New System.Drawing.Point(136, 1233)
            Me.uneDC_DebtService_F.MaskInput = "-n,nnn,nnn"
            Me.uneDC_DebtService_F.Name = "uneDC_DebtService_F"
            Me.uneDC_DebtService_F.Nullable = True
            Me.uneDC_DebtService_F.PromptChar = Global.Microsoft.VisualBasic.ChrW(32)
            Me.uneDC_DebtService_F.Size = New System.Drawing.Size(92, 23)
            Me.uneDC_DebtService_F.SpinButtonAlignment = Infragistics.Win.ButtonAlignment.Left
            Me.uneDC_DebtService_F.TabIndex = 106
            Me.uneDC_DebtService_F.TabNavigation = Infragistics.Win.UltraWinMaskedEdit.MaskedEditTabNavigation.NextControl
            Me.uneDC_DebtService_F.Value = Nothing
            '
            'uccDC_Other1_Child
            '
            Me.uccDC_Other1_Child.BackColor = System.Drawing.Color.Transparent
            Me.uccDC_Other1_Child.Location = New System.Drawing.Point(248, 1447)
            Me.uccDC_Other1_Child.Name = "uccDC_Other1_Child"
            Me.uccDC_Other1_Child.ShowCalc = True
            Me.uccDC_Other1_Child.ShowHelp = True
            Me.uccDC_Other1_Child.Size = New System.Drawing.Size(128, 25)
            Me.uccDC_Other1_Child.TabIndex = 122
            '
            'uccDC_ThisFlyObligation_Child
            '
            Me.uccDC_ThisFlyObligation_Child.BackColor = System.Drawing.Color.Transparent
            Me.uccDC_ThisFlyObligation_Child.Location = New System.Drawing.Point(250, 976)
            Me.uccDC_ThisFlyObligation_Child.Name = "uccDC_ThisFlyObligation_Child"
            Me.uccDC_ThisFlyObligation_Child.ShowCalc = True
            Me.uccDC_ThisFlyObligation_Child.ShowHelp = True
            Me.uccDC_ThisFlyObligation_Child.Size = New System.Drawing.Size(128, 25)
            Me.uccDC_ThisFlyObligation_Child.TabIndex = 92
            '
            'uccDC_Other1_F
            '
            Me.uccDC_Other1_F.BackColor = System.Drawing.Color.Transparent
            Me.uccDC_Other1_F.Location = New System.Drawing.Point(126, 1448)
            Me.uccDC_Other1_F.Name = "uccDC_Other1_F"
            Me.uccDC_Other1_F.ShowCalc = True
            Me.uccDC_Other1_F.ShowHelp = True
            Me.uccDC_Other1_F.Size = New System.Drawing.Size(128, 25)
            Me.uccDC_Other1_F.TabIndex = 121
            '
            'uneDC_DebtService_M
            '
            Appearance128.BackColorDisabled = System.Drawing.Color.Red
            Appearance128.ForeColorDisabled = System.Drawing.Color.White
            Me.uneDC_DebtService_M.Appearance = Appearance128
            Me.uneDC_DebtService_M.Font = New System.Drawing.Font("Courier New", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
            Me.uneDC_DebtService_M.FormatString = "#,##0;-#,##0"
            Me.uneDC_DebtService_M.Location = New System.Drawing.Point(23, 1233)
            Me.uneDC_DebtService_M.MaskInput = "-n,nnn,nnn"
            Me.uneDC_DebtService_M.Name = "uneDC_DebtService_M"
            Me.uneDC_DebtService_M.Nullable = True
            Me.uneDC_DebtService_M.PromptChar = Global.Microsoft.VisualBasic.ChrW(32)
            Me.uneDC_DebtService_M.Size = New System.Drawing.Size(92, 23)
            Me.uneDC_DebtService_M.SpinButtonAlignment = Infragistics.Win.ButtonAlignment.Left
            Me.uneDC_DebtService_M.TabIndex = 105
            Me.uneDC_DebtService_M.TabNavigation = Infragistics.Win.UltraWinMaskedEdit.MaskedEditTabNavigation.NextControl
            Me.uneDC_DebtService_M.Value = Nothing
            '
            'uccDC_ProfessionalExp1_Child
            '
            Me.uccDC_ProfessionalExp1_Child.BackColor = System.Drawing.Color.Transparent
            Me.uccDC_ProfessionalExp1_Child.Location = New System.Drawing.Point(249, 1366)
            Me.uccDC_ProfessionalExp1_Child.Name = "uccDC_ProfessionalExp1_Child"
            Me.uccDC_ProfessionalExp1_Child.ShowCalc = True
            Me.uccDC_ProfessionalExp1_Child.ShowHelp = True
            Me.uccDC_ProfessionalExp1_Child.Size = New System.Drawing.Size(128, 25)
            Me.uccDC_ProfessionalExp1_Child.TabIndex = 113
            '
            'uccDC_LifeIns_F
            '
            Me.uccDC_LifeIns_F.BackColor = System.Drawing.Color.Transparent
            Me.uccDC_LifeIns_F.Location = New System.Drawing.Point(127, 1080)
            Me.uccDC_LifeIns_F.Name = "uccDC_LifeIns_F"
            Me.uccDC_LifeIns_F.ShowCalc = True
            Me.uccDC_LifeIns_F.ShowHelp = True
            Me.uccDC_LifeIns_F.Size = New System.Drawing.Size(128, 25)
            Me.uccDC_LifeIns_F.TabIndex = 100
            '
            'uccDC_ProfessionalExp1_F
            '
            Me.uccDC_ProfessionalExp1_F.BackColor = System.Drawing.Color.Transparent
            Me.uccDC_ProfessionalExp1_F.Location = New System.Drawing.Point(127, 1366)
            Me.uccDC_ProfessionalExp1_F.Name = "uccDC_ProfessionalExp1_F"
            Me.uccDC_ProfessionalExp1_F.ShowCalc = True
            Me.uccDC_ProfessionalExp1_F.ShowHelp = True
            Me.uccDC_ProfessionalExp1_F.Size = New System.Drawing.Size(128, 25)
            Me.uccDC_ProfessionalExp1_F.TabIndex = 112
            '
            'uccDC_Alcohol_M
            '
            Me.uccDC_Alcohol_M.BackColor = System.Drawing.Color.Transparent
            Me.uccDC_Alcohol_M.Location = New System.Drawing.Point(1, 804)
            Me.uccDC_Alcohol_M.Name = "uccDC_Alcohol_M"
            Me.uccDC_Alcohol_M.ShowCalc = True
            Me.uccDC_Alcohol_M.ShowHelp = True
            Me.uccDC_Alcohol_M.Size = New System.Drawing.Size(128, 25)
            Me.uccDC_Alcohol_M.TabIndex = 75
            '
            'uccDC_Other_M
            '
            Me.uccDC_Other_M.BackColor = System.Drawing.Color.Transparent
            Me.uccDC_Other_M.Location = New System.Drawing.Point(0, 1421)
            Me.uccDC_Other_M.Name = "uccDC_Other_M"
            Me.uccDC_Other_M.ShowCalc = True
            Me.uccDC_Other_M.ShowHelp = True
            Me.uccDC_Other_M.Size = New System.Drawing.Size(128, 25)
            Me.uccDC_Other_M.TabIndex = 117
            '
            'uccDC_TaxReserve_M
            '
            Me.uccDC_TaxReserve_M.BackColor = System.Drawing.Color.Transparent
            Me.uccDC_TaxReserve_M.Location = New System.Drawing.Point(1, 1053)
            Me.uccDC_TaxReserve_M.Name = "uccDC_TaxReserve_M"
            Me.uccDC_TaxReserve_M.ShowCalc = True
            Me.uccDC_TaxReserve_M.ShowHelp = True
            Me.uccDC_TaxReserve_M.Size = New System.Drawing.Size(128, 25)
            Me.uccDC_TaxReserve_M.TabIndex = 96
            '
            'uccDC_ParentingTime_M
            '
            Me.uccDC_ParentingTime_M.BackColor = System.Drawing.Color.Transparent
            Me.uccDC_ParentingTime_M.Location = New System.Drawing.Point(1, 1310)
            Me.uccDC_ParentingTime_M.Name = "uccDC_ParentingTime_M"
            Me.uccDC_ParentingTime_M.ShowCalc = True
            Me.uccDC_ParentingTime_M.ShowHelp = True
            Me.uccDC_ParentingTime_M.Size = New System.Drawing.Size(128, 25)
            Me.uccDC_ParentingTime_M.TabIndex = 108
            '
            'uccDC_Other_Child
            '
            Me.uccDC_Other_Child.BackColor = System.Drawing.Color.Transparent
            Me.uccDC_Other_Child.Location = New System.Drawing.Point(248, 1421)
            Me.uccDC_Other_Child.Name = "uccDC_Other_Child"
            Me.uccDC_Other_Child.ShowCalc = True
            Me.uccDC_Other_Child.ShowHelp = True
            Me.uccDC_Other_Child.Size = New System.Drawing.Size(128, 25)
            Me.uccDC_Other_Child.TabIndex = 119
            '
            'uccDC_TaxReserve_Child
            '
            Me.uccDC_TaxReserve_Child.BackColor = System.Drawing.Color.Transparent
            Me.uccDC_TaxReserve_Child.Location = New System.Drawing.Point(249, 1053)
            Me.uccDC_TaxReserve_Child.Name = "uccDC_TaxReserve_Child"
            Me.uccDC_TaxReserve_Child.ShowCalc = True
            Me.uccDC_TaxReserve_Child.ShowHelp = True
            Me.uccDC_TaxReserve_Child.Size = New System.Drawing.Size(128, 25)
            Me.uccDC_TaxReserve_Child.TabIndex = 98
            '
            'uccDC_Other_F
            '
            Me.uccDC_Other_F.BackColor = System.Drawing.Color.Transparent
            Me.uccDC_Other_F.Location = New System.Drawing.Point(126, 1422)
            Me.uccDC_Other_F.Name = "uccDC_Other_F"
            Me.uccDC_Other_F.ShowCalc = True
            Me.uccDC_Other_F.ShowHelp = True
            Me.uccDC_Other_F.Size = New System.Drawing.Size(128, 25)
            Me.uccDC_Other_F.TabIndex = 118
            '
            'uccDC_Orthodontic_M
            '
            Me.uccDC_Orthodontic_M.BackColor = System.Drawing.Color.Transparent
            Me.uccDC_Orthodontic_M.Location = New System.Drawing.Point(0, 449)
            Me.uccDC_Orthodontic_M.Name = "uccDC_Orthodontic_M"
            Me.uccDC_Orthodontic_M.ShowCalc = True
            Me.uccDC_Orthodontic_M.ShowHelp = True
            Me.uccDC_Orthodontic_M.Size = New System.Drawing.Size(128, 25)
            Me.uccDC_Orthodontic_M.TabIndex = 39
            '
            'uccDC_ParentingTime_Child
            '
            Me.uccDC_ParentingTime_Child.BackColor = System.Drawing.Color.Transparent
            Me.uccDC_ParentingTime_Child.Location = New System.Drawing.Point(249, 1310)
            Me.uccDC_ParentingTime_Child.Name = "uccDC_ParentingTime_Child"
            Me.uccDC_ParentingTime_Child.ShowCalc = True
            Me.uccDC_ParentingTime_Child.ShowHelp = True
            Me.uccDC_ParentingTime_Child.Size = New System.Drawing.Size(128, 25)
            Me.uccDC_ParentingTime_Child.TabIndex = 110
            '
            'uccDC_TaxReserve_F
            '
            Me.uccDC_TaxReserve_F.BackColor = System.Drawing.Color.Transparent
            Me.uccDC_TaxReserve_F.Location = New System.Drawing.Point(127, 1053)
            Me.uccDC_TaxReserve_F.Name = "uccDC_TaxReserve_F"
            Me.uccDC_TaxReserve_F.ShowCalc = True
            Me.uccDC_TaxReserve_F.ShowHelp = True
            Me.uccDC_TaxReserve_F.Size = New System.Drawing.Size(128, 25)
            Me.uccDC_TaxReserve_F.TabIndex = 97
            '
            'uccDC_ParentingTime_F
            '
            Me.uccDC_ParentingTime_F.BackColor = System.Drawing.Color.Transparent
            Me.uccDC_ParentingTime_F.Location = New System.Drawing.Point(127, 1310)
            Me.uccDC_ParentingTime_F.Name = "uccDC_ParentingTime_F"
            Me.uccDC_ParentingTime_F.ShowCalc = True
            Me.uccDC_ParentingTime_F.ShowHelp = True
            Me.uccDC_ParentingTime_F.Size = New System.Drawing.Size(128, 25)
            Me.uccDC_ParentingTime_F.TabIndex = 109
            '
            'uccDC_PrivateSchool_M
            '
            Me.uccDC_PrivateSchool_M.BackColor = System.Drawing.Color.Transparent
            Me.uccDC_PrivateSchool_M.Location = New System.Drawing.Point(1, 639)
            Me.uccDC_PrivateSchool_M.Name = "uccDC_PrivateSchool_M"
            Me.uccDC_PrivateSchool_M.ShowCalc = True
            Me.uccDC_PrivateSchool_M.ShowHelp = True
            Me.uccDC_PrivateSchool_M.Size = New System.Drawing.Size(128, 25)
            Me.uccDC_PrivateSchool_M.TabIndex = 57
            '
            'uccDC_Other4_M
            '
            Me.uccDC_Other4_M.BackColor = System.Drawing.Color.Transparent
            Me.uccDC_Other4_M.Location = New System.Drawing.Point(0, 1530)
            Me.uccDC_Other4_M.Name = "uccDC_Other4_M"
            Me.uccDC_Other4_M.ShowCalc = True
            Me.uccDC_Other4_M.ShowHelp = True
            Me.uccDC_Other4_M.Size = New System.Drawing.Size(128, 25)
            Me.uccDC_Other4_M.TabIndex = 129
            '
            'uccDC_Savings_M
            '
            Me.uccDC_Savings_M.BackColor = System.Drawing.Color.Transparent
            Me.uccDC_Savings_M.Location = New System.Drawing.Point(1, 1107)
            Me.uccDC_Savings_M.Name = "uccDC_Savings_M"
            Me.uccDC_Savings_M.ShowCalc = True
            Me.uccDC_Savings_M.ShowHelp = True
            Me.uccDC_Savings_M.Size = New System.Drawing.Size(128, 25)
            Me.uccDC_Savings_M.TabIndex = 102
            '
            'uccDC_ProfessionalExp2_M
            '
            Me.uccDC_ProfessionalExp2_M.BackColor = System.Drawing.Color.Transparent
            Me.uccDC_ProfessionalExp2_M.Location = New System.Drawing.Point(0, 1394)
            Me.uccDC_ProfessionalExp2_M.Name = "uccDC_ProfessionalExp2_M"
            Me.uccDC_ProfessionalExp2_M.ShowCalc = True
            Me.uccDC_ProfessionalExp2_M.ShowHelp = True
            Me.uccDC_ProfessionalExp2_M.Size = New System.Drawing.Size(128, 25)
            Me.uccDC_ProfessionalExp2_M.TabIndex = 114
            '
            'uccDC_Restaurants_M
            '
            Me.uccDC_Restaurants_M.BackColor = System.Drawing.Color.Transparent
            Me.uccDC_Restaurants_M.Location = New System.Drawing.Point(1, 185)
            Me.uccDC_Restaurants_M.Name = "uccDC_Restaurants_M"
            Me.uccDC_Restaurants_M.ShowCalc = True
            Me.uccDC_Restaurants_M.ShowHelp = True
            Me.uccDC_Restaurants_M.Size = New System.Drawing.Size(128, 25)
            Me.uccDC_Restaurants_M.TabIndex = 12
            '
            'uccDC_Other2_M
            '
            Me.uccDC_Other2_M.BackColor = System.Drawing.Color.Transparent
        End Sub

#End Region

    End Class
End Namespace
