Partial Public Class ucCaseInfo
    Inherits System.Windows.Forms.UserControl

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponentPart8()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(ucCaseInfo))
        Dim Appearance15 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim Appearance9 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim Appearance10 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim Appearance1 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim Appearance2 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim Appearance3 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim Appearance4 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim Appearance5 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim Appearance7 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim Appearance6 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim Appearance17 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        '
        'GroupBox19
        '
        Me.GroupBox19.Controls.Add(Me.uceTitleInvAmt)
        Me.GroupBox19.Controls.Add(Me.Label201)
        Me.GroupBox19.Controls.Add(Me.txtTitleFileNum)
        Me.GroupBox19.Controls.Add(Me.txtTitleTransType)
        Me.GroupBox19.Controls.Add(Me.Label202)
        Me.GroupBox19.Controls.Add(Me.Label203)
        Me.GroupBox19.Controls.Add(Me.Label204)
        Me.GroupBox19.Controls.Add(Me.txtTitleEmail)
        Me.GroupBox19.Controls.Add(Me.Label205)
        Me.GroupBox19.Controls.Add(Me.txtTitleZip)
        Me.GroupBox19.Controls.Add(Me.Label208)
        Me.GroupBox19.Controls.Add(Me.txtTitleState)
        Me.GroupBox19.Controls.Add(Me.Label209)
        Me.GroupBox19.Controls.Add(Me.txtTitleCity)
        Me.GroupBox19.Controls.Add(Me.Label210)
        Me.GroupBox19.Controls.Add(Me.txtTitleAdd2)
        Me.GroupBox19.Controls.Add(Me.txtTitleAdd1)
        Me.GroupBox19.Controls.Add(Me.Label211)
        Me.GroupBox19.Controls.Add(Me.txtTitleFirm)
        Me.GroupBox19.Controls.Add(Me.txtTitleContName)
        Me.GroupBox19.Controls.Add(Me.Label212)
        Me.GroupBox19.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.GroupBox19.Location = New System.Drawing.Point(7, 7)
        Me.GroupBox19.Margin = New System.Windows.Forms.Padding(4)
        Me.GroupBox19.Name = "GroupBox19"
        Me.GroupBox19.Padding = New System.Windows.Forms.Padding(4)
        Me.GroupBox19.Size = New System.Drawing.Size(518, 667)
        Me.GroupBox19.TabIndex = 0
        Me.GroupBox19.TabStop = False
        Me.GroupBox19.Text = "Title"
        '
        'Label206
        '
        Me.Label206.AutoSize = True
        Me.Label206.Location = New System.Drawing.Point(364, 166)
        Me.Label206.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label206.Name = "Label206"
        Me.Label206.Size = New System.Drawing.Size(28, 15)
        Me.Label206.TabIndex = 18
        Me.Label206.Text = "Cell"
        '
        'Label207
        '
        Me.Label207.AutoSize = True
        Me.Label207.Location = New System.Drawing.Point(217, 166)
        Me.Label207.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label207.Name = "Label207"
        Me.Label207.Size = New System.Drawing.Size(27, 15)
        Me.Label207.TabIndex = 16
        Me.Label207.Text = "Fax"
        '
        'Label344
        '
        Me.Label344.AutoSize = True
        Me.Label344.Location = New System.Drawing.Point(49, 166)
        Me.Label344.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label344.Name = "Label344"
        Me.Label344.Size = New System.Drawing.Size(43, 15)
        Me.Label344.TabIndex = 14
        Me.Label344.Text = "Phone"
        '
        'txtTitleCell
        '
        Me.txtTitleCell.Font = New System.Drawing.Font("Courier New", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtTitleCell.Location = New System.Drawing.Point(395, 163)
        Me.txtTitleCell.Margin = New System.Windows.Forms.Padding(4)
        Me.txtTitleCell.MaxLength = 20
        Me.txtTitleCell.Name = "txtTitleCell"
        Me.txtTitleCell.Size = New System.Drawing.Size(111, 21)
        Me.txtTitleCell.TabIndex = 19
        '
        'txtTitleFax
        '
        Me.txtTitleFax.Font = New System.Drawing.Font("Courier New", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtTitleFax.Location = New System.Drawing.Point(248, 163)
        Me.txtTitleFax.Margin = New System.Windows.Forms.Padding(4)
        Me.txtTitleFax.MaxLength = 20
        Me.txtTitleFax.Name = "txtTitleFax"
        Me.txtTitleFax.Size = New System.Drawing.Size(111, 21)
        Me.txtTitleFax.TabIndex = 17
        '
        'txtTitlePhone
        '
        Me.txtTitlePhone.Font = New System.Drawing.Font("Courier New", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtTitlePhone.Location = New System.Drawing.Point(99, 163)
        Me.txtTitlePhone.Margin = New System.Windows.Forms.Padding(4)
        Me.txtTitlePhone.MaxLength = 20
        Me.txtTitlePhone.Name = "txtTitlePhone"
        Me.txtTitlePhone.Size = New System.Drawing.Size(111, 21)
        Me.txtTitlePhone.TabIndex = 15
        '
        'Label324
        '
        Me.Label324.AutoSize = True
        Me.Label324.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label324.Location = New System.Drawing.Point(63, 308)
        Me.Label324.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label324.Name = "Label324"
        Me.Label324.Size = New System.Drawing.Size(72, 13)
        Me.Label324.TabIndex = 30
        Me.Label324.Text = "Policy Date"
        '
        'Label323
        '
        Me.Label323.AutoSize = True
        Me.Label323.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label323.Location = New System.Drawing.Point(30, 280)
        Me.Label323.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label323.Name = "Label323"
        Me.Label323.Size = New System.Drawing.Size(105, 13)
        Me.Label323.TabIndex = 28
        Me.Label323.Text = "Commitment Date"
        '
        'dtpPolicyDate
        '
        Me.dtpPolicyDate.Font = New System.Drawing.Font("Courier New", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.dtpPolicyDate.Format = System.Windows.Forms.DateTimePickerFormat.[Short]
        Me.dtpPolicyDate.Location = New System.Drawing.Point(138, 304)
        Me.dtpPolicyDate.Name = "dtpPolicyDate"
        Me.dtpPolicyDate.ShowCheckBox = True
        Me.dtpPolicyDate.Size = New System.Drawing.Size(128, 21)
        Me.dtpPolicyDate.TabIndex = 31
        '
        'dtpCommitmentDt
        '
        Me.dtpCommitmentDt.Font = New System.Drawing.Font("Courier New", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.dtpCommitmentDt.Format = System.Windows.Forms.DateTimePickerFormat.[Short]
        Me.dtpCommitmentDt.Location = New System.Drawing.Point(138, 276)
        Me.dtpCommitmentDt.Name = "dtpCommitmentDt"
        Me.dtpCommitmentDt.ShowCheckBox = True
        Me.dtpCommitmentDt.Size = New System.Drawing.Size(128, 21)
        Me.dtpCommitmentDt.TabIndex = 29
        '
        'btnTitleList
        '
        Me.btnTitleList.Image = CType(resources.GetObject("btnTitleList.Image"), System.Drawing.Image)
        Me.btnTitleList.Location = New System.Drawing.Point(472, 15)
        Me.btnTitleList.Margin = New System.Windows.Forms.Padding(4)
        Me.btnTitleList.Name = "btnTitleList"
        Me.btnTitleList.Size = New System.Drawing.Size(34, 24)
        Me.btnTitleList.TabIndex = 38
        Me.btnTitleList.TabStop = False
        Me.btnTitleList.UseVisualStyleBackColor = True
        '
        'GroupBox28
        '
        Me.GroupBox28.Controls.Add(Me.uceTotalPrem)
        Me.GroupBox28.Controls.Add(Me.Label217)
        Me.GroupBox28.Controls.Add(Me.Label218)
        Me.GroupBox28.Controls.Add(Me.uceBillGrandTotal)
        Me.GroupBox28.Controls.Add(Me.Label219)
        Me.GroupBox28.Controls.Add(Me.uceTotOtherCharges)
        Me.GroupBox28.Location = New System.Drawing.Point(27, 550)
        Me.GroupBox28.Name = "GroupBox28"
        Me.GroupBox28.Size = New System.Drawing.Size(431, 110)
        Me.GroupBox28.TabIndex = 35
        Me.GroupBox28.TabStop = False
        '
        'uceTotalPrem
        '
        Appearance15.FontData.BoldAsString = "False"
        Appearance15.FontData.Name = "Courier New"
        Me.uceTotalPrem.Appearance = Appearance15
        Me.uceTotalPrem.Font = New System.Drawing.Font("Courier New", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.uceTotalPrem.FormatString = "#,##0.00;-#,##0.00"
        Me.uceTotalPrem.Location = New System.Drawing.Point(139, 20)
        Me.uceTotalPrem.MaskInput = "-nnn,nnn,nnn.nn"
        Me.uceTotalPrem.Name = "uceTotalPrem"
        Me.uceTotalPrem.PromptChar = Global.Microsoft.VisualBasic.ChrW(32)
        Me.uceTotalPrem.Size = New System.Drawing.Size(112, 23)
        Me.uceTotalPrem.TabIndex = 1
        Me.uceTotalPrem.TabNavigation = Infragistics.Win.UltraWinMaskedEdit.MaskedEditTabNavigation.NextControl
        '
        'Label217
        '
        Me.Label217.AutoSize = True
        Me.Label217.Location = New System.Drawing.Point(42, 24)
        Me.Label217.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label217.Name = "Label217"
        Me.Label217.Size = New System.Drawing.Size(90, 15)
        Me.Label217.TabIndex = 0
        Me.Label217.Text = "Total Premium"
        '
        'Label218
        '
        Me.Label218.AutoSize = True
        Me.Label218.Location = New System.Drawing.Point(9, 53)
        Me.Label218.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label218.Name = "Label218"
        Me.Label218.Size = New System.Drawing.Size(123, 15)
        Me.Label218.TabIndex = 2
        Me.Label218.Text = "Total Other Changes"
        '
        'uceBillGrandTotal
        '
        Appearance9.FontData.BoldAsString = "False"
        Appearance9.FontData.Name = "Courier New"
        Me.uceBillGrandTotal.Appearance = Appearance9
        Me.uceBillGrandTotal.Font = New System.Drawing.Font("Courier New", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.uceBillGrandTotal.FormatString = "#,##0.00;-#,##0.00"
        Me.uceBillGrandTotal.Location = New System.Drawing.Point(139, 78)
        Me.uceBillGrandTotal.MaskInput = "-nnn,nnn,nnn.nn"
        Me.uceBillGrandTotal.Name = "uceBillGrandTotal"
        Me.uceBillGrandTotal.PromptChar = Global.Microsoft.VisualBasic.ChrW(32)
        Me.uceBillGrandTotal.Size = New System.Drawing.Size(112, 23)
        Me.uceBillGrandTotal.TabIndex = 5
        Me.uceBillGrandTotal.TabNavigation = Infragistics.Win.UltraWinMaskedEdit.MaskedEditTabNavigation.NextControl
        '
        'Label219
        '
        Me.Label219.AutoSize = True
        Me.Label219.Location = New System.Drawing.Point(40, 81)
        Me.Label219.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label219.Name = "Label219"
        Me.Label219.Size = New System.Drawing.Size(92, 15)
        Me.Label219.TabIndex = 4
        Me.Label219.Text = "Bill Grand Total"
        '
        'uceTotOtherCharges
        '
        Appearance10.FontData.BoldAsString = "False"
        Appearance10.FontData.Name = "Courier New"
        Me.uceTotOtherCharges.Appearance = Appearance10
        Me.uceTotOtherCharges.Font = New System.Drawing.Font("Courier New", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.uceTotOtherCharges.FormatString = "#,##0.00;-#,##0.00"
        Me.uceTotOtherCharges.Location = New System.Drawing.Point(139, 49)
        Me.uceTotOtherCharges.MaskInput = "-nnn,nnn,nnn.nn"
        Me.uceTotOtherCharges.Name = "uceTotOtherCharges"
        Me.uceTotOtherCharges.PromptChar = Global.Microsoft.VisualBasic.ChrW(32)
        Me.uceTotOtherCharges.Size = New System.Drawing.Size(112, 23)
        Me.uceTotOtherCharges.TabIndex = 3
        Me.uceTotOtherCharges.TabNavigation = Infragistics.Win.UltraWinMaskedEdit.MaskedEditTabNavigation.NextControl
        '
        'GroupBox27
        '
        Me.GroupBox27.Controls.Add(Me.uceSimuPolPrem)
        Me.GroupBox27.Controls.Add(Me.Label215)
        Me.GroupBox27.Location = New System.Drawing.Point(28, 497)
        Me.GroupBox27.Name = "GroupBox27"
        Me.GroupBox27.Size = New System.Drawing.Size(431, 50)
        Me.GroupBox27.TabIndex = 34
        Me.GroupBox27.TabStop = False
        Me.GroupBox27.Text = "Simultaneous Policy"
        '
        'uceSimuPolPrem
        '
        Appearance1.FontData.BoldAsString = "False"
        Appearance1.FontData.Name = "Courier New"
        Me.uceSimuPolPrem.Appearance = Appearance1
        Me.uceSimuPolPrem.Font = New System.Drawing.Font("Courier New", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.uceSimuPolPrem.FormatString = "#,##0.00;-#,##0.00"
        Me.uceSimuPolPrem.Location = New System.Drawing.Point(110, 20)
        Me.uceSimuPolPrem.MaskInput = "-nnn,nnn,nnn.nn"
        Me.uceSimuPolPrem.Name = "uceSimuPolPrem"
        Me.uceSimuPolPrem.PromptChar = Global.Microsoft.VisualBasic.ChrW(32)
        Me.uceSimuPolPrem.Size = New System.Drawing.Size(112, 23)
        Me.uceSimuPolPrem.TabIndex = 1
        Me.uceSimuPolPrem.TabNavigation = Infragistics.Win.UltraWinMaskedEdit.MaskedEditTabNavigation.NextControl
        '
        'Label215
        '
        Me.Label215.AutoSize = True
        Me.Label215.Location = New System.Drawing.Point(44, 24)
        Me.Label215.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label215.Name = "Label215"
        Me.Label215.Size = New System.Drawing.Size(59, 15)
        Me.Label215.TabIndex = 0
        Me.Label215.Text = "Premium"
        '
        'GroupBox21
        '
        Me.GroupBox21.Controls.Add(Me.Label200)
        Me.GroupBox21.Controls.Add(Me.uceMortPPrem)
        Me.GroupBox21.Controls.Add(Me.txtMortPNum)
        Me.GroupBox21.Controls.Add(Me.Label213)
        Me.GroupBox21.Controls.Add(Me.Label214)
        Me.GroupBox21.Controls.Add(Me.uceMortPAmt)
        Me.GroupBox21.Location = New System.Drawing.Point(28, 410)
        Me.GroupBox21.Name = "GroupBox21"
        Me.GroupBox21.Size = New System.Drawing.Size(432, 83)
        Me.GroupBox21.TabIndex = 33
        Me.GroupBox21.TabStop = False
        Me.GroupBox21.Text = "Mortgage Policy"
        '
        'Label200
        '
        Me.Label200.AutoSize = True
        Me.Label200.Location = New System.Drawing.Point(230, 54)
        Me.Label200.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label200.Name = "Label200"
        Me.Label200.Size = New System.Drawing.Size(59, 15)
        Me.Label200.TabIndex = 4
        Me.Label200.Text = "Premium"
        '
        'uceMortPPrem
        '
        Appearance2.FontData.BoldAsString = "False"
        Appearance2.FontData.Name = "Courier New"
        Me.uceMortPPrem.Appearance = Appearance2
        Me.uceMortPPrem.Font = New System.Drawing.Font("Courier New", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.uceMortPPrem.FormatString = "#,##0.00;-#,##0.00"
        Me.uceMortPPrem.Location = New System.Drawing.Point(296, 50)
        Me.uceMortPPrem.MaskInput = "-nnn,nnn,nnn.nn"
        Me.uceMortPPrem.Name = "uceMortPPrem"
        Me.uceMortPPrem.PromptChar = Global.Microsoft.VisualBasic.ChrW(32)
        Me.uceMortPPrem.Size = New System.Drawing.Size(112, 23)
        Me.uceMortPPrem.TabIndex = 5
        Me.uceMortPPrem.TabNavigation = Infragistics.Win.UltraWinMaskedEdit.MaskedEditTabNavigation.NextControl
        '
        'txtMortPNum
        '
        Me.txtMortPNum.Font = New System.Drawing.Font("Courier New", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtMortPNum.Location = New System.Drawing.Point(28, 21)
        Me.txtMortPNum.Margin = New System.Windows.Forms.Padding(4)
        Me.txtMortPNum.Name = "txtMortPNum"
        Me.txtMortPNum.Size = New System.Drawing.Size(194, 21)
        Me.txtMortPNum.TabIndex = 1
        '
        'Label213
        '
        Me.Label213.AutoSize = True
        Me.Label213.Location = New System.Drawing.Point(238, 24)
        Me.Label213.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label213.Name = "Label213"
        Me.Label213.Size = New System.Drawing.Size(51, 15)
        Me.Label213.TabIndex = 2
        Me.Label213.Text = "Amount"
        '
        'Label214
        '
        Me.Label214.AutoSize = True
        Me.Label214.Location = New System.Drawing.Point(9, 24)
        Me.Label214.Name = "Label214"
        Me.Label214.Size = New System.Drawing.Size(14, 15)
        Me.Label214.TabIndex = 0
        Me.Label214.Text = "#"
        '
        'uceMortPAmt
        '
        Appearance3.FontData.BoldAsString = "False"
        Appearance3.FontData.Name = "Courier New"
        Me.uceMortPAmt.Appearance = Appearance3
        Me.uceMortPAmt.Font = New System.Drawing.Font("Courier New", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.uceMortPAmt.FormatString = "#,##0.00;-#,##0.00"
        Me.uceMortPAmt.Location = New System.Drawing.Point(296, 21)
        Me.uceMortPAmt.MaskInput = "-nnn,nnn,nnn.nn"
        Me.uceMortPAmt.Name = "uceMortPAmt"
        Me.uceMortPAmt.PromptChar = Global.Microsoft.VisualBasic.ChrW(32)
        Me.uceMortPAmt.Size = New System.Drawing.Size(112, 23)
        Me.uceMortPAmt.TabIndex = 3
        Me.uceMortPAmt.TabNavigation = Infragistics.Win.UltraWinMaskedEdit.MaskedEditTabNavigation.NextControl
        '
        'GroupBox20
        '
        Me.GroupBox20.Controls.Add(Me.Label199)
        Me.GroupBox20.Controls.Add(Me.uceTitleOPPrem)
        Me.GroupBox20.Controls.Add(Me.txtTitleOPNum)
        Me.GroupBox20.Controls.Add(Me.Label196)
        Me.GroupBox20.Controls.Add(Me.Label197)
        Me.GroupBox20.Controls.Add(Me.uceTitleOPAmt)
        Me.GroupBox20.Location = New System.Drawing.Point(28, 328)
        Me.GroupBox20.Name = "GroupBox20"
        Me.GroupBox20.Size = New System.Drawing.Size(432, 78)
        Me.GroupBox20.TabIndex = 32
        Me.GroupBox20.TabStop = False
        Me.GroupBox20.Text = "Owner’s Policy"
        '
        'Label199
        '
        Me.Label199.AutoSize = True
        Me.Label199.Location = New System.Drawing.Point(230, 52)
        Me.Label199.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label199.Name = "Label199"
        Me.Label199.Size = New System.Drawing.Size(59, 15)
        Me.Label199.TabIndex = 4
        Me.Label199.Text = "Premium"
        '
        'uceTitleOPPrem
        '
        Appearance4.FontData.BoldAsString = "False"
        Appearance4.FontData.Name = "Courier New"
        Me.uceTitleOPPrem.Appearance = Appearance4
        Me.uceTitleOPPrem.Font = New System.Drawing.Font("Courier New", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.uceTitleOPPrem.FormatString = "#,##0.00;-#,##0.00"
        Me.uceTitleOPPrem.Location = New System.Drawing.Point(296, 49)
        Me.uceTitleOPPrem.MaskInput = "-nnn,nnn,nnn.nn"
        Me.uceTitleOPPrem.Name = "uceTitleOPPrem"
        Me.uceTitleOPPrem.PromptChar = Global.Microsoft.VisualBasic.ChrW(32)
        Me.uceTitleOPPrem.Size = New System.Drawing.Size(112, 23)
        Me.uceTitleOPPrem.TabIndex = 5
        Me.uceTitleOPPrem.TabNavigation = Infragistics.Win.UltraWinMaskedEdit.MaskedEditTabNavigation.NextControl
        '
        'txtTitleOPNum
        '
        Me.txtTitleOPNum.Font = New System.Drawing.Font("Courier New", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtTitleOPNum.Location = New System.Drawing.Point(28, 21)
        Me.txtTitleOPNum.Margin = New System.Windows.Forms.Padding(4)
        Me.txtTitleOPNum.Name = "txtTitleOPNum"
        Me.txtTitleOPNum.Size = New System.Drawing.Size(194, 21)
        Me.txtTitleOPNum.TabIndex = 1
        '
        'Label196
        '
        Me.Label196.AutoSize = True
        Me.Label196.Location = New System.Drawing.Point(238, 24)
        Me.Label196.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label196.Name = "Label196"
        Me.Label196.Size = New System.Drawing.Size(51, 15)
        Me.Label196.TabIndex = 2
        Me.Label196.Text = "Amount"
        '
        'Label197
        '
        Me.Label197.AutoSize = True
        Me.Label197.Location = New System.Drawing.Point(9, 24)
        Me.Label197.Name = "Label197"
        Me.Label197.Size = New System.Drawing.Size(14, 15)
        Me.Label197.TabIndex = 0
        Me.Label197.Text = "#"
        '
        'uceTitleOPAmt
        '
        Appearance5.FontData.BoldAsString = "False"
        Appearance5.FontData.Name = "Courier New"
        Me.uceTitleOPAmt.Appearance = Appearance5
        Me.uceTitleOPAmt.Font = New System.Drawing.Font("Courier New", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.uceTitleOPAmt.FormatString = "#,##0.00;-#,##0.00"
        Me.uceTitleOPAmt.Location = New System.Drawing.Point(296, 20)
        Me.uceTitleOPAmt.MaskInput = "-nnn,nnn,nnn.nn"
        Me.uceTitleOPAmt.Name = "uceTitleOPAmt"
        Me.uceTitleOPAmt.PromptChar = Global.Microsoft.VisualBasic.ChrW(32)
        Me.uceTitleOPAmt.Size = New System.Drawing.Size(112, 23)
        Me.uceTitleOPAmt.TabIndex = 3
        Me.uceTitleOPAmt.TabNavigation = Infragistics.Win.UltraWinMaskedEdit.MaskedEditTabNavigation.NextControl
        '
        'Label198
        '
        Me.Label198.AutoSize = True
        Me.Label198.Location = New System.Drawing.Point(37, 250)
        Me.Label198.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label198.Name = "Label198"
        Me.Label198.Size = New System.Drawing.Size(94, 15)
        Me.Label198.TabIndex = 26
        Me.Label198.Text = "Invoice Amount"
        '
        'uceTitleInvAmt
        '
        Appearance7.FontData.BoldAsString = "False"
        Appearance7.FontData.Name = "Courier New"
        Me.uceTitleInvAmt.Appearance = Appearance7
        Me.uceTitleInvAmt.Font = New System.Drawing.Font("Courier New", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.uceTitleInvAmt.FormatString = "#,##0.00;-#,##0.00"
        Me.uceTitleInvAmt.Location = New System.Drawing.Point(138, 247)
        Me.uceTitleInvAmt.MaskInput = "-nnn,nnn,nnn.nn"
        Me.uceTitleInvAmt.Name = "uceTitleInvAmt"
        Me.uceTitleInvAmt.PromptChar = Global.Microsoft.VisualBasic.ChrW(32)
        Me.uceTitleInvAmt.Size = New System.Drawing.Size(112, 23)
        Me.uceTitleInvAmt.TabIndex = 27
        Me.uceTitleInvAmt.TabNavigation = Infragistics.Win.UltraWinMaskedEdit.MaskedEditTabNavigation.NextControl
        '
        'Label201
        '
        Me.Label201.AutoSize = True
        Me.Label201.Location = New System.Drawing.Point(53, 222)
        Me.Label201.Name = "Label201"
        Me.Label201.Size = New System.Drawing.Size(36, 15)
        Me.Label201.TabIndex = 22
        Me.Label201.Text = "File #"
        '
        'txtTitleFileNum
        '
        Me.txtTitleFileNum.Font = New System.Drawing.Font("Courier New", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtTitleFileNum.Location = New System.Drawing.Point(99, 219)
        Me.txtTitleFileNum.Margin = New System.Windows.Forms.Padding(4)
        Me.txtTitleFileNum.Name = "txtTitleFileNum"
        Me.txtTitleFileNum.Size = New System.Drawing.Size(151, 21)
        Me.txtTitleFileNum.TabIndex = 23
        '
        'txtTitleTransType
        '
        Me.txtTitleTransType.Font = New System.Drawing.Font("Courier New", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtTitleTransType.Location = New System.Drawing.Point(336, 219)
        Me.txtTitleTransType.Margin = New System.Windows.Forms.Padding(4)
        Me.txtTitleTransType.Name = "txtTitleTransType"
        Me.txtTitleTransType.Size = New System.Drawing.Size(123, 21)
        Me.txtTitleTransType.TabIndex = 25
        '
        'Label202
        '
        Me.Label202.AutoSize = True
        Me.Label202.Location = New System.Drawing.Point(258, 222)
        Me.Label202.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label202.Name = "Label202"
        Me.Label202.Size = New System.Drawing.Size(73, 15)
        Me.Label202.TabIndex = 24
        Me.Label202.Text = "Trans. Type"
        '
        'Label203
        '
        Me.Label203.AutoSize = True
        Me.Label203.Location = New System.Drawing.Point(29, 110)
        Me.Label203.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label203.Name = "Label203"
        Me.Label203.Size = New System.Drawing.Size(62, 15)
        Me.Label203.TabIndex = 6
        Me.Label203.Text = "Address2"
        '
        'Label204
        '
        Me.Label204.AutoSize = True
        Me.Label204.Location = New System.Drawing.Point(56, 50)
        Me.Label204.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label204.Name = "Label204"
        Me.Label204.Size = New System.Drawing.Size(32, 15)
        Me.Label204.TabIndex = 2
        Me.Label204.Text = "Firm"
        '
        'txtTitleEmail
        '
        Me.txtTitleEmail.Font = New System.Drawing.Font("Courier New", 9.0!)
        Me.txtTitleEmail.Location = New System.Drawing.Point(99, 191)
        Me.txtTitleEmail.Name = "txtTitleEmail"
        Me.txtTitleEmail.Size = New System.Drawing.Size(322, 21)
        Me.txtTitleEmail.TabIndex = 21
        '
        'Label205
        '
        Me.Label205.AutoSize = True
        Me.Label205.Location = New System.Drawing.Point(53, 194)
        Me.Label205.Name = "Label205"
        Me.Label205.Size = New System.Drawing.Size(38, 15)
        Me.Label205.TabIndex = 20
        Me.Label205.Text = "Email"
        '
        'txtTitleZip
        '
        Me.txtTitleZip.Font = New System.Drawing.Font("Courier New", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtTitleZip.Location = New System.Drawing.Point(377, 136)
        Me.txtTitleZip.Margin = New System.Windows.Forms.Padding(4)
        Me.txtTitleZip.Name = "txtTitleZip"
        Me.txtTitleZip.Size = New System.Drawing.Size(82, 21)
        Me.txtTitleZip.TabIndex = 13
        '
        'Label208
        '
        Me.Label208.AutoSize = True
        Me.Label208.Location = New System.Drawing.Point(349, 139)
        Me.Label208.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label208.Name = "Label208"
        Me.Label208.Size = New System.Drawing.Size(24, 15)
        Me.Label208.TabIndex = 12
        Me.Label208.Text = "Zip"
        '
        'txtTitleState
        '
        Me.txtTitleState.CharacterCasing = System.Windows.Forms.CharacterCasing.Upper
        Me.txtTitleState.Font = New System.Drawing.Font("Courier New", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtTitleState.Location = New System.Drawing.Point(303, 136)
        Me.txtTitleState.Margin = New System.Windows.Forms.Padding(4)
        Me.txtTitleState.MaxLength = 2
        Me.txtTitleState.Name = "txtTitleState"
        Me.txtTitleState.Size = New System.Drawing.Size(34, 21)
        Me.txtTitleState.TabIndex = 11
        '
        'Label209
        '
        Me.Label209.AutoSize = True
        Me.Label209.Location = New System.Drawing.Point(262, 139)
        Me.Label209.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label209.Name = "Label209"
        Me.Label209.Size = New System.Drawing.Size(37, 15)
        Me.Label209.TabIndex = 10
        Me.Label209.Text = "State"
        '
        'txtTitleCity
        '
        Me.txtTitleCity.Font = New System.Drawing.Font("Courier New", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtTitleCity.Location = New System.Drawing.Point(99, 136)
        Me.txtTitleCity.Margin = New System.Windows.Forms.Padding(4)
        Me.txtTitleCity.Name = "txtTitleCity"
        Me.txtTitleCity.Size = New System.Drawing.Size(151, 21)
        Me.txtTitleCity.TabIndex = 9
        '
        'Label210
        '
        Me.Label210.AutoSize = True
        Me.Label210.Location = New System.Drawing.Point(63, 139)
        Me.Label210.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label210.Name = "Label210"
        Me.Label210.Size = New System.Drawing.Size(28, 15)
        Me.Label210.TabIndex = 8
        Me.Label210.Text = "City"
        '
        'txtTitleAdd2
        '
        Me.txtTitleAdd2.Font = New System.Drawing.Font("Courier New", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtTitleAdd2.Location = New System.Drawing.Point(99, 107)
        Me.txtTitleAdd2.Margin = New System.Windows.Forms.Padding(4)
        Me.txtTitleAdd2.Name = "txtTitleAdd2"
        Me.txtTitleAdd2.Size = New System.Drawing.Size(360, 21)
        Me.txtTitleAdd2.TabIndex = 7
        '
        'txtTitleAdd1
        '
        Me.txtTitleAdd1.Font = New System.Drawing.Font("Courier New", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtTitleAdd1.Location = New System.Drawing.Point(99, 76)
        Me.txtTitleAdd1.Margin = New System.Windows.Forms.Padding(4)
        Me.txtTitleAdd1.Name = "txtTitleAdd1"
        Me.txtTitleAdd1.Size = New System.Drawing.Size(360, 21)
        Me.txtTitleAdd1.TabIndex = 5
        '
        'Label211
        '
        Me.Label211.AutoSize = True
        Me.Label211.Location = New System.Drawing.Point(29, 79)
        Me.Label211.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label211.Name = "Label211"
        Me.Label211.Size = New System.Drawing.Size(62, 15)
        Me.Label211.TabIndex = 4
        Me.Label211.Text = "Address1"
        '
        'txtTitleFirm
        '
        Me.txtTitleFirm.Font = New System.Drawing.Font("Courier New", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtTitleFirm.Location = New System.Drawing.Point(99, 47)
        Me.txtTitleFirm.Margin = New System.Windows.Forms.Padding(4)
        Me.txtTitleFirm.Name = "txtTitleFirm"
        Me.txtTitleFirm.Size = New System.Drawing.Size(360, 21)
        Me.txtTitleFirm.TabIndex = 3
        '
        'txtTitleContName
        '
        Me.txtTitleContName.Font = New System.Drawing.Font("Courier New", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtTitleContName.Location = New System.Drawing.Point(99, 18)
        Me.txtTitleContName.Margin = New System.Windows.Forms.Padding(4)
        Me.txtTitleContName.Name = "txtTitleContName"
        Me.txtTitleContName.Size = New System.Drawing.Size(360, 21)
        Me.txtTitleContName.TabIndex = 1
        '
        'Label212
        '
        Me.Label212.AutoSize = True
        Me.Label212.Location = New System.Drawing.Point(8, 21)
        Me.Label212.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label212.Name = "Label212"
        Me.Label212.Size = New System.Drawing.Size(87, 15)
        Me.Label212.TabIndex = 0
        Me.Label212.Text = "Contact Name"
        '
        'tbGovtOffice_
        '
        Me.tbGovtOffice_.AutoScroll = True
        Me.tbGovtOffice_.Controls.Add(Me.GroupBox29)
        Me.tbGovtOffice_.Controls.Add(Me.GroupBox18)
        Me.tbGovtOffice_.Location = New System.Drawing.Point(4, 40)
        Me.tbGovtOffice_.Name = "tbGovtOffice_"
        Me.tbGovtOffice_.Padding = New System.Windows.Forms.Padding(3)
        Me.tbGovtOffice_.Size = New System.Drawing.Size(692, 782)
        Me.tbGovtOffice_.TabIndex = 12
        Me.tbGovtOffice_.Text = "Gov't Office"
        Me.tbGovtOffice_.UseVisualStyleBackColor = True
        '
        'GroupBox29
        '
        Me.GroupBox29.Controls.Add(Me.btnTaxOffice)
        Me.GroupBox29.Controls.Add(Me.txtTaxOfficeInstructions)
        Me.GroupBox29.Controls.Add(Me.uceTotalTaxAmount)
        Me.GroupBox29.Controls.Add(Me.Label356)
        Me.GroupBox29.Controls.Add(Me.Label357)
        Me.GroupBox29.Controls.Add(Me.Label358)
        Me.GroupBox29.Controls.Add(Me.txtTaxOffice_Cell)
        Me.GroupBox29.Controls.Add(Me.txtTaxOffice_Fax)
        Me.GroupBox29.Controls.Add(Me.txtTaxOffice_Phone)
        Me.GroupBox29.Controls.Add(Me.Label359)
        Me.GroupBox29.Controls.Add(Me.Label360)
        Me.GroupBox29.Controls.Add(Me.Label361)
        Me.GroupBox29.Controls.Add(Me.Label362)
        Me.GroupBox29.Controls.Add(Me.Label363)
        Me.GroupBox29.Controls.Add(Me.Label364)
        Me.GroupBox29.Controls.Add(Me.uceTaxOffice_Amt4)
        Me.GroupBox29.Controls.Add(Me.uceTaxOffice_Amt3)
        Me.GroupBox29.Controls.Add(Me.uceTaxOffice_Amt2)
        Me.GroupBox29.Controls.Add(Me.uceTaxOffice_Amt1)
        Me.GroupBox29.Controls.Add(Me.Label379)
        Me.GroupBox29.Controls.Add(Me.txtTaxOffice_Desc4)
        Me.GroupBox29.Controls.Add(Me.Label380)
        Me.GroupBox29.Controls.Add(Me.txtTaxOffice_Desc3)
        Me.GroupBox29.Controls.Add(Me.Label381)
        Me.GroupBox29.Controls.Add(Me.txtTaxOffice_Desc2)
        Me.GroupBox29.Controls.Add(Me.Label382)
        Me.GroupBox29.Controls.Add(Me.txtTaxOffice_Desc1)
        Me.GroupBox29.Controls.Add(Me.Label383)
        Me.GroupBox29.Controls.Add(Me.txtTaxOffice_Email)
        Me.GroupBox29.Controls.Add(Me.Label384)
        Me.GroupBox29.Controls.Add(Me.txtTaxOffice_Zip)
        Me.GroupBox29.Controls.Add(Me.Label385)
        Me.GroupBox29.Controls.Add(Me.txtTaxOffice_State)
        Me.GroupBox29.Controls.Add(Me.Label386)
        Me.GroupBox29.Controls.Add(Me.txtTaxOffice_City)
        Me.GroupBox29.Controls.Add(Me.Label387)
        Me.GroupBox29.Controls.Add(Me.txtTaxOffice_Add2)
        Me.GroupBox29.Controls.Add(Me.txtTaxOffice_Add1)
        Me.GroupBox29.Controls.Add(Me.Label388)
        Me.GroupBox29.Controls.Add(Me.txtTaxOffice_Name)
        Me.GroupBox29.Controls.Add(Me.Label389)
        Me.GroupBox29.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.GroupBox29.Location = New System.Drawing.Point(7, 394)
        Me.GroupBox29.Margin = New System.Windows.Forms.Padding(4)
        Me.GroupBox29.Name = "GroupBox29"
        Me.GroupBox29.Padding = New System.Windows.Forms.Padding(4)
        Me.GroupBox29.Size = New System.Drawing.Size(518, 385)
        Me.GroupBox29.TabIndex = 1
        Me.GroupBox29.TabStop = False
        Me.GroupBox29.Text = "Tax Office"
        '
        'btnTaxOffice
        '
        Me.btnTaxOffice.Image = CType(resources.GetObject("btnTaxOffice.Image"), System.Drawing.Image)
        Me.btnTaxOffice.Location = New System.Drawing.Point(472, 15)
        Me.btnTaxOffice.Margin = New System.Windows.Forms.Padding(4)
        Me.btnTaxOffice.Name = "btnTaxOffice"
        Me.btnTaxOffice.Size = New System.Drawing.Size(34, 24)
        Me.btnTaxOffice.TabIndex = 40
        Me.btnTaxOffice.TabStop = False
        Me.btnTaxOffice.UseVisualStyleBackColor = True
        '
        'txtTaxOfficeInstructions
        '
        Me.txtTaxOfficeInstructions.Font = New System.Drawing.Font("Courier New", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtTaxOfficeInstructions.Location = New System.Drawing.Point(99, 327)
        Me.txtTaxOfficeInstructions.Margin = New System.Windows.Forms.Padding(4)
        Me.txtTaxOfficeInstructions.Multiline = True
        Me.txtTaxOfficeInstructions.Name = "txtTaxOfficeInstructions"
        Me.txtTaxOfficeInstructions.ScrollBars = System.Windows.Forms.ScrollBars.Vertical
        Me.txtTaxOfficeInstructions.Size = New System.Drawing.Size(407, 45)
        Me.txtTaxOfficeInstructions.TabIndex = 39
        '
        'uceTotalTaxAmount
        '
        Appearance17.BackColor = System.Drawing.Color.Red
        Appearance17.BackColorDisabled = System.Drawing.Color.Red
        Appearance17.FontData.BoldAsString = "False"
        Appearance17.FontData.Name = "Courier New"
        Appearance17.ForeColorDisabled = System.Drawing.Color.White
        Me.uceTotalTaxAmount.Appearance = Appearance17
        Me.uceTotalTaxAmount.BackColor = System.Drawing.Color.Red
        Me.uceTotalTaxAmount.Enabled = False
        Me.uceTotalTaxAmount.Font = New System.Drawing.Font("Courier New", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.uceTotalTaxAmount.FormatString = "#,##0.00;-#,##0.00"
        Me.uceTotalTaxAmount.Location = New System.Drawing.Point(99, 297)
        Me.uceTotalTaxAmount.MaskInput = "-nnn,nnn,nnn.nn"
        Me.uceTotalTaxAmount.Name = "uceTotalTaxAmount"
        Me.uceTotalTaxAmount.PromptChar = Global.Microsoft.VisualBasic.ChrW(32)
        Me.uceTotalTaxAmount.Size = New System.Drawing.Size(112, 23)
        Me.uceTotalTaxAmount.TabIndex = 37
        Me.uceTotalTaxAmount.TabNavigation = Infragistics.Win.UltraWinMaskedEdit.MaskedEditTabNavigation.NextControl
        Me.uceTotalTaxAmount.TabStop = False
        '
        'Label356
        '
        Me.Label356.AutoSize = True
        Me.Label356.Location = New System.Drawing.Point(364, 135)
        Me.Label356.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label356.Name = "Label356"
        Me.Label356.Size = New System.Drawing.Size(28, 15)
        Me.Label356.TabIndex = 16
        Me.Label356.Text = "Cell"
        '
        'Label357
        '
        Me.Label357.AutoSize = True
        Me.Label357.Location = New System.Drawing.Point(217, 135)
        Me.Label357.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label357.Name = "Label357"
        Me.Label357.Size = New System.Drawing.Size(27, 15)
        Me.Label357.TabIndex = 14
        Me.Label357.Text = "Fax"
        '
        'Label358
        '
        Me.Label358.AutoSize = True
        Me.Label358.Location = New System.Drawing.Point(49, 135)
        Me.Label358.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label358.Name = "Label358"
        Me.Label358.Size = New System.Drawing.Size(43, 15)
        Me.Label358.TabIndex = 12
        Me.Label358.Text = "Phone"
        '
        'txtTaxOffice_Cell
        '
        Me.txtTaxOffice_Cell.Font = New System.Drawing.Font("Courier New", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtTaxOffice_Cell.Location = New System.Drawing.Point(395, 132)
        Me.txtTaxOffice_Cell.Margin = New System.Windows.Forms.Padding(4)
        Me.txtTaxOffice_Cell.MaxLength = 20
        Me.txtTaxOffice_Cell.Name = "txtTaxOffice_Cell"
        Me.txtTaxOffice_Cell.Size = New System.Drawing.Size(111, 21)
        Me.txtTaxOffice_Cell.TabIndex = 17
        '
        'txtTaxOffice_Fax
        '
        Me.txtTaxOffice_Fax.Font = New System.Drawing.Font("Courier New", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtTaxOffice_Fax.Location = New System.Drawing.Point(248, 132)
        Me.txtTaxOffice_Fax.Margin = New System.Windows.Forms.Padding(4)
        Me.txtTaxOffice_Fax.MaxLength = 20
        Me.txtTaxOffice_Fax.Name = "txtTaxOffice_Fax"
        Me.txtTaxOffice_Fax.Size = New System.Drawing.Size(111, 21)
        Me.txtTaxOffice_Fax.TabIndex = 15
        '
        'txtTaxOffice_Phone
        '
        Me.txtTaxOffice_Phone.Font = New System.Drawing.Font("Courier New", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtTaxOffice_Phone.Location = New System.Drawing.Point(99, 132)
        Me.txtTaxOffice_Phone.Margin = New System.Windows.Forms.Padding(4)
        Me.txtTaxOffice_Phone.MaxLength = 20
        Me.txtTaxOffice_Phone.Name = "txtTaxOffice_Phone"
        Me.txtTaxOffice_Phone.Size = New System.Drawing.Size(111, 21)
        Me.txtTaxOffice_Phone.TabIndex = 13
        '
        'Label359
        '
        Me.Label359.AutoSize = True
        Me.Label359.Location = New System.Drawing.Point(21, 337)
        Me.Label359.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label359.Name = "Label359"
        Me.Label359.Size = New System.Drawing.Size(75, 15)
        Me.Label359.TabIndex = 38
        Me.Label359.Text = "Instructions"
        '
        'Label360
        '
        Me.Label360.AutoSize = True
        Me.Label360.Location = New System.Drawing.Point(14, 300)
        Me.Label360.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label360.Name = "Label360"
        Me.Label360.Size = New System.Drawing.Size(82, 15)
        Me.Label360.TabIndex = 36
        Me.Label360.Text = "Total Amount"
        '
        'Label361
        '
        Me.Label361.AutoSize = True
        Me.Label361.Location = New System.Drawing.Point(59, 271)
        Me.Label361.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label361.Name = "Label361"
        Me.Label361.Size = New System.Drawing.Size(37, 15)
        Me.Label361.TabIndex = 32
        Me.Label361.Text = "Amt4"
        '
        'Label362
        '
        Me.Label362.AutoSize = True
        Me.Label362.Location = New System.Drawing.Point(59, 244)
        Me.Label362.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label362.Name = "Label362"
        Me.Label362.Size = New System.Drawing.Size(37, 15)
        Me.Label362.TabIndex = 28
        Me.Label362.Text = "Amt3"
        '
        'Label363
        '
        Me.Label363.AutoSize = True
        Me.Label363.Location = New System.Drawing.Point(59, 217)
        Me.Label363.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label363.Name = "Label363"
        Me.Label363.Size = New System.Drawing.Size(37, 15)
        Me.Label363.TabIndex = 24
        Me.Label363.Text = "Amt2"
        '
        'Label364
        '
        Me.Label364.AutoSize = True
        Me.Label364.Location = New System.Drawing.Point(59, 190)
        Me.Label364.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label364.Name = "Label364"
        Me.Label364.Size = New System.Drawing.Size(37, 15)
        Me.Label364.TabIndex = 20
        Me.Label364.Text = "Amt1"
        '
        'uceTaxOffice_Amt4
        '
        Appearance6.FontData.BoldAsString = "False"
        Appearance6.FontData.Name = "Courier New"
        Me.uceTaxOffice_Amt4.Appearance = Appearance6
        Me.uceTaxOffice_Amt4.Font = New System.Drawing.Font("Courier New", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.uceTaxOffice_Amt4.FormatString = "#,##0.00;-#,##0.00"
    End Sub

End Class
