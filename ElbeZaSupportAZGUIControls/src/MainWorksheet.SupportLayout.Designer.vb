Partial Class MainWorksheet
    Inherits System.Windows.Forms.UserControl

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponentPart4()
        Dim TextBoxAppearance7 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim TextBoxAppearance9 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim TextBoxAppearance10 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim TextBoxAppearance1 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim TextBoxAppearance2 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim TextBoxAppearance3 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim TextBoxAppearance4 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim TextBoxAppearance5 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim TextBoxAppearance6 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim TextBoxAppearance8 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim TextBoxAppearance11 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        'uneBasicSupportAmt_Com
        Me.uneBasicSupportAmt_Com.Size = New System.Drawing.Size(80, 23)
        Me.uneBasicSupportAmt_Com.SpinButtonAlignment = Infragistics.Win.ButtonAlignment.Left
        Me.uneBasicSupportAmt_Com.TabIndex = 3
        Me.uneBasicSupportAmt_Com.TabNavigation = Infragistics.Win.UltraWinMaskedEdit.MaskedEditTabNavigation.NextControl
        Me.uneBasicSupportAmt_Com.Value = Nothing
        'Panel2
        Me.Panel2.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Panel2.Controls.Add(Me.uneTotalSupportShare_M)
        Me.Panel2.Controls.Add(Me.Label21)
        Me.Panel2.Controls.Add(Me.uneTotalSupportShare_F)
        Me.Panel2.Controls.Add(Me.Label30)
        Me.Panel2.Controls.Add(Me.Label31)
        Me.Panel2.Controls.Add(Me.uneTotalChildSupportOblig_Com)
        Me.Panel2.Location = New System.Drawing.Point(3, 741)
        Me.Panel2.Name = "Panel2"
        Me.Panel2.Size = New System.Drawing.Size(777, 66)
        Me.Panel2.TabIndex = 7
        'uneTotalSupportShare_M
        TextBoxAppearance7.BackColor = System.Drawing.Color.Red
        TextBoxAppearance7.BackColorDisabled = System.Drawing.Color.Red
        TextBoxAppearance7.FontData.BoldAsString = "False"
        TextBoxAppearance7.FontData.Name = "Courier New"
        TextBoxAppearance7.ForeColorDisabled = System.Drawing.Color.White
        Me.uneTotalSupportShare_M.Appearance = TextBoxAppearance7
        Me.uneTotalSupportShare_M.BackColor = System.Drawing.Color.Red
        Me.uneTotalSupportShare_M.Enabled = False
        Me.uneTotalSupportShare_M.Font = New System.Drawing.Font("Courier New", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.uneTotalSupportShare_M.FormatString = "#,##0;-#,##0"
        Me.uneTotalSupportShare_M.Location = New System.Drawing.Point(539, 35)
        Me.uneTotalSupportShare_M.MaskInput = "-nnn,nnn,nnn"
        Me.uneTotalSupportShare_M.Name = "uneTotalSupportShare_M"
        Me.uneTotalSupportShare_M.PromptChar = Global.Microsoft.VisualBasic.ChrW(32)
        Me.uneTotalSupportShare_M.Size = New System.Drawing.Size(80, 23)
        Me.uneTotalSupportShare_M.TabIndex = 55
        Me.uneTotalSupportShare_M.TabNavigation = Infragistics.Win.UltraWinMaskedEdit.MaskedEditTabNavigation.NextControl
        Me.uneTotalSupportShare_M.TabStop = False
        'Label21
        Me.Label21.AutoSize = True
        Me.Label21.Location = New System.Drawing.Point(10, 10)
        Me.Label21.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label21.Name = "Label21"
        Me.Label21.Size = New System.Drawing.Size(0, 15)
        Me.Label21.TabIndex = 0
        'uneTotalSupportShare_F
        TextBoxAppearance9.BackColor = System.Drawing.Color.Red
        TextBoxAppearance9.BackColorDisabled = System.Drawing.Color.Red
        TextBoxAppearance9.FontData.BoldAsString = "False"
        TextBoxAppearance9.FontData.Name = "Courier New"
        TextBoxAppearance9.ForeColorDisabled = System.Drawing.Color.White
        Me.uneTotalSupportShare_F.Appearance = TextBoxAppearance9
        Me.uneTotalSupportShare_F.BackColor = System.Drawing.Color.Red
        Me.uneTotalSupportShare_F.Enabled = False
        Me.uneTotalSupportShare_F.Font = New System.Drawing.Font("Courier New", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.uneTotalSupportShare_F.FormatString = "#,##0;-#,##0"
        Me.uneTotalSupportShare_F.Location = New System.Drawing.Point(389, 37)
        Me.uneTotalSupportShare_F.MaskInput = "-nnn,nnn,nnn"
        Me.uneTotalSupportShare_F.Name = "uneTotalSupportShare_F"
        Me.uneTotalSupportShare_F.PromptChar = Global.Microsoft.VisualBasic.ChrW(32)
        Me.uneTotalSupportShare_F.Size = New System.Drawing.Size(80, 23)
        Me.uneTotalSupportShare_F.TabIndex = 54
        Me.uneTotalSupportShare_F.TabNavigation = Infragistics.Win.UltraWinMaskedEdit.MaskedEditTabNavigation.NextControl
        Me.uneTotalSupportShare_F.TabStop = False
        'Label30
        Me.Label30.AutoSize = True
        Me.Label30.Location = New System.Drawing.Point(5, 12)
        Me.Label30.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label30.Name = "Label30"
        Me.Label30.Size = New System.Drawing.Size(225, 15)
        Me.Label30.TabIndex = 0
        Me.Label30.Text = "5. Total Child Support Obligation (3 + 4)"
        'Label31
        Me.Label31.AutoSize = True
        Me.Label31.Location = New System.Drawing.Point(5, 41)
        Me.Label31.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label31.Name = "Label31"
        Me.Label31.Size = New System.Drawing.Size(307, 15)
        Me.Label31.TabIndex = 0
        Me.Label31.Text = "5a. Each Parent’s Share of Total Support Amt (5 x 2a)"
        'uneTotalChildSupportOblig_Com
        TextBoxAppearance10.BackColor = System.Drawing.Color.Red
        TextBoxAppearance10.BackColorDisabled = System.Drawing.Color.Red
        TextBoxAppearance10.FontData.BoldAsString = "False"
        TextBoxAppearance10.FontData.Name = "Courier New"
        TextBoxAppearance10.ForeColorDisabled = System.Drawing.Color.White
        Me.uneTotalChildSupportOblig_Com.Appearance = TextBoxAppearance10
        Me.uneTotalChildSupportOblig_Com.BackColor = System.Drawing.Color.Red
        Me.uneTotalChildSupportOblig_Com.Enabled = False
        Me.uneTotalChildSupportOblig_Com.Font = New System.Drawing.Font("Courier New", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.uneTotalChildSupportOblig_Com.FormatString = "#,##0;-#,##0"
        Me.uneTotalChildSupportOblig_Com.Location = New System.Drawing.Point(668, 6)
        Me.uneTotalChildSupportOblig_Com.MaskInput = "-nnn,nnn,nnn"
        Me.uneTotalChildSupportOblig_Com.Name = "uneTotalChildSupportOblig_Com"
        Me.uneTotalChildSupportOblig_Com.Nullable = True
        Me.uneTotalChildSupportOblig_Com.PromptChar = Global.Microsoft.VisualBasic.ChrW(32)
        Me.uneTotalChildSupportOblig_Com.Size = New System.Drawing.Size(80, 23)
        Me.uneTotalChildSupportOblig_Com.SpinButtonAlignment = Infragistics.Win.ButtonAlignment.Left
        Me.uneTotalChildSupportOblig_Com.TabIndex = 3
        Me.uneTotalChildSupportOblig_Com.TabNavigation = Infragistics.Win.UltraWinMaskedEdit.MaskedEditTabNavigation.NextControl
        Me.uneTotalChildSupportOblig_Com.Value = Nothing
        'Panel3
        Me.Panel3.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Panel3.Controls.Add(Me.Label27)
        Me.Panel3.Controls.Add(Me.Label28)
        Me.Panel3.Controls.Add(Me.uneAdjustSubTotal_F)
        Me.Panel3.Controls.Add(Me.uneAdjustSubTotal_M)
        Me.Panel3.Location = New System.Drawing.Point(3, 1052)
        Me.Panel3.Name = "Panel3"
        Me.Panel3.Size = New System.Drawing.Size(777, 40)
        Me.Panel3.TabIndex = 10
        'Label27
        Me.Label27.AutoSize = True
        Me.Label27.Location = New System.Drawing.Point(10, 10)
        Me.Label27.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label27.Name = "Label27"
        Me.Label27.Size = New System.Drawing.Size(0, 15)
        Me.Label27.TabIndex = 0
        'Label28
        Me.Label28.AutoSize = True
        Me.Label28.Location = New System.Drawing.Point(5, 12)
        Me.Label28.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label28.Name = "Label28"
        Me.Label28.Size = New System.Drawing.Size(244, 15)
        Me.Label28.TabIndex = 0
        Me.Label28.Text = "8. Adjustments Subtotal (6+7a+7b+7c+7d)"
        'uneAdjustSubTotal_F
        TextBoxAppearance1.BackColor = System.Drawing.Color.Red
        TextBoxAppearance1.BackColorDisabled = System.Drawing.Color.Red
        TextBoxAppearance1.FontData.BoldAsString = "False"
        TextBoxAppearance1.FontData.Name = "Courier New"
        TextBoxAppearance1.ForeColorDisabled = System.Drawing.Color.White
        Me.uneAdjustSubTotal_F.Appearance = TextBoxAppearance1
        Me.uneAdjustSubTotal_F.BackColor = System.Drawing.Color.Red
        Me.uneAdjustSubTotal_F.Enabled = False
        Me.uneAdjustSubTotal_F.Font = New System.Drawing.Font("Courier New", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.uneAdjustSubTotal_F.FormatString = "#,##0;-#,##0"
        Me.uneAdjustSubTotal_F.Location = New System.Drawing.Point(389, 7)
        Me.uneAdjustSubTotal_F.MaskInput = "-nnn,nnn,nnn"
        Me.uneAdjustSubTotal_F.Name = "uneAdjustSubTotal_F"
        Me.uneAdjustSubTotal_F.Nullable = True
        Me.uneAdjustSubTotal_F.PromptChar = Global.Microsoft.VisualBasic.ChrW(32)
        Me.uneAdjustSubTotal_F.Size = New System.Drawing.Size(80, 23)
        Me.uneAdjustSubTotal_F.SpinButtonAlignment = Infragistics.Win.ButtonAlignment.Left
        Me.uneAdjustSubTotal_F.TabIndex = 1
        Me.uneAdjustSubTotal_F.TabNavigation = Infragistics.Win.UltraWinMaskedEdit.MaskedEditTabNavigation.NextControl
        Me.uneAdjustSubTotal_F.Value = Nothing
        'uneAdjustSubTotal_M
        TextBoxAppearance2.BackColor = System.Drawing.Color.Red
        TextBoxAppearance2.BackColorDisabled = System.Drawing.Color.Red
        TextBoxAppearance2.FontData.BoldAsString = "False"
        TextBoxAppearance2.FontData.Name = "Courier New"
        TextBoxAppearance2.ForeColorDisabled = System.Drawing.Color.White
        Me.uneAdjustSubTotal_M.Appearance = TextBoxAppearance2
        Me.uneAdjustSubTotal_M.BackColor = System.Drawing.Color.Red
        Me.uneAdjustSubTotal_M.Enabled = False
        Me.uneAdjustSubTotal_M.Font = New System.Drawing.Font("Courier New", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.uneAdjustSubTotal_M.FormatString = "#,##0;-#,##0"
        Me.uneAdjustSubTotal_M.Location = New System.Drawing.Point(540, 7)
        Me.uneAdjustSubTotal_M.MaskInput = "-nnn,nnn,nnn"
        Me.uneAdjustSubTotal_M.Name = "uneAdjustSubTotal_M"
        Me.uneAdjustSubTotal_M.Nullable = True
        Me.uneAdjustSubTotal_M.PromptChar = Global.Microsoft.VisualBasic.ChrW(32)
        Me.uneAdjustSubTotal_M.Size = New System.Drawing.Size(80, 23)
        Me.uneAdjustSubTotal_M.SpinButtonAlignment = Infragistics.Win.ButtonAlignment.Left
        Me.uneAdjustSubTotal_M.TabIndex = 2
        Me.uneAdjustSubTotal_M.TabNavigation = Infragistics.Win.UltraWinMaskedEdit.MaskedEditTabNavigation.NextControl
        Me.uneAdjustSubTotal_M.Value = Nothing
        'Panel4
        Me.Panel4.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Panel4.Controls.Add(Me.Label37)
        Me.Panel4.Controls.Add(Me.Label49)
        Me.Panel4.Controls.Add(Me.Label40)
        Me.Panel4.Controls.Add(Me.lblLine11)
        Me.Panel4.Controls.Add(Me.Label32)
        Me.Panel4.Controls.Add(Me.lblLine10)
        Me.Panel4.Controls.Add(Me.uneGuidLIneSupportAmt_F)
        Me.Panel4.Controls.Add(Me.Label39)
        Me.Panel4.Controls.Add(Me.uneEqlShareSupAMt_F)
        Me.Panel4.Controls.Add(Me.uneGuidLIneSupportAmt_M)
        Me.Panel4.Controls.Add(Me.Label38)
        Me.Panel4.Controls.Add(Me.uneEqlShareSupAMt_M)
        Me.Panel4.Controls.Add(Me.unePreliminarySupAmt_F)
        Me.Panel4.Controls.Add(Me.unePreliminarySupAmt_M)
        Me.Panel4.Location = New System.Drawing.Point(3, 1098)
        Me.Panel4.Name = "Panel4"
        Me.Panel4.Size = New System.Drawing.Size(777, 95)
        Me.Panel4.TabIndex = 11
        'Label37
        Me.Label37.AutoSize = True
        Me.Label37.Location = New System.Drawing.Point(10, 10)
        Me.Label37.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label37.Name = "Label37"
        Me.Label37.Size = New System.Drawing.Size(0, 15)
        Me.Label37.TabIndex = 0
        'Label49
        Me.Label49.AutoSize = True
        Me.Label49.ForeColor = System.Drawing.Color.Red
        Me.Label49.Location = New System.Drawing.Point(257, 67)
        Me.Label49.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label49.Name = "Label49"
        Me.Label49.Size = New System.Drawing.Size(11, 15)
        Me.Label49.TabIndex = 27
        Me.Label49.Text = ")"
        'Label40
        Me.Label40.AutoSize = True
        Me.Label40.Location = New System.Drawing.Point(5, 67)
        Me.Label40.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label40.Name = "Label40"
        Me.Label40.Size = New System.Drawing.Size(98, 15)
        Me.Label40.TabIndex = 0
        Me.Label40.Text = "11. Support Amt"
        'lblLine11
        Me.lblLine11.AutoSize = True
        Me.lblLine11.ForeColor = System.Drawing.Color.Red
        Me.lblLine11.Location = New System.Drawing.Point(169, 67)
        Me.lblLine11.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.lblLine11.Name = "lblLine11"
        Me.lblLine11.Size = New System.Drawing.Size(86, 15)
        Me.lblLine11.TabIndex = 18
        Me.lblLine11.Text = "lbl11Nither Pa"
        'Label32
        Me.Label32.AutoSize = True
        Me.Label32.ForeColor = System.Drawing.Color.Red
        Me.Label32.Location = New System.Drawing.Point(104, 67)
        Me.Label32.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label32.Name = "Label32"
        Me.Label32.Size = New System.Drawing.Size(164, 15)
        Me.Label32.TabIndex = 18
        Me.Label32.Text = "(Obligor is                                 "
        'lblLine10
        Me.lblLine10.AutoSize = True
        Me.lblLine10.ForeColor = System.Drawing.Color.Red
        Me.lblLine10.Location = New System.Drawing.Point(178, 38)
        Me.lblLine10.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.lblLine10.Name = "lblLine10"
        Me.lblLine10.Size = New System.Drawing.Size(155, 15)
        Me.lblLine10.TabIndex = 18
        Me.lblLine10.Text = "(Equal custody applicable)"
        'uneGuidLIneSupportAmt_F
        TextBoxAppearance3.BackColor = System.Drawing.Color.Red
        TextBoxAppearance3.BackColorDisabled = System.Drawing.Color.Red
        TextBoxAppearance3.FontData.BoldAsString = "False"
        TextBoxAppearance3.FontData.Name = "Courier New"
        TextBoxAppearance3.ForeColorDisabled = System.Drawing.Color.White
        Me.uneGuidLIneSupportAmt_F.Appearance = TextBoxAppearance3
        Me.uneGuidLIneSupportAmt_F.BackColor = System.Drawing.Color.Red
        Me.uneGuidLIneSupportAmt_F.Enabled = False
        Me.uneGuidLIneSupportAmt_F.Font = New System.Drawing.Font("Courier New", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.uneGuidLIneSupportAmt_F.FormatString = "#,##0;-#,##0"
        Me.uneGuidLIneSupportAmt_F.Location = New System.Drawing.Point(389, 65)
        Me.uneGuidLIneSupportAmt_F.MaskInput = "-nnn,nnn,nnn"
        Me.uneGuidLIneSupportAmt_F.Name = "uneGuidLIneSupportAmt_F"
        Me.uneGuidLIneSupportAmt_F.Nullable = True
        Me.uneGuidLIneSupportAmt_F.PromptChar = Global.Microsoft.VisualBasic.ChrW(32)
        Me.uneGuidLIneSupportAmt_F.Size = New System.Drawing.Size(80, 23)
        Me.uneGuidLIneSupportAmt_F.SpinButtonAlignment = Infragistics.Win.ButtonAlignment.Left
        Me.uneGuidLIneSupportAmt_F.TabIndex = 1
        Me.uneGuidLIneSupportAmt_F.TabNavigation = Infragistics.Win.UltraWinMaskedEdit.MaskedEditTabNavigation.NextControl
        Me.uneGuidLIneSupportAmt_F.Value = Nothing
        'Label39
        Me.Label39.AutoSize = True
        Me.Label39.Location = New System.Drawing.Point(5, 38)
        Me.Label39.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label39.Name = "Label39"
        Me.Label39.Size = New System.Drawing.Size(169, 15)
        Me.Label39.TabIndex = 0
        Me.Label39.Text = "10. Equal Share Support Amt"
        'uneEqlShareSupAMt_F
        TextBoxAppearance4.BackColor = System.Drawing.Color.Red
        TextBoxAppearance4.BackColorDisabled = System.Drawing.Color.Red
        TextBoxAppearance4.FontData.BoldAsString = "False"
        TextBoxAppearance4.FontData.Name = "Courier New"
        TextBoxAppearance4.ForeColorDisabled = System.Drawing.Color.White
        Me.uneEqlShareSupAMt_F.Appearance = TextBoxAppearance4
        Me.uneEqlShareSupAMt_F.BackColor = System.Drawing.Color.Red
        Me.uneEqlShareSupAMt_F.Enabled = False
        Me.uneEqlShareSupAMt_F.Font = New System.Drawing.Font("Courier New", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.uneEqlShareSupAMt_F.FormatString = "#,##0;-#,##0"
        Me.uneEqlShareSupAMt_F.Location = New System.Drawing.Point(389, 36)
        Me.uneEqlShareSupAMt_F.MaskInput = "-nnn,nnn,nnn"
        Me.uneEqlShareSupAMt_F.Name = "uneEqlShareSupAMt_F"
        Me.uneEqlShareSupAMt_F.Nullable = True
        Me.uneEqlShareSupAMt_F.PromptChar = Global.Microsoft.VisualBasic.ChrW(32)
        Me.uneEqlShareSupAMt_F.Size = New System.Drawing.Size(80, 23)
        Me.uneEqlShareSupAMt_F.SpinButtonAlignment = Infragistics.Win.ButtonAlignment.Left
        Me.uneEqlShareSupAMt_F.TabIndex = 1
        Me.uneEqlShareSupAMt_F.TabNavigation = Infragistics.Win.UltraWinMaskedEdit.MaskedEditTabNavigation.NextControl
        Me.uneEqlShareSupAMt_F.Value = Nothing
        'uneGuidLIneSupportAmt_M
        TextBoxAppearance5.BackColor = System.Drawing.Color.Red
        TextBoxAppearance5.BackColorDisabled = System.Drawing.Color.Red
        TextBoxAppearance5.FontData.BoldAsString = "False"
        TextBoxAppearance5.FontData.Name = "Courier New"
        TextBoxAppearance5.ForeColorDisabled = System.Drawing.Color.White
        Me.uneGuidLIneSupportAmt_M.Appearance = TextBoxAppearance5
        Me.uneGuidLIneSupportAmt_M.BackColor = System.Drawing.Color.Red
        Me.uneGuidLIneSupportAmt_M.Enabled = False
        Me.uneGuidLIneSupportAmt_M.Font = New System.Drawing.Font("Courier New", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.uneGuidLIneSupportAmt_M.FormatString = "#,##0;-#,##0"
        Me.uneGuidLIneSupportAmt_M.Location = New System.Drawing.Point(538, 65)
        Me.uneGuidLIneSupportAmt_M.MaskInput = "-nnn,nnn,nnn"
        Me.uneGuidLIneSupportAmt_M.Name = "uneGuidLIneSupportAmt_M"
        Me.uneGuidLIneSupportAmt_M.Nullable = True
        Me.uneGuidLIneSupportAmt_M.PromptChar = Global.Microsoft.VisualBasic.ChrW(32)
        Me.uneGuidLIneSupportAmt_M.Size = New System.Drawing.Size(80, 23)
        Me.uneGuidLIneSupportAmt_M.SpinButtonAlignment = Infragistics.Win.ButtonAlignment.Left
        Me.uneGuidLIneSupportAmt_M.TabIndex = 2
        Me.uneGuidLIneSupportAmt_M.TabNavigation = Infragistics.Win.UltraWinMaskedEdit.MaskedEditTabNavigation.NextControl
        Me.uneGuidLIneSupportAmt_M.Value = Nothing
        'Label38
        Me.Label38.AutoSize = True
        Me.Label38.Location = New System.Drawing.Point(10, 9)
        Me.Label38.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label38.Name = "Label38"
        Me.Label38.Size = New System.Drawing.Size(195, 15)
        Me.Label38.TabIndex = 0
        Me.Label38.Text = "9. Preliminary Support Amt (5a-8)"
        'uneEqlShareSupAMt_M
        TextBoxAppearance6.BackColor = System.Drawing.Color.Red
        TextBoxAppearance6.BackColorDisabled = System.Drawing.Color.Red
        TextBoxAppearance6.FontData.BoldAsString = "False"
        TextBoxAppearance6.FontData.Name = "Courier New"
        TextBoxAppearance6.ForeColorDisabled = System.Drawing.Color.White
        Me.uneEqlShareSupAMt_M.Appearance = TextBoxAppearance6
        Me.uneEqlShareSupAMt_M.BackColor = System.Drawing.Color.Red
        Me.uneEqlShareSupAMt_M.Enabled = False
        Me.uneEqlShareSupAMt_M.Font = New System.Drawing.Font("Courier New", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.uneEqlShareSupAMt_M.FormatString = "#,##0;-#,##0"
        Me.uneEqlShareSupAMt_M.Location = New System.Drawing.Point(539, 36)
        Me.uneEqlShareSupAMt_M.MaskInput = "-nnn,nnn,nnn"
        Me.uneEqlShareSupAMt_M.Name = "uneEqlShareSupAMt_M"
        Me.uneEqlShareSupAMt_M.Nullable = True
        Me.uneEqlShareSupAMt_M.PromptChar = Global.Microsoft.VisualBasic.ChrW(32)
        Me.uneEqlShareSupAMt_M.Size = New System.Drawing.Size(80, 23)
        Me.uneEqlShareSupAMt_M.SpinButtonAlignment = Infragistics.Win.ButtonAlignment.Left
        Me.uneEqlShareSupAMt_M.TabIndex = 2
        Me.uneEqlShareSupAMt_M.TabNavigation = Infragistics.Win.UltraWinMaskedEdit.MaskedEditTabNavigation.NextControl
        Me.uneEqlShareSupAMt_M.Value = Nothing
        'unePreliminarySupAmt_F
        TextBoxAppearance8.BackColor = System.Drawing.Color.Red
        TextBoxAppearance8.BackColorDisabled = System.Drawing.Color.Red
        TextBoxAppearance8.FontData.BoldAsString = "False"
        TextBoxAppearance8.FontData.Name = "Courier New"
        TextBoxAppearance8.ForeColorDisabled = System.Drawing.Color.White
        Me.unePreliminarySupAmt_F.Appearance = TextBoxAppearance8
        Me.unePreliminarySupAmt_F.BackColor = System.Drawing.Color.Red
        Me.unePreliminarySupAmt_F.Enabled = False
        Me.unePreliminarySupAmt_F.Font = New System.Drawing.Font("Courier New", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.unePreliminarySupAmt_F.FormatString = "#,##0;-#,##0"
        Me.unePreliminarySupAmt_F.Location = New System.Drawing.Point(389, 7)
        Me.unePreliminarySupAmt_F.MaskInput = "-nnn,nnn,nnn"
        Me.unePreliminarySupAmt_F.Name = "unePreliminarySupAmt_F"
        Me.unePreliminarySupAmt_F.Nullable = True
        Me.unePreliminarySupAmt_F.PromptChar = Global.Microsoft.VisualBasic.ChrW(32)
        Me.unePreliminarySupAmt_F.Size = New System.Drawing.Size(80, 23)
        Me.unePreliminarySupAmt_F.SpinButtonAlignment = Infragistics.Win.ButtonAlignment.Left
        Me.unePreliminarySupAmt_F.TabIndex = 1
        Me.unePreliminarySupAmt_F.TabNavigation = Infragistics.Win.UltraWinMaskedEdit.MaskedEditTabNavigation.NextControl
        Me.unePreliminarySupAmt_F.Value = Nothing
        'unePreliminarySupAmt_M
        TextBoxAppearance11.BackColor = System.Drawing.Color.Red
        TextBoxAppearance11.BackColorDisabled = System.Drawing.Color.Red
        TextBoxAppearance11.FontData.BoldAsString = "False"
        TextBoxAppearance11.FontData.Name = "Courier New"
        TextBoxAppearance11.ForeColorDisabled = System.Drawing.Color.White
        Me.unePreliminarySupAmt_M.Appearance = TextBoxAppearance11
        Me.unePreliminarySupAmt_M.BackColor = System.Drawing.Color.Red
        Me.unePreliminarySupAmt_M.Enabled = False
        Me.unePreliminarySupAmt_M.Font = New System.Drawing.Font("Courier New", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.unePreliminarySupAmt_M.FormatString = "#,##0;-#,##0"
        Me.unePreliminarySupAmt_M.Location = New System.Drawing.Point(540, 7)
        Me.unePreliminarySupAmt_M.MaskInput = "-nnn,nnn,nnn"
        Me.unePreliminarySupAmt_M.Name = "unePreliminarySupAmt_M"
        Me.unePreliminarySupAmt_M.Nullable = True
        Me.unePreliminarySupAmt_M.PromptChar = Global.Microsoft.VisualBasic.ChrW(32)
        Me.unePreliminarySupAmt_M.Size = New System.Drawing.Size(80, 23)
        Me.unePreliminarySupAmt_M.SpinButtonAlignment = Infragistics.Win.ButtonAlignment.Left
        Me.unePreliminarySupAmt_M.TabIndex = 2
        Me.unePreliminarySupAmt_M.TabNavigation = Infragistics.Win.UltraWinMaskedEdit.MaskedEditTabNavigation.NextControl
        Me.unePreliminarySupAmt_M.Value = Nothing
        'Label54
        Me.Label54.AutoSize = True
        Me.Label54.Location = New System.Drawing.Point(9, 1380)
        Me.Label54.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label54.Name = "Label54"
        Me.Label54.Size = New System.Drawing.Size(92, 15)
        Me.Label54.TabIndex = 0
        Me.Label54.Text = "Date Prepared:"
        'dtPreparedDt
        Me.dtPreparedDt.Font = New System.Drawing.Font("Courier New", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.dtPreparedDt.Format = System.Windows.Forms.DateTimePickerFormat.[Short]
        Me.dtPreparedDt.Location = New System.Drawing.Point(105, 1377)
        Me.dtPreparedDt.Name = "dtPreparedDt"
        Me.dtPreparedDt.ShowCheckBox = True
        Me.dtPreparedDt.Size = New System.Drawing.Size(113, 21)
        Me.dtPreparedDt.TabIndex = 15
        'MainWorksheet
        Me.AutoScaleDimensions = New System.Drawing.SizeF(96.0!, 96.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Dpi
        Me.AutoScroll = True
        Me.BackColor = System.Drawing.Color.Transparent
        Me.Controls.Add(Me.dtPreparedDt)
        Me.Controls.Add(Me.Panel2)
        Me.Controls.Add(Me.Label50)
        Me.Controls.Add(Me.txtComments)
        Me.Controls.Add(Me.lblNotes)
        Me.Controls.Add(Me.txtNotes)
        Me.Controls.Add(Me.Label54)
        Me.Controls.Add(Me.Panel17)
        Me.Controls.Add(Me.Panel19)
        Me.Controls.Add(Me.Panel4)
        Me.Controls.Add(Me.Panel3)
        Me.Controls.Add(Me.Panel23)
        Me.Controls.Add(Me.Panel22)
        Me.Controls.Add(Me.Panel20)
        Me.Controls.Add(Me.Panel1)
        Me.Controls.Add(Me.Panel15)
        Me.Controls.Add(Me.Panel14)
        Me.Controls.Add(Me.Panel11)
        Me.Controls.Add(Me.Label23)
        Me.Controls.Add(Me.Panel13)
        Me.Controls.Add(Me.Panel12)
        Me.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Name = "MainWorksheet"
        Me.Size = New System.Drawing.Size(780, 1646)
        CType(Me.uneGrossInc_M, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.uneNumOfChildOtherCourtOrder_F, System.ComponentModel.ISupportInitialize).EndInit()
        Me.Panel14.ResumeLayout(False)
        Me.Panel14.PerformLayout()
        CType(Me.uneNumOfChildOtherHasLegalDuty_M, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.uneNumOfChildOtherCourtOrder_M, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.uneNumOfChildOtherHasLegalDuty_F, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.uneOtherChildSupport_M, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.uneOtherChildSupport_F, System.ComponentModel.ISupportInitialize).EndInit()
        Me.Panel11.ResumeLayout(False)
        Me.Panel11.PerformLayout()
        CType(Me.uneNumOfChildInOver12, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.uneNumOfChildInThisGuidlines, System.ComponentModel.ISupportInitialize).EndInit()
        Me.Panel13.ResumeLayout(False)
        Me.Panel13.PerformLayout()
        CType(Me.uneGrossInc_F, System.ComponentModel.ISupportInitialize).EndInit()
        Me.Panel12.ResumeLayout(False)
        Me.Panel12.PerformLayout()
        Me.Panel15.ResumeLayout(False)
        Me.Panel15.PerformLayout()
        CType(Me.uneShareOfIncome_M, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.uneShareOfIncome_F, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.unePerShareOfIncome_C, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.uneAdjGrossInc_Com, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.uneAdjGrossInc_M, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.uneAdjGrossInc_F, System.ComponentModel.ISupportInitialize).EndInit()
        Me.Panel17.ResumeLayout(False)
        Me.Panel17.PerformLayout()
        Me.pnlNCP.ResumeLayout(False)
        Me.pnlNCP.PerformLayout()
        CType(Me.unePTCAPercent, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.uneParentingTimeCostAdj_F, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.uneParentingTimeCostAdj_M, System.ComponentModel.ISupportInitialize).EndInit()
        Me.Panel19.ResumeLayout(False)
        Me.Panel19.PerformLayout()
        CType(Me.uneNumOfChildrenOver12, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.PictureBox1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.uneTeenChildExpAdj_Com, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.uneExtraordinaryChildExp_Com, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.uneEdu_Exp_Com, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.uneNetChildCareCost_Com, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.uneMedicalSupport_Com, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.uneTotalExpenses_Com, System.ComponentModel.ISupportInitialize).EndInit()
        Me.Panel20.ResumeLayout(False)
        Me.Panel20.PerformLayout()
        CType(Me.PictureBox2, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.uneExtradChildExp_F, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.uneNetChildCareCost_F, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.uneExtradChildExp_M, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.uneNetChildCareCost_M, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.uneEduExpenses_F, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.uneEduExpenses_M, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.uneMed_De_Ve_F, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.uneMed_De_Ve_M, System.ComponentModel.ISupportInitialize).EndInit()
        Me.Panel22.ResumeLayout(False)
        Me.Panel22.PerformLayout()
        CType(Me.uneObligorTestInc, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.uneSelfSupportReserveAmt, System.ComponentModel.ISupportInitialize).EndInit()
        Me.Panel23.ResumeLayout(False)
        Me.Panel23.PerformLayout()
        CType(Me.uneSupportOrdered_F, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.uneSupportOrdered_M, System.ComponentModel.ISupportInitialize).EndInit()
        Me.Panel1.ResumeLayout(False)
        Me.Panel1.PerformLayout()
        CType(Me.uneBasicSupportAmt_Com, System.ComponentModel.ISupportInitialize).EndInit()
        Me.Panel2.ResumeLayout(False)
        Me.Panel2.PerformLayout()
        CType(Me.uneTotalSupportShare_M, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.uneTotalSupportShare_F, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.uneTotalChildSupportOblig_Com, System.ComponentModel.ISupportInitialize).EndInit()
        Me.Panel3.ResumeLayout(False)
        Me.Panel3.PerformLayout()
        CType(Me.uneAdjustSubTotal_F, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.uneAdjustSubTotal_M, System.ComponentModel.ISupportInitialize).EndInit()
        Me.Panel4.ResumeLayout(False)
        Me.Panel4.PerformLayout()
        CType(Me.uneGuidLIneSupportAmt_F, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.uneEqlShareSupAMt_F, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.uneGuidLIneSupportAmt_M, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.uneEqlShareSupAMt_M, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.unePreliminarySupAmt_F, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.unePreliminarySupAmt_M, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
End Class
