Partial Class ucCaseInfo
    Inherits System.Windows.Forms.UserControl

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponentPart2()
        Dim Appearance18 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim Appearance14 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim Appearance4 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim Appearance3 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim Appearance6 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim Appearance11 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim Appearance12 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(ucCaseInfo))
        Me.tbInfo_.Controls.Add(Me.Label321)
        Me.tbInfo_.Controls.Add(Me.Label320)
        Me.tbInfo_.Controls.Add(Me.uceInitialDeposit)
        Me.tbInfo_.Controls.Add(Me.Label2)
        Me.tbInfo_.Controls.Add(Me.uceTransAmt)
        Me.tbInfo_.Controls.Add(Me.Label27)
        Me.tbInfo_.Controls.Add(Me.Label1)
        Me.tbInfo_.Controls.Add(Me.dtpClosingDate)
        Me.tbInfo_.Controls.Add(Me.Label25)
        Me.tbInfo_.Controls.Add(Me.dtpContractDate)
        Me.tbInfo_.Controls.Add(Me.Label100)
        Me.tbInfo_.Controls.Add(Me.Label18)
        Me.tbInfo_.Controls.Add(Me.txtMortInsNum)
        Me.tbInfo_.Controls.Add(Me.txtFileNum)
        Me.tbInfo_.Location = New System.Drawing.Point(4, 40)
        Me.tbInfo_.Name = "tbInfo_"
        Me.tbInfo_.Padding = New System.Windows.Forms.Padding(3)
        Me.tbInfo_.Size = New System.Drawing.Size(692, 782)
        Me.tbInfo_.TabIndex = 0
        Me.tbInfo_.Text = "Info"
        Me.tbInfo_.UseVisualStyleBackColor = True
        '
        'uceL1MortAmount
        '
        Appearance18.FontData.BoldAsString = "False"
        Appearance18.FontData.Name = "Courier New"
        Me.uceL1MortAmount.Appearance = Appearance18
        Me.uceL1MortAmount.Font = New System.Drawing.Font("Courier New", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.uceL1MortAmount.FormatString = "#,##0.00;-#,##0.00"
        Me.uceL1MortAmount.Location = New System.Drawing.Point(322, 207)
        Me.uceL1MortAmount.MaskInput = "-nnn,nnn,nnn.nn"
        Me.uceL1MortAmount.Name = "uceL1MortAmount"
        Me.uceL1MortAmount.PromptChar = Global.Microsoft.VisualBasic.ChrW(32)
        Me.uceL1MortAmount.Size = New System.Drawing.Size(112, 23)
        Me.uceL1MortAmount.TabIndex = 34
        Me.uceL1MortAmount.TabNavigation = Infragistics.Win.UltraWinMaskedEdit.MaskedEditTabNavigation.NextControl
        '
        'txtInfoNotes
        '
        Me.txtInfoNotes.Font = New System.Drawing.Font("Courier New", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtInfoNotes.Location = New System.Drawing.Point(5, 439)
        Me.txtInfoNotes.Multiline = True
        Me.txtInfoNotes.Name = "txtInfoNotes"
        Me.txtInfoNotes.ScrollBars = System.Windows.Forms.ScrollBars.Vertical
        Me.txtInfoNotes.Size = New System.Drawing.Size(680, 78)
        Me.txtInfoNotes.TabIndex = 54
        '
        'lblNotes
        '
        Me.lblNotes.AutoSize = True
        Me.lblNotes.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblNotes.Location = New System.Drawing.Point(6, 420)
        Me.lblNotes.Name = "lblNotes"
        Me.lblNotes.Size = New System.Drawing.Size(46, 15)
        Me.lblNotes.TabIndex = 53
        Me.lblNotes.Text = "Notes :"
        '
        'cboRepresenting
        '
        Me.cboRepresenting.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cboRepresenting.FormattingEnabled = True
        Me.cboRepresenting.Location = New System.Drawing.Point(605, 8)
        Me.cboRepresenting.Name = "cboRepresenting"
        Me.cboRepresenting.Size = New System.Drawing.Size(80, 21)
        Me.cboRepresenting.TabIndex = 5
        '
        'Label180
        '
        Me.Label180.AutoSize = True
        Me.Label180.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label180.Location = New System.Drawing.Point(517, 11)
        Me.Label180.Name = "Label180"
        Me.Label180.Size = New System.Drawing.Size(82, 13)
        Me.Label180.TabIndex = 4
        Me.Label180.Text = "Representing"
        '
        'Label176
        '
        Me.Label176.AutoSize = True
        Me.Label176.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label176.Location = New System.Drawing.Point(249, 68)
        Me.Label176.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label176.Name = "Label176"
        Me.Label176.Size = New System.Drawing.Size(131, 13)
        Me.Label176.TabIndex = 12
        Me.Label176.Text = "Contract Closing Date"
        '
        'dtpContCloseDate
        '
        Me.dtpContCloseDate.Font = New System.Drawing.Font("Courier New", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.dtpContCloseDate.Format = System.Windows.Forms.DateTimePickerFormat.[Short]
        Me.dtpContCloseDate.Location = New System.Drawing.Point(387, 63)
        Me.dtpContCloseDate.Name = "dtpContCloseDate"
        Me.dtpContCloseDate.ShowCheckBox = True
        Me.dtpContCloseDate.Size = New System.Drawing.Size(126, 21)
        Me.dtpContCloseDate.TabIndex = 13
        '
        'chkSellerConcessionPct
        '
        Me.chkSellerConcessionPct.AutoSize = True
        Me.chkSellerConcessionPct.CheckAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.chkSellerConcessionPct.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.chkSellerConcessionPct.Location = New System.Drawing.Point(521, 179)
        Me.chkSellerConcessionPct.Name = "chkSellerConcessionPct"
        Me.chkSellerConcessionPct.Size = New System.Drawing.Size(92, 17)
        Me.chkSellerConcessionPct.TabIndex = 30
        Me.chkSellerConcessionPct.Text = "Based on %"
        Me.chkSellerConcessionPct.UseVisualStyleBackColor = True
        '
        'Label296
        '
        Me.Label296.AutoSize = True
        Me.Label296.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label296.Location = New System.Drawing.Point(56, 11)
        Me.Label296.Name = "Label296"
        Me.Label296.Size = New System.Drawing.Size(56, 13)
        Me.Label296.TabIndex = 0
        Me.Label296.Text = "File Title"
        '
        'txtFileTitle
        '
        Me.txtFileTitle.Font = New System.Drawing.Font("Courier New", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtFileTitle.Location = New System.Drawing.Point(118, 7)
        Me.txtFileTitle.Margin = New System.Windows.Forms.Padding(4)
        Me.txtFileTitle.Name = "txtFileTitle"
        Me.txtFileTitle.Size = New System.Drawing.Size(150, 21)
        Me.txtFileTitle.TabIndex = 1
        '
        'txtNotaryTitle
        '
        Me.txtNotaryTitle.BackColor = System.Drawing.SystemColors.Window
        Me.txtNotaryTitle.Font = New System.Drawing.Font("Courier New", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtNotaryTitle.ForeColor = System.Drawing.Color.Black
        Me.txtNotaryTitle.Location = New System.Drawing.Point(459, 392)
        Me.txtNotaryTitle.Margin = New System.Windows.Forms.Padding(4)
        Me.txtNotaryTitle.Name = "txtNotaryTitle"
        Me.txtNotaryTitle.Size = New System.Drawing.Size(226, 21)
        Me.txtNotaryTitle.TabIndex = 52
        '
        'Label13
        '
        Me.Label13.AutoSize = True
        Me.Label13.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label13.Location = New System.Drawing.Point(378, 396)
        Me.Label13.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label13.Name = "Label13"
        Me.Label13.Size = New System.Drawing.Size(73, 13)
        Me.Label13.TabIndex = 51
        Me.Label13.Text = "Notary Title"
        '
        'txtNotaryName
        '
        Me.txtNotaryName.BackColor = System.Drawing.SystemColors.Window
        Me.txtNotaryName.Font = New System.Drawing.Font("Courier New", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtNotaryName.ForeColor = System.Drawing.Color.Black
        Me.txtNotaryName.Location = New System.Drawing.Point(118, 392)
        Me.txtNotaryName.Margin = New System.Windows.Forms.Padding(4)
        Me.txtNotaryName.Name = "txtNotaryName"
        Me.txtNotaryName.Size = New System.Drawing.Size(253, 21)
        Me.txtNotaryName.TabIndex = 50
        '
        'Label14
        '
        Me.Label14.AutoSize = True
        Me.Label14.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label14.Location = New System.Drawing.Point(32, 396)
        Me.Label14.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label14.Name = "Label14"
        Me.Label14.Size = New System.Drawing.Size(80, 13)
        Me.Label14.TabIndex = 49
        Me.Label14.Text = "Notary Name"
        '
        'txtPrepairerInitials
        '
        Me.txtPrepairerInitials.BackColor = System.Drawing.SystemColors.Window
        Me.txtPrepairerInitials.Font = New System.Drawing.Font("Courier New", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtPrepairerInitials.ForeColor = System.Drawing.Color.Black
        Me.txtPrepairerInitials.Location = New System.Drawing.Point(638, 363)
        Me.txtPrepairerInitials.Margin = New System.Windows.Forms.Padding(4)
        Me.txtPrepairerInitials.Name = "txtPrepairerInitials"
        Me.txtPrepairerInitials.Size = New System.Drawing.Size(47, 21)
        Me.txtPrepairerInitials.TabIndex = 48
        '
        'Label12
        '
        Me.Label12.AutoSize = True
        Me.Label12.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label12.Location = New System.Drawing.Point(588, 367)
        Me.Label12.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label12.Name = "Label12"
        Me.Label12.Size = New System.Drawing.Size(44, 13)
        Me.Label12.TabIndex = 47
        Me.Label12.Text = "Initials"
        '
        'txtPrepairerTitle
        '
        Me.txtPrepairerTitle.BackColor = System.Drawing.SystemColors.Window
        Me.txtPrepairerTitle.Font = New System.Drawing.Font("Courier New", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtPrepairerTitle.ForeColor = System.Drawing.Color.Black
        Me.txtPrepairerTitle.Location = New System.Drawing.Point(413, 363)
        Me.txtPrepairerTitle.Margin = New System.Windows.Forms.Padding(4)
        Me.txtPrepairerTitle.Name = "txtPrepairerTitle"
        Me.txtPrepairerTitle.Size = New System.Drawing.Size(167, 21)
        Me.txtPrepairerTitle.TabIndex = 46
        '
        'Label11
        '
        Me.Label11.AutoSize = True
        Me.Label11.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label11.Location = New System.Drawing.Point(378, 367)
        Me.Label11.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label11.Name = "Label11"
        Me.Label11.Size = New System.Drawing.Size(32, 13)
        Me.Label11.TabIndex = 45
        Me.Label11.Text = "Title"
        '
        'txtEscrowAgent
        '
        Me.txtEscrowAgent.BackColor = System.Drawing.SystemColors.Window
        Me.txtEscrowAgent.Font = New System.Drawing.Font("Courier New", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtEscrowAgent.ForeColor = System.Drawing.Color.Black
        Me.txtEscrowAgent.Location = New System.Drawing.Point(118, 236)
        Me.txtEscrowAgent.Margin = New System.Windows.Forms.Padding(4)
        Me.txtEscrowAgent.Name = "txtEscrowAgent"
        Me.txtEscrowAgent.Size = New System.Drawing.Size(253, 21)
        Me.txtEscrowAgent.TabIndex = 38
        '
        'Label322
        '
        Me.Label322.AutoSize = True
        Me.Label322.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label322.Location = New System.Drawing.Point(25, 240)
        Me.Label322.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label322.Name = "Label322"
        Me.Label322.Size = New System.Drawing.Size(89, 13)
        Me.Label322.TabIndex = 37
        Me.Label322.Text = "Escrow Agent "
        '
        'txtPreparedBy
        '
        Me.txtPreparedBy.BackColor = System.Drawing.SystemColors.Window
        Me.txtPreparedBy.Font = New System.Drawing.Font("Courier New", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtPreparedBy.ForeColor = System.Drawing.Color.Black
        Me.txtPreparedBy.Location = New System.Drawing.Point(118, 363)
        Me.txtPreparedBy.Margin = New System.Windows.Forms.Padding(4)
        Me.txtPreparedBy.Name = "txtPreparedBy"
        Me.txtPreparedBy.Size = New System.Drawing.Size(253, 21)
        Me.txtPreparedBy.TabIndex = 44
        '
        'Label10
        '
        Me.Label10.AutoSize = True
        Me.Label10.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label10.Location = New System.Drawing.Point(36, 367)
        Me.Label10.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label10.Name = "Label10"
        Me.Label10.Size = New System.Drawing.Size(76, 13)
        Me.Label10.TabIndex = 43
        Me.Label10.Text = "Prepared By"
        '
        'txtDesc
        '
        Me.txtDesc.BackColor = System.Drawing.SystemColors.Window
        Me.txtDesc.Font = New System.Drawing.Font("Courier New", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtDesc.ForeColor = System.Drawing.Color.Black
        Me.txtDesc.Location = New System.Drawing.Point(118, 292)
        Me.txtDesc.Margin = New System.Windows.Forms.Padding(4)
        Me.txtDesc.Multiline = True
        Me.txtDesc.Name = "txtDesc"
        Me.txtDesc.ScrollBars = System.Windows.Forms.ScrollBars.Vertical
        Me.txtDesc.Size = New System.Drawing.Size(567, 64)
        Me.txtDesc.TabIndex = 42
        '
        'Label216
        '
        Me.Label216.AutoSize = True
        Me.Label216.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label216.Location = New System.Drawing.Point(4, 296)
        Me.Label216.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label216.Name = "Label216"
        Me.Label216.Size = New System.Drawing.Size(108, 13)
        Me.Label216.TabIndex = 41
        Me.Label216.Text = "Detail Description"
        '
        'Label9
        '
        Me.Label9.AutoSize = True
        Me.Label9.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label9.Location = New System.Drawing.Point(14, 268)
        Me.Label9.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label9.Name = "Label9"
        Me.Label9.Size = New System.Drawing.Size(97, 13)
        Me.Label9.TabIndex = 39
        Me.Label9.Text = "Inspection Date"
        '
        'dtpPropInspDate
        '
        Me.dtpPropInspDate.Font = New System.Drawing.Font("Courier New", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.dtpPropInspDate.Format = System.Windows.Forms.DateTimePickerFormat.[Short]
        Me.dtpPropInspDate.Location = New System.Drawing.Point(118, 264)
        Me.dtpPropInspDate.Name = "dtpPropInspDate"
        Me.dtpPropInspDate.ShowCheckBox = True
        Me.dtpPropInspDate.Size = New System.Drawing.Size(128, 21)
        Me.dtpPropInspDate.TabIndex = 40
        '
        'uceSellerConcession
        '
        Appearance14.FontData.BoldAsString = "False"
        Appearance14.FontData.Name = "Courier New"
        Me.uceSellerConcession.Appearance = Appearance14
        Me.uceSellerConcession.Font = New System.Drawing.Font("Courier New", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.uceSellerConcession.FormatString = "#,##0.00;-#,##0.00"
        Me.uceSellerConcession.Location = New System.Drawing.Point(387, 177)
        Me.uceSellerConcession.MaskInput = "-nnn,nnn,nnn.nn"
        Me.uceSellerConcession.Name = "uceSellerConcession"
        Me.uceSellerConcession.PromptChar = Global.Microsoft.VisualBasic.ChrW(32)
        Me.uceSellerConcession.Size = New System.Drawing.Size(128, 23)
        Me.uceSellerConcession.TabIndex = 29
        Me.uceSellerConcession.TabNavigation = Infragistics.Win.UltraWinMaskedEdit.MaskedEditTabNavigation.NextControl
        '
        'Label8
        '
        Me.Label8.AutoSize = True
        Me.Label8.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label8.Location = New System.Drawing.Point(262, 180)
        Me.Label8.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label8.Name = "Label8"
        Me.Label8.Size = New System.Drawing.Size(118, 13)
        Me.Label8.TabIndex = 28
        Me.Label8.Text = "Seller’s Concession"
        '
        'cboTransType
        '
        Me.cboTransType.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cboTransType.FormattingEnabled = True
        Me.cboTransType.Location = New System.Drawing.Point(387, 8)
        Me.cboTransType.Name = "cboTransType"
        Me.cboTransType.Size = New System.Drawing.Size(128, 21)
        Me.cboTransType.TabIndex = 3
        '
        'Label223
        '
        Me.Label223.AutoSize = True
        Me.Label223.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label223.Location = New System.Drawing.Point(275, 11)
        Me.Label223.Name = "Label223"
        Me.Label223.Size = New System.Drawing.Size(106, 13)
        Me.Label223.TabIndex = 2
        Me.Label223.Text = "Transaction Type"
        '
        'Label6
        '
        Me.Label6.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label6.Location = New System.Drawing.Point(2, 202)
        Me.Label6.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label6.Name = "Label6"
        Me.Label6.Size = New System.Drawing.Size(111, 30)
        Me.Label6.TabIndex = 31
        Me.Label6.Text = "Mortgage Contingency Date"
        Me.Label6.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'dtpMortContDt
        '
        Me.dtpMortContDt.Font = New System.Drawing.Font("Courier New", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.dtpMortContDt.Format = System.Windows.Forms.DateTimePickerFormat.[Short]
        Me.dtpMortContDt.Location = New System.Drawing.Point(118, 207)
        Me.dtpMortContDt.Name = "dtpMortContDt"
        Me.dtpMortContDt.ShowCheckBox = True
        Me.dtpMortContDt.Size = New System.Drawing.Size(128, 21)
        Me.dtpMortContDt.TabIndex = 32
        '
        'uceTotalDeposit
        '
        Appearance4.FontData.BoldAsString = "False"
        Appearance4.FontData.Name = "Courier New"
        Me.uceTotalDeposit.Appearance = Appearance4
        Me.uceTotalDeposit.Font = New System.Drawing.Font("Courier New", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.uceTotalDeposit.FormatString = "#,##0.00;-#,##0.00"
        Me.uceTotalDeposit.Location = New System.Drawing.Point(118, 177)
        Me.uceTotalDeposit.MaskInput = "-nnn,nnn,nnn.nn"
        Me.uceTotalDeposit.Name = "uceTotalDeposit"
        Me.uceTotalDeposit.PromptChar = Global.Microsoft.VisualBasic.ChrW(32)
        Me.uceTotalDeposit.Size = New System.Drawing.Size(128, 23)
        Me.uceTotalDeposit.TabIndex = 27
        Me.uceTotalDeposit.TabNavigation = Infragistics.Win.UltraWinMaskedEdit.MaskedEditTabNavigation.NextControl
        '
        'Label7
        '
        Me.Label7.AutoSize = True
        Me.Label7.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label7.Location = New System.Drawing.Point(29, 180)
        Me.Label7.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label7.Name = "Label7"
        Me.Label7.Size = New System.Drawing.Size(83, 13)
        Me.Label7.TabIndex = 26
        Me.Label7.Text = "Total Deposit"
        '
        'Label4
        '
        Me.Label4.AutoSize = True
        Me.Label4.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label4.Location = New System.Drawing.Point(274, 154)
        Me.Label4.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(106, 13)
        Me.Label4.TabIndex = 24
        Me.Label4.Text = "2nd Deposit Date"
        '
        'dtpSecDepositDate
        '
        Me.dtpSecDepositDate.Font = New System.Drawing.Font("Courier New", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.dtpSecDepositDate.Format = System.Windows.Forms.DateTimePickerFormat.[Short]
        Me.dtpSecDepositDate.Location = New System.Drawing.Point(387, 150)
        Me.dtpSecDepositDate.Name = "dtpSecDepositDate"
        Me.dtpSecDepositDate.ShowCheckBox = True
        Me.dtpSecDepositDate.Size = New System.Drawing.Size(128, 21)
        Me.dtpSecDepositDate.TabIndex = 25
        '
        'uceSecDeposit
        '
        Appearance3.FontData.BoldAsString = "False"
        Appearance3.FontData.Name = "Courier New"
        Me.uceSecDeposit.Appearance = Appearance3
        Me.uceSecDeposit.Font = New System.Drawing.Font("Courier New", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.uceSecDeposit.FormatString = "#,##0.00;-#,##0.00"
        Me.uceSecDeposit.Location = New System.Drawing.Point(118, 148)
        Me.uceSecDeposit.MaskInput = "-nnn,nnn,nnn.nn"
        Me.uceSecDeposit.Name = "uceSecDeposit"
        Me.uceSecDeposit.PromptChar = Global.Microsoft.VisualBasic.ChrW(32)
        Me.uceSecDeposit.Size = New System.Drawing.Size(128, 23)
        Me.uceSecDeposit.TabIndex = 23
        Me.uceSecDeposit.TabNavigation = Infragistics.Win.UltraWinMaskedEdit.MaskedEditTabNavigation.NextControl
        '
        'Label5
        '
        Me.Label5.AutoSize = True
        Me.Label5.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label5.Location = New System.Drawing.Point(37, 154)
        Me.Label5.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label5.Name = "Label5"
        Me.Label5.Size = New System.Drawing.Size(75, 13)
        Me.Label5.TabIndex = 22
        Me.Label5.Text = "2nd Deposit"
        '
        'Label3
        '
        Me.Label3.AutoSize = True
        Me.Label3.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label3.Location = New System.Drawing.Point(264, 123)
        Me.Label3.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(116, 13)
        Me.Label3.TabIndex = 20
        Me.Label3.Text = "Initial Deposit Date"
        '
        'dtpInitialDepositDate
        '
        Me.dtpInitialDepositDate.Font = New System.Drawing.Font("Courier New", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.dtpInitialDepositDate.Format = System.Windows.Forms.DateTimePickerFormat.[Short]
        Me.dtpInitialDepositDate.Location = New System.Drawing.Point(387, 119)
        Me.dtpInitialDepositDate.Name = "dtpInitialDepositDate"
        Me.dtpInitialDepositDate.ShowCheckBox = True
        Me.dtpInitialDepositDate.Size = New System.Drawing.Size(128, 21)
        Me.dtpInitialDepositDate.TabIndex = 21
        '
        'uceBalDueAtClosing
        '
        Appearance6.FontData.BoldAsString = "False"
        Appearance6.FontData.Name = "Courier New"
        Me.uceBalDueAtClosing.Appearance = Appearance6
        Me.uceBalDueAtClosing.Font = New System.Drawing.Font("Courier New", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.uceBalDueAtClosing.FormatString = "#,##0.00;-#,##0.00"
        Me.uceBalDueAtClosing.Location = New System.Drawing.Point(558, 209)
        Me.uceBalDueAtClosing.MaskInput = "-nnn,nnn,nnn.nn"
        Me.uceBalDueAtClosing.Name = "uceBalDueAtClosing"
        Me.uceBalDueAtClosing.PromptChar = Global.Microsoft.VisualBasic.ChrW(32)
        Me.uceBalDueAtClosing.Size = New System.Drawing.Size(128, 23)
        Me.uceBalDueAtClosing.TabIndex = 36
        Me.uceBalDueAtClosing.TabNavigation = Infragistics.Win.UltraWinMaskedEdit.MaskedEditTabNavigation.NextControl
        '
        'Label321
        '
        Me.Label321.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label321.Location = New System.Drawing.Point(445, 207)
        Me.Label321.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label321.Name = "Label321"
        Me.Label321.Size = New System.Drawing.Size(116, 26)
        Me.Label321.TabIndex = 35
        Me.Label321.Text = "Balance Due/Paid at Closing "
        '
        'Label320
        '
        Me.Label320.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label320.Location = New System.Drawing.Point(254, 204)
        Me.Label320.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label320.Name = "Label320"
        Me.Label320.Size = New System.Drawing.Size(62, 29)
        Me.Label320.TabIndex = 33
        Me.Label320.Text = "Mortgage Amount"
        '
        'uceInitialDeposit
        '
        Appearance11.FontData.BoldAsString = "False"
        Appearance11.FontData.Name = "Courier New"
        Me.uceInitialDeposit.Appearance = Appearance11
        Me.uceInitialDeposit.Font = New System.Drawing.Font("Courier New", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.uceInitialDeposit.FormatString = "#,##0.00;-#,##0.00"
        Me.uceInitialDeposit.Location = New System.Drawing.Point(118, 119)
        Me.uceInitialDeposit.MaskInput = "-nnn,nnn,nnn.nn"
        Me.uceInitialDeposit.Name = "uceInitialDeposit"
        Me.uceInitialDeposit.PromptChar = Global.Microsoft.VisualBasic.ChrW(32)
        Me.uceInitialDeposit.Size = New System.Drawing.Size(128, 23)
        Me.uceInitialDeposit.TabIndex = 19
        Me.uceInitialDeposit.TabNavigation = Infragistics.Win.UltraWinMaskedEdit.MaskedEditTabNavigation.NextControl
        '
        'Label2
        '
        Me.Label2.AutoSize = True
        Me.Label2.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label2.Location = New System.Drawing.Point(27, 123)
        Me.Label2.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(85, 13)
        Me.Label2.TabIndex = 18
        Me.Label2.Text = "Initial Deposit"
        '
        'uceTransAmt
        '
        Appearance12.FontData.BoldAsString = "False"
        Appearance12.FontData.Name = "Courier New"
        Me.uceTransAmt.Appearance = Appearance12
        Me.uceTransAmt.Font = New System.Drawing.Font("Courier New", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.uceTransAmt.FormatString = "#,##0.00;-#,##0.00"
        Me.uceTransAmt.Location = New System.Drawing.Point(387, 90)
        Me.uceTransAmt.MaskInput = "-nnn,nnn,nnn.nn"
        Me.uceTransAmt.Name = "uceTransAmt"
        Me.uceTransAmt.PromptChar = Global.Microsoft.VisualBasic.ChrW(32)
        Me.uceTransAmt.Size = New System.Drawing.Size(128, 23)
        Me.uceTransAmt.TabIndex = 17
        Me.uceTransAmt.TabNavigation = Infragistics.Win.UltraWinMaskedEdit.MaskedEditTabNavigation.NextControl
        '
        'Label27
        '
        Me.Label27.AutoSize = True
        Me.Label27.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label27.Location = New System.Drawing.Point(281, 95)
        Me.Label27.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label27.Name = "Label27"
        Me.Label27.Size = New System.Drawing.Size(99, 13)
        Me.Label27.TabIndex = 16
        Me.Label27.Text = "Transaction Amt"
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label1.Location = New System.Drawing.Point(32, 95)
        Me.Label1.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(79, 13)
        Me.Label1.TabIndex = 14
        Me.Label1.Text = "Closing Date"
        '
        'dtpClosingDate
        '
        Me.dtpClosingDate.Font = New System.Drawing.Font("Courier New", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.dtpClosingDate.Format = System.Windows.Forms.DateTimePickerFormat.[Short]
        Me.dtpClosingDate.Location = New System.Drawing.Point(118, 91)
        Me.dtpClosingDate.Name = "dtpClosingDate"
        Me.dtpClosingDate.ShowCheckBox = True
        Me.dtpClosingDate.Size = New System.Drawing.Size(128, 21)
        Me.dtpClosingDate.TabIndex = 15
        '
        'Label25
        '
        Me.Label25.AutoSize = True
        Me.Label25.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label25.Location = New System.Drawing.Point(25, 68)
        Me.Label25.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label25.Name = "Label25"
        Me.Label25.Size = New System.Drawing.Size(86, 13)
        Me.Label25.TabIndex = 10
        Me.Label25.Text = "Contract Date"
        '
        'dtpContractDate
        '
        Me.dtpContractDate.Font = New System.Drawing.Font("Courier New", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.dtpContractDate.Format = System.Windows.Forms.DateTimePickerFormat.[Short]
        Me.dtpContractDate.Location = New System.Drawing.Point(118, 64)
        Me.dtpContractDate.Name = "dtpContractDate"
        Me.dtpContractDate.ShowCheckBox = True
        Me.dtpContractDate.Size = New System.Drawing.Size(126, 21)
        Me.dtpContractDate.TabIndex = 11
        '
        'Label100
        '
        Me.Label100.AutoSize = True
        Me.Label100.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label100.Location = New System.Drawing.Point(6, 40)
        Me.Label100.Name = "Label100"
        Me.Label100.Size = New System.Drawing.Size(105, 13)
        Me.Label100.TabIndex = 6
        Me.Label100.Text = "Mort. Ins. Case #"
        '
        'Label18
        '
        Me.Label18.AutoSize = True
        Me.Label18.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label18.Location = New System.Drawing.Point(342, 40)
        Me.Label18.Name = "Label18"
        Me.Label18.Size = New System.Drawing.Size(39, 13)
        Me.Label18.TabIndex = 8
        Me.Label18.Text = "File #"
        '
        'txtMortInsNum
        '
        Me.txtMortInsNum.Font = New System.Drawing.Font("Courier New", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtMortInsNum.Location = New System.Drawing.Point(118, 36)
        Me.txtMortInsNum.Margin = New System.Windows.Forms.Padding(4)
        Me.txtMortInsNum.MaxLength = 30
        Me.txtMortInsNum.Name = "txtMortInsNum"
        Me.txtMortInsNum.Size = New System.Drawing.Size(217, 21)
        Me.txtMortInsNum.TabIndex = 7
        '
        'txtFileNum
        '
        Me.txtFileNum.Font = New System.Drawing.Font("Courier New", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtFileNum.Location = New System.Drawing.Point(387, 36)
        Me.txtFileNum.Margin = New System.Windows.Forms.Padding(4)
        Me.txtFileNum.MaxLength = 16
        Me.txtFileNum.Name = "txtFileNum"
        Me.txtFileNum.Size = New System.Drawing.Size(128, 21)
        Me.txtFileNum.TabIndex = 9
        '
        'tbBuyer_
        '
        Me.tbBuyer_.AutoScroll = True
        Me.tbBuyer_.Controls.Add(Me.txtBuyerNotes)
        Me.tbBuyer_.Controls.Add(Me.Label181)
        Me.tbBuyer_.Controls.Add(Me.GroupBox3)
        Me.tbBuyer_.Location = New System.Drawing.Point(4, 40)
        Me.tbBuyer_.Name = "tbBuyer_"
        Me.tbBuyer_.Padding = New System.Windows.Forms.Padding(3)
        Me.tbBuyer_.Size = New System.Drawing.Size(692, 782)
        Me.tbBuyer_.TabIndex = 2
        Me.tbBuyer_.Text = "Buyer/Grantee(s)"
        Me.tbBuyer_.UseVisualStyleBackColor = True
        '
        'txtBuyerNotes
        '
        Me.txtBuyerNotes.Font = New System.Drawing.Font("Courier New", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtBuyerNotes.Location = New System.Drawing.Point(7, 592)
        Me.txtBuyerNotes.Multiline = True
        Me.txtBuyerNotes.Name = "txtBuyerNotes"
        Me.txtBuyerNotes.ScrollBars = System.Windows.Forms.ScrollBars.Vertical
        Me.txtBuyerNotes.Size = New System.Drawing.Size(680, 78)
        Me.txtBuyerNotes.TabIndex = 2
        '
        'Label181
        '
        Me.Label181.AutoSize = True
        Me.Label181.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label181.Location = New System.Drawing.Point(8, 573)
        Me.Label181.Name = "Label181"
        Me.Label181.Size = New System.Drawing.Size(46, 15)
        Me.Label181.TabIndex = 1
        Me.Label181.Text = "Notes :"
        '
        'GroupBox3
        '
        Me.GroupBox3.Controls.Add(Me.cboBuyer2WitTitle)
        Me.GroupBox3.Controls.Add(Me.Label70)
        Me.GroupBox3.Controls.Add(Me.dtpBMarriageDate)
        Me.GroupBox3.Controls.Add(Me.txtBName2MaidenName)
        Me.GroupBox3.Controls.Add(Me.Label68)
        Me.GroupBox3.Controls.Add(Me.Label48)
        Me.GroupBox3.Controls.Add(Me.txtBuyer2WitName)
        Me.GroupBox3.Controls.Add(Me.Label69)
        Me.GroupBox3.Controls.Add(Me.Label52)
        Me.GroupBox3.Controls.Add(Me.cboB1MaritalStatus)
        Me.GroupBox3.Controls.Add(Me.btnBuyer1List)
        Me.GroupBox3.Controls.Add(Me.GroupBox4)
        Me.GroupBox3.Controls.Add(Me.Label54)
        Me.GroupBox3.Controls.Add(Me.cboB1N2TaxIDType)
        Me.GroupBox3.Controls.Add(Me.txtB1N2TaxID)
        Me.GroupBox3.Controls.Add(Me.Label55)
        Me.GroupBox3.Controls.Add(Me.Label56)
        Me.GroupBox3.Controls.Add(Me.cboBuyer1TaxIDType)
        Me.GroupBox3.Controls.Add(Me.Label57)
        Me.GroupBox3.Controls.Add(Me.Label58)
        Me.GroupBox3.Controls.Add(Me.txtBuyer1Email)
        Me.GroupBox3.Controls.Add(Me.Label59)
        Me.GroupBox3.Controls.Add(Me.Label319)
        Me.GroupBox3.Controls.Add(Me.Label60)
        Me.GroupBox3.Controls.Add(Me.Label61)
        Me.GroupBox3.Controls.Add(Me.txtBuyer1TaxID)
        Me.GroupBox3.Controls.Add(Me.Label62)
        Me.GroupBox3.Controls.Add(Me.txtBuyer1Cell)
        Me.GroupBox3.Controls.Add(Me.txtBuyer1Fax)
        Me.GroupBox3.Controls.Add(Me.txtBuyer1Phone)
        Me.GroupBox3.Controls.Add(Me.txtBuyer1Zip)
        Me.GroupBox3.Controls.Add(Me.Label63)
        Me.GroupBox3.Controls.Add(Me.txtBuyer1State)
        Me.GroupBox3.Controls.Add(Me.Label64)
        Me.GroupBox3.Controls.Add(Me.txtBuyer1City)
        Me.GroupBox3.Controls.Add(Me.Label65)
        Me.GroupBox3.Controls.Add(Me.txtBuyer1Add2)
        Me.GroupBox3.Controls.Add(Me.txtBuyer1Add1)
        Me.GroupBox3.Controls.Add(Me.Label66)
        Me.GroupBox3.Controls.Add(Me.txtBuyer1Name2)
        Me.GroupBox3.Controls.Add(Me.txtBuyer1Name1)
        Me.GroupBox3.Controls.Add(Me.Label67)
        Me.GroupBox3.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.GroupBox3.Location = New System.Drawing.Point(7, 7)
        Me.GroupBox3.Margin = New System.Windows.Forms.Padding(4)
        Me.GroupBox3.Name = "GroupBox3"
        Me.GroupBox3.Padding = New System.Windows.Forms.Padding(4)
        Me.GroupBox3.Size = New System.Drawing.Size(493, 562)
        Me.GroupBox3.TabIndex = 0
        Me.GroupBox3.TabStop = False
        Me.GroupBox3.Text = " Buyer"
        '
        'cboBuyer2WitTitle
        '
        Me.cboBuyer2WitTitle.AutoCompleteMode = System.Windows.Forms.AutoCompleteMode.Suggest
        Me.cboBuyer2WitTitle.AutoCompleteSource = System.Windows.Forms.AutoCompleteSource.ListItems
        Me.cboBuyer2WitTitle.BackColor = System.Drawing.SystemColors.Window
        Me.cboBuyer2WitTitle.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cboBuyer2WitTitle.FormattingEnabled = True
        Me.cboBuyer2WitTitle.Location = New System.Drawing.Point(150, 535)
        Me.cboBuyer2WitTitle.Name = "cboBuyer2WitTitle"
        Me.cboBuyer2WitTitle.Size = New System.Drawing.Size(282, 21)
        Me.cboBuyer2WitTitle.TabIndex = 40
        '
        'Label70
        '
        Me.Label70.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label70.Location = New System.Drawing.Point(5, 336)
        Me.Label70.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label70.Name = "Label70"
        Me.Label70.Size = New System.Drawing.Size(121, 28)
        Me.Label70.TabIndex = 34
        Me.Label70.Text = "Date of Marriage/ Civil Union"
        '
        'dtpBMarriageDate
        '
        Me.dtpBMarriageDate.Font = New System.Drawing.Font("Courier New", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.dtpBMarriageDate.Format = System.Windows.Forms.DateTimePickerFormat.[Short]
        Me.dtpBMarriageDate.Location = New System.Drawing.Point(135, 332)
        Me.dtpBMarriageDate.Name = "dtpBMarriageDate"
        Me.dtpBMarriageDate.ShowCheckBox = True
        Me.dtpBMarriageDate.Size = New System.Drawing.Size(128, 21)
        Me.dtpBMarriageDate.TabIndex = 35
        '
        'txtBName2MaidenName
        '
        Me.txtBName2MaidenName.Font = New System.Drawing.Font("Courier New", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtBName2MaidenName.Location = New System.Drawing.Point(135, 304)
        Me.txtBName2MaidenName.Margin = New System.Windows.Forms.Padding(4)
        Me.txtBName2MaidenName.Name = "txtBName2MaidenName"
        Me.txtBName2MaidenName.Size = New System.Drawing.Size(238, 21)
        Me.txtBName2MaidenName.TabIndex = 33
        '
        'Label68
        '
        Me.Label68.AutoSize = True
        Me.Label68.Location = New System.Drawing.Point(19, 537)
        Me.Label68.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label68.Name = "Label68"
        Me.Label68.Size = New System.Drawing.Size(123, 15)
        Me.Label68.TabIndex = 39
        Me.Label68.Text = "Witness/Officer Title"
        '
        'Label48
        '
        Me.Label48.AutoSize = True
        Me.Label48.Location = New System.Drawing.Point(5, 307)
        Me.Label48.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label48.Name = "Label48"
        Me.Label48.Size = New System.Drawing.Size(127, 15)
        Me.Label48.TabIndex = 32
        Me.Label48.Text = "Name2 Maiden Name"
        '
        'txtBuyer2WitName
        '
        Me.txtBuyer2WitName.Font = New System.Drawing.Font("Courier New", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtBuyer2WitName.Location = New System.Drawing.Point(150, 508)
        Me.txtBuyer2WitName.Margin = New System.Windows.Forms.Padding(4)
        Me.txtBuyer2WitName.Name = "txtBuyer2WitName"
        Me.txtBuyer2WitName.Size = New System.Drawing.Size(282, 21)
        Me.txtBuyer2WitName.TabIndex = 38
        '
        'Label69
        '
        Me.Label69.AutoSize = True
        Me.Label69.Location = New System.Drawing.Point(10, 511)
        Me.Label69.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label69.Name = "Label69"
        Me.Label69.Size = New System.Drawing.Size(132, 15)
        Me.Label69.TabIndex = 37
        Me.Label69.Text = "Witness/Officer Name"
        '
        'Label52
        '
        Me.Label52.AutoSize = True
        Me.Label52.BackColor = System.Drawing.Color.Transparent
        Me.Label52.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label52.Location = New System.Drawing.Point(5, 279)
        Me.Label52.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label52.Name = "Label52"
        Me.Label52.Size = New System.Drawing.Size(85, 13)
        Me.Label52.TabIndex = 30
        Me.Label52.Text = "Marital Status"
        '
        'cboB1MaritalStatus
        '
        Me.cboB1MaritalStatus.AutoCompleteSource = System.Windows.Forms.AutoCompleteSource.ListItems
        Me.cboB1MaritalStatus.BackColor = System.Drawing.SystemColors.Window
        Me.cboB1MaritalStatus.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cboB1MaritalStatus.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cboB1MaritalStatus.FormattingEnabled = True
        Me.cboB1MaritalStatus.Location = New System.Drawing.Point(93, 276)
        Me.cboB1MaritalStatus.Name = "cboB1MaritalStatus"
        Me.cboB1MaritalStatus.Size = New System.Drawing.Size(103, 21)
        Me.cboB1MaritalStatus.TabIndex = 31
        '
        'btnBuyer1List
        '
        Me.btnBuyer1List.Image = CType(resources.GetObject("btnBuyer1List.Image"), System.Drawing.Image)
        Me.btnBuyer1List.Location = New System.Drawing.Point(451, 18)
        Me.btnBuyer1List.Margin = New System.Windows.Forms.Padding(4)
        Me.btnBuyer1List.Name = "btnBuyer1List"
        Me.btnBuyer1List.Size = New System.Drawing.Size(34, 24)
        Me.btnBuyer1List.TabIndex = 39
        Me.btnBuyer1List.TabStop = False
        Me.btnBuyer1List.UseVisualStyleBackColor = True
        '
        'GroupBox4
        '
        Me.GroupBox4.Controls.Add(Me.Label178)
        Me.GroupBox4.Controls.Add(Me.cboB1EntitySignTitle)
        Me.GroupBox4.Controls.Add(Me.Label49)
        Me.GroupBox4.Controls.Add(Me.txtB1EntitySignName)
        Me.GroupBox4.Controls.Add(Me.Label50)
        Me.GroupBox4.Controls.Add(Me.Label51)
        Me.GroupBox4.Controls.Add(Me.cboB1EntityType)
        Me.GroupBox4.Controls.Add(Me.optB1EntityNo)
        Me.GroupBox4.Controls.Add(Me.optB1EntityYes)
        Me.GroupBox4.Controls.Add(Me.Label53)
        Me.GroupBox4.Location = New System.Drawing.Point(11, 365)
        Me.GroupBox4.Name = "GroupBox4"
        Me.GroupBox4.Size = New System.Drawing.Size(427, 136)
        Me.GroupBox4.TabIndex = 36
        Me.GroupBox4.TabStop = False
        '
        'Label178
        '
        Me.Label178.BackColor = System.Drawing.Color.PowderBlue
        Me.Label178.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label178.Location = New System.Drawing.Point(226, 15)
        Me.Label178.Name = "Label178"
        Me.Label178.Size = New System.Drawing.Size(195, 30)
        Me.Label178.TabIndex = 262
        Me.Label178.Text = "If buyer is an entity, enter entity name in the Name1 box and continue."
        '
        'cboB1EntitySignTitle
        '
        Me.cboB1EntitySignTitle.AutoCompleteMode = System.Windows.Forms.AutoCompleteMode.Suggest
        Me.cboB1EntitySignTitle.AutoCompleteSource = System.Windows.Forms.AutoCompleteSource.ListItems
        Me.cboB1EntitySignTitle.BackColor = System.Drawing.SystemColors.Window
        Me.cboB1EntitySignTitle.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cboB1EntitySignTitle.FormattingEnabled = True
        Me.cboB1EntitySignTitle.Location = New System.Drawing.Point(110, 107)
        Me.cboB1EntitySignTitle.Name = "cboB1EntitySignTitle"
        Me.cboB1EntitySignTitle.Size = New System.Drawing.Size(310, 21)
        Me.cboB1EntitySignTitle.TabIndex = 8
        '
        'Label49
        '
        Me.Label49.AutoSize = True
    End Sub

End Class
