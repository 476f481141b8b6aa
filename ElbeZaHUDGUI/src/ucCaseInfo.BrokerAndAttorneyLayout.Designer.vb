Partial Class ucCaseInfo
    Inherits System.Windows.Forms.UserControl

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> Private Sub InitializeComponentPart6()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(ucCaseInfo))
        Dim Appearance70 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim Appearance69 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        '
        'TxtL2State
        '
        Me.TxtL2State.Location = New System.Drawing.Point(297, 134)
        Me.TxtL2State.Margin = New System.Windows.Forms.Padding(4)
        Me.TxtL2State.MaxLength = 2
        Me.TxtL2State.Name = "TxtL2State"
        Me.TxtL2State.Size = New System.Drawing.Size(34, 21)
        Me.TxtL2State.TabIndex = 11
        '
        'Label148
        '
        Me.Label148.AutoSize = True
        Me.Label148.Location = New System.Drawing.Point(252, 137)
        Me.Label148.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label148.Name = "Label148"
        Me.Label148.Size = New System.Drawing.Size(37, 15)
        Me.Label148.TabIndex = 10
        Me.Label148.Text = "State"
        '
        'TxtL2City
        '
        Me.TxtL2City.Font = New System.Drawing.Font("Courier New", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TxtL2City.Location = New System.Drawing.Point(93, 134)
        Me.TxtL2City.Margin = New System.Windows.Forms.Padding(4)
        Me.TxtL2City.Name = "TxtL2City"
        Me.TxtL2City.Size = New System.Drawing.Size(151, 21)
        Me.TxtL2City.TabIndex = 9
        '
        'Label149
        '
        Me.Label149.AutoSize = True
        Me.Label149.Location = New System.Drawing.Point(57, 137)
        Me.Label149.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label149.Name = "Label149"
        Me.Label149.Size = New System.Drawing.Size(28, 15)
        Me.Label149.TabIndex = 8
        Me.Label149.Text = "City"
        '
        'TxtL2Add2
        '
        Me.TxtL2Add2.Font = New System.Drawing.Font("Courier New", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TxtL2Add2.Location = New System.Drawing.Point(93, 105)
        Me.TxtL2Add2.Margin = New System.Windows.Forms.Padding(4)
        Me.TxtL2Add2.Name = "TxtL2Add2"
        Me.TxtL2Add2.Size = New System.Drawing.Size(360, 21)
        Me.TxtL2Add2.TabIndex = 7
        '
        'TxtL2Add1
        '
        Me.TxtL2Add1.Font = New System.Drawing.Font("Courier New", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TxtL2Add1.Location = New System.Drawing.Point(93, 74)
        Me.TxtL2Add1.Margin = New System.Windows.Forms.Padding(4)
        Me.TxtL2Add1.Name = "TxtL2Add1"
        Me.TxtL2Add1.Size = New System.Drawing.Size(360, 21)
        Me.TxtL2Add1.TabIndex = 5
        '
        'Label150
        '
        Me.Label150.AutoSize = True
        Me.Label150.Location = New System.Drawing.Point(23, 77)
        Me.Label150.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label150.Name = "Label150"
        Me.Label150.Size = New System.Drawing.Size(62, 15)
        Me.Label150.TabIndex = 4
        Me.Label150.Text = "Address1"
        '
        'TxtL2Firm
        '
        Me.TxtL2Firm.Font = New System.Drawing.Font("Courier New", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TxtL2Firm.Location = New System.Drawing.Point(93, 45)
        Me.TxtL2Firm.Margin = New System.Windows.Forms.Padding(4)
        Me.TxtL2Firm.Name = "TxtL2Firm"
        Me.TxtL2Firm.Size = New System.Drawing.Size(360, 21)
        Me.TxtL2Firm.TabIndex = 3
        '
        'TxtL2Name
        '
        Me.TxtL2Name.Font = New System.Drawing.Font("Courier New", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TxtL2Name.Location = New System.Drawing.Point(93, 16)
        Me.TxtL2Name.Margin = New System.Windows.Forms.Padding(4)
        Me.TxtL2Name.Name = "TxtL2Name"
        Me.TxtL2Name.Size = New System.Drawing.Size(360, 21)
        Me.TxtL2Name.TabIndex = 1
        '
        'Label151
        '
        Me.Label151.AutoSize = True
        Me.Label151.Location = New System.Drawing.Point(3, 19)
        Me.Label151.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label151.Name = "Label151"
        Me.Label151.Size = New System.Drawing.Size(87, 15)
        Me.Label151.TabIndex = 0
        Me.Label151.Text = "Contact Name"
        '
        'GroupBox12
        '
        Me.GroupBox12.Controls.Add(Me.Label123)
        Me.GroupBox12.Controls.Add(Me.grpMortgageBroker)
        Me.GroupBox12.Controls.Add(Me.Label124)
        Me.GroupBox12.Controls.Add(Me.Label134)
        Me.GroupBox12.Controls.Add(Me.Label338)
        Me.GroupBox12.Controls.Add(Me.uceL1MonthPayment)
        Me.GroupBox12.Controls.Add(Me.txtL1Cell)
        Me.GroupBox12.Controls.Add(Me.txtL1Fax)
        Me.GroupBox12.Controls.Add(Me.Label133)
        Me.GroupBox12.Controls.Add(Me.txtL1Phone)
        Me.GroupBox12.Controls.Add(Me.Label132)
        Me.GroupBox12.Controls.Add(Me.uceL1MortAmt)
        Me.GroupBox12.Controls.Add(Me.Label131)
        Me.GroupBox12.Controls.Add(Me.numL1MortYears)
        Me.GroupBox12.Controls.Add(Me.Label130)
        Me.GroupBox12.Controls.Add(Me.numL1MortIntRate)
        Me.GroupBox12.Controls.Add(Me.Label118)
        Me.GroupBox12.Controls.Add(Me.txtL1LoanNum)
        Me.GroupBox12.Controls.Add(Me.txtL1Phrase)
        Me.GroupBox12.Controls.Add(Me.Label119)
        Me.GroupBox12.Controls.Add(Me.Label120)
        Me.GroupBox12.Controls.Add(Me.Label121)
        Me.GroupBox12.Controls.Add(Me.txtL1Email)
        Me.GroupBox12.Controls.Add(Me.Label122)
        Me.GroupBox12.Controls.Add(Me.btnLener1List)
        Me.GroupBox12.Controls.Add(Me.TxtL1Zip)
        Me.GroupBox12.Controls.Add(Me.Label125)
        Me.GroupBox12.Controls.Add(Me.TxtL1State)
        Me.GroupBox12.Controls.Add(Me.Label126)
        Me.GroupBox12.Controls.Add(Me.TxtL1City)
        Me.GroupBox12.Controls.Add(Me.Label127)
        Me.GroupBox12.Controls.Add(Me.TxtL1Add2)
        Me.GroupBox12.Controls.Add(Me.TxtL1Add1)
        Me.GroupBox12.Controls.Add(Me.Label128)
        Me.GroupBox12.Controls.Add(Me.TxtL1Firm)
        Me.GroupBox12.Controls.Add(Me.TxtL1Name)
        Me.GroupBox12.Controls.Add(Me.Label129)
        Me.GroupBox12.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.GroupBox12.Location = New System.Drawing.Point(7, 7)
        Me.GroupBox12.Margin = New System.Windows.Forms.Padding(4)
        Me.GroupBox12.Name = "GroupBox12"
        Me.GroupBox12.Padding = New System.Windows.Forms.Padding(4)
        Me.GroupBox12.Size = New System.Drawing.Size(512, 666)
        Me.GroupBox12.TabIndex = 0
        Me.GroupBox12.TabStop = False
        Me.GroupBox12.Text = "Lender1"
        '
        'Label123
        '
        Me.Label123.AutoSize = True
        Me.Label123.Location = New System.Drawing.Point(358, 167)
        Me.Label123.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label123.Name = "Label123"
        Me.Label123.Size = New System.Drawing.Size(28, 15)
        Me.Label123.TabIndex = 18
        Me.Label123.Text = "Cell"
        '
        'grpMortgageBroker
        '
        Me.grpMortgageBroker.Controls.Add(Me.Label330)
        Me.grpMortgageBroker.Controls.Add(Me.Label331)
        Me.grpMortgageBroker.Controls.Add(Me.Label339)
        Me.grpMortgageBroker.Controls.Add(Me.txtMortBrokerCell)
        Me.grpMortgageBroker.Controls.Add(Me.txtMortBrokerFax)
        Me.grpMortgageBroker.Controls.Add(Me.txtMortBrokerPhone)
        Me.grpMortgageBroker.Controls.Add(Me.btnMortBrokerList)
        Me.grpMortgageBroker.Controls.Add(Me.txtMortBrokerEmail)
        Me.grpMortgageBroker.Controls.Add(Me.Label325)
        Me.grpMortgageBroker.Controls.Add(Me.txtMortBrokerName)
        Me.grpMortgageBroker.Controls.Add(Me.txtMortBrokerFirm)
        Me.grpMortgageBroker.Controls.Add(Me.Label326)
        Me.grpMortgageBroker.Controls.Add(Me.txtMortBrokerAdd1)
        Me.grpMortgageBroker.Controls.Add(Me.txtMortBrokerAdd2)
        Me.grpMortgageBroker.Controls.Add(Me.Label327)
        Me.grpMortgageBroker.Controls.Add(Me.txtMortBrokerCity)
        Me.grpMortgageBroker.Controls.Add(Me.Label328)
        Me.grpMortgageBroker.Controls.Add(Me.txtMortBrokerState)
        Me.grpMortgageBroker.Controls.Add(Me.Label329)
        Me.grpMortgageBroker.Controls.Add(Me.txtMortBrokerZip)
        Me.grpMortgageBroker.Controls.Add(Me.Label332)
        Me.grpMortgageBroker.Controls.Add(Me.Label334)
        Me.grpMortgageBroker.Controls.Add(Me.Label333)
        Me.grpMortgageBroker.Location = New System.Drawing.Point(7, 441)
        Me.grpMortgageBroker.Name = "grpMortgageBroker"
        Me.grpMortgageBroker.Size = New System.Drawing.Size(498, 221)
        Me.grpMortgageBroker.TabIndex = 36
        Me.grpMortgageBroker.TabStop = False
        Me.grpMortgageBroker.Text = "Mortgage Broker"
        '
        'Label330
        '
        Me.Label330.AutoSize = True
        Me.Label330.Location = New System.Drawing.Point(351, 168)
        Me.Label330.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label330.Name = "Label330"
        Me.Label330.Size = New System.Drawing.Size(28, 15)
        Me.Label330.TabIndex = 18
        Me.Label330.Text = "Cell"
        '
        'Label331
        '
        Me.Label331.AutoSize = True
        Me.Label331.Location = New System.Drawing.Point(204, 168)
        Me.Label331.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label331.Name = "Label331"
        Me.Label331.Size = New System.Drawing.Size(27, 15)
        Me.Label331.TabIndex = 16
        Me.Label331.Text = "Fax"
        '
        'Label339
        '
        Me.Label339.AutoSize = True
        Me.Label339.Location = New System.Drawing.Point(36, 168)
        Me.Label339.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label339.Name = "Label339"
        Me.Label339.Size = New System.Drawing.Size(43, 15)
        Me.Label339.TabIndex = 14
        Me.Label339.Text = "Phone"
        '
        'txtMortBrokerCell
        '
        Me.txtMortBrokerCell.Font = New System.Drawing.Font("Courier New", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtMortBrokerCell.Location = New System.Drawing.Point(382, 165)
        Me.txtMortBrokerCell.Margin = New System.Windows.Forms.Padding(4)
        Me.txtMortBrokerCell.MaxLength = 20
        Me.txtMortBrokerCell.Name = "txtMortBrokerCell"
        Me.txtMortBrokerCell.Size = New System.Drawing.Size(111, 21)
        Me.txtMortBrokerCell.TabIndex = 19
        '
        'txtMortBrokerFax
        '
        Me.txtMortBrokerFax.Font = New System.Drawing.Font("Courier New", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtMortBrokerFax.Location = New System.Drawing.Point(235, 165)
        Me.txtMortBrokerFax.Margin = New System.Windows.Forms.Padding(4)
        Me.txtMortBrokerFax.MaxLength = 20
        Me.txtMortBrokerFax.Name = "txtMortBrokerFax"
        Me.txtMortBrokerFax.Size = New System.Drawing.Size(111, 21)
        Me.txtMortBrokerFax.TabIndex = 17
        '
        'txtMortBrokerPhone
        '
        Me.txtMortBrokerPhone.Font = New System.Drawing.Font("Courier New", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtMortBrokerPhone.Location = New System.Drawing.Point(86, 165)
        Me.txtMortBrokerPhone.Margin = New System.Windows.Forms.Padding(4)
        Me.txtMortBrokerPhone.MaxLength = 20
        Me.txtMortBrokerPhone.Name = "txtMortBrokerPhone"
        Me.txtMortBrokerPhone.Size = New System.Drawing.Size(111, 21)
        Me.txtMortBrokerPhone.TabIndex = 15
        '
        'btnMortBrokerList
        '
        Me.btnMortBrokerList.Image = CType(resources.GetObject("btnMortBrokerList.Image"), System.Drawing.Image)
        Me.btnMortBrokerList.Location = New System.Drawing.Point(457, 18)
        Me.btnMortBrokerList.Margin = New System.Windows.Forms.Padding(4)
        Me.btnMortBrokerList.Name = "btnMortBrokerList"
        Me.btnMortBrokerList.Size = New System.Drawing.Size(34, 24)
        Me.btnMortBrokerList.TabIndex = 22
        Me.btnMortBrokerList.TabStop = False
        Me.btnMortBrokerList.UseVisualStyleBackColor = True
        '
        'txtMortBrokerEmail
        '
        Me.txtMortBrokerEmail.Font = New System.Drawing.Font("Courier New", 9.0!)
        Me.txtMortBrokerEmail.Location = New System.Drawing.Point(86, 193)
        Me.txtMortBrokerEmail.Name = "txtMortBrokerEmail"
        Me.txtMortBrokerEmail.Size = New System.Drawing.Size(322, 21)
        Me.txtMortBrokerEmail.TabIndex = 21
        '
        'Label325
        '
        Me.Label325.AutoSize = True
        Me.Label325.Location = New System.Drawing.Point(-3, 23)
        Me.Label325.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label325.Name = "Label325"
        Me.Label325.Size = New System.Drawing.Size(87, 15)
        Me.Label325.TabIndex = 0
        Me.Label325.Text = "Contact Name"
        '
        'txtMortBrokerName
        '
        Me.txtMortBrokerName.Font = New System.Drawing.Font("Courier New", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtMortBrokerName.Location = New System.Drawing.Point(86, 20)
        Me.txtMortBrokerName.Margin = New System.Windows.Forms.Padding(4)
        Me.txtMortBrokerName.Name = "txtMortBrokerName"
        Me.txtMortBrokerName.Size = New System.Drawing.Size(360, 21)
        Me.txtMortBrokerName.TabIndex = 1
        '
        'txtMortBrokerFirm
        '
        Me.txtMortBrokerFirm.Font = New System.Drawing.Font("Courier New", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtMortBrokerFirm.Location = New System.Drawing.Point(86, 49)
        Me.txtMortBrokerFirm.Margin = New System.Windows.Forms.Padding(4)
        Me.txtMortBrokerFirm.Name = "txtMortBrokerFirm"
        Me.txtMortBrokerFirm.Size = New System.Drawing.Size(360, 21)
        Me.txtMortBrokerFirm.TabIndex = 3
        '
        'Label326
        '
        Me.Label326.AutoSize = True
        Me.Label326.Location = New System.Drawing.Point(16, 81)
        Me.Label326.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label326.Name = "Label326"
        Me.Label326.Size = New System.Drawing.Size(62, 15)
        Me.Label326.TabIndex = 4
        Me.Label326.Text = "Address1"
        '
        'txtMortBrokerAdd1
        '
        Me.txtMortBrokerAdd1.Font = New System.Drawing.Font("Courier New", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtMortBrokerAdd1.Location = New System.Drawing.Point(86, 78)
        Me.txtMortBrokerAdd1.Margin = New System.Windows.Forms.Padding(4)
        Me.txtMortBrokerAdd1.MaxLength = 33
        Me.txtMortBrokerAdd1.Name = "txtMortBrokerAdd1"
        Me.txtMortBrokerAdd1.Size = New System.Drawing.Size(360, 21)
        Me.txtMortBrokerAdd1.TabIndex = 5
        '
        'txtMortBrokerAdd2
        '
        Me.txtMortBrokerAdd2.Font = New System.Drawing.Font("Courier New", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtMortBrokerAdd2.Location = New System.Drawing.Point(86, 109)
        Me.txtMortBrokerAdd2.Margin = New System.Windows.Forms.Padding(4)
        Me.txtMortBrokerAdd2.MaxLength = 33
        Me.txtMortBrokerAdd2.Name = "txtMortBrokerAdd2"
        Me.txtMortBrokerAdd2.Size = New System.Drawing.Size(360, 21)
        Me.txtMortBrokerAdd2.TabIndex = 7
        '
        'Label327
        '
        Me.Label327.AutoSize = True
        Me.Label327.Location = New System.Drawing.Point(50, 141)
        Me.Label327.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label327.Name = "Label327"
        Me.Label327.Size = New System.Drawing.Size(28, 15)
        Me.Label327.TabIndex = 8
        Me.Label327.Text = "City"
        '
        'txtMortBrokerCity
        '
        Me.txtMortBrokerCity.Font = New System.Drawing.Font("Courier New", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtMortBrokerCity.Location = New System.Drawing.Point(86, 138)
        Me.txtMortBrokerCity.Margin = New System.Windows.Forms.Padding(4)
        Me.txtMortBrokerCity.MaxLength = 23
        Me.txtMortBrokerCity.Name = "txtMortBrokerCity"
        Me.txtMortBrokerCity.Size = New System.Drawing.Size(151, 21)
        Me.txtMortBrokerCity.TabIndex = 9
        '
        'Label328
        '
        Me.Label328.AutoSize = True
        Me.Label328.Location = New System.Drawing.Point(250, 141)
        Me.Label328.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label328.Name = "Label328"
        Me.Label328.Size = New System.Drawing.Size(37, 15)
        Me.Label328.TabIndex = 10
        Me.Label328.Text = "State"
        '
        'txtMortBrokerState
        '
        Me.txtMortBrokerState.CharacterCasing = System.Windows.Forms.CharacterCasing.Upper
        Me.txtMortBrokerState.Font = New System.Drawing.Font("Courier New", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtMortBrokerState.Location = New System.Drawing.Point(290, 138)
        Me.txtMortBrokerState.Margin = New System.Windows.Forms.Padding(4)
        Me.txtMortBrokerState.MaxLength = 2
        Me.txtMortBrokerState.Name = "txtMortBrokerState"
        Me.txtMortBrokerState.Size = New System.Drawing.Size(34, 21)
        Me.txtMortBrokerState.TabIndex = 11
        '
        'Label329
        '
        Me.Label329.AutoSize = True
        Me.Label329.Location = New System.Drawing.Point(337, 141)
        Me.Label329.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label329.Name = "Label329"
        Me.Label329.Size = New System.Drawing.Size(24, 15)
        Me.Label329.TabIndex = 12
        Me.Label329.Text = "Zip"
        '
        'txtMortBrokerZip
        '
        Me.txtMortBrokerZip.Font = New System.Drawing.Font("Courier New", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtMortBrokerZip.Location = New System.Drawing.Point(364, 138)
        Me.txtMortBrokerZip.Margin = New System.Windows.Forms.Padding(4)
        Me.txtMortBrokerZip.MaxLength = 10
        Me.txtMortBrokerZip.Name = "txtMortBrokerZip"
        Me.txtMortBrokerZip.Size = New System.Drawing.Size(82, 21)
        Me.txtMortBrokerZip.TabIndex = 13
        '
        'Label332
        '
        Me.Label332.AutoSize = True
        Me.Label332.Location = New System.Drawing.Point(40, 196)
        Me.Label332.Name = "Label332"
        Me.Label332.Size = New System.Drawing.Size(38, 15)
        Me.Label332.TabIndex = 20
        Me.Label332.Text = "Email"
        '
        'Label334
        '
        Me.Label334.AutoSize = True
        Me.Label334.Location = New System.Drawing.Point(16, 112)
        Me.Label334.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label334.Name = "Label334"
        Me.Label334.Size = New System.Drawing.Size(62, 15)
        Me.Label334.TabIndex = 6
        Me.Label334.Text = "Address2"
        '
        'Label333
        '
        Me.Label333.AutoSize = True
        Me.Label333.Location = New System.Drawing.Point(46, 52)
        Me.Label333.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label333.Name = "Label333"
        Me.Label333.Size = New System.Drawing.Size(32, 15)
        Me.Label333.TabIndex = 2
        Me.Label333.Text = "Firm"
        '
        'Label124
        '
        Me.Label124.AutoSize = True
        Me.Label124.Location = New System.Drawing.Point(211, 167)
        Me.Label124.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label124.Name = "Label124"
        Me.Label124.Size = New System.Drawing.Size(27, 15)
        Me.Label124.TabIndex = 16
        Me.Label124.Text = "Fax"
        '
        'Label134
        '
        Me.Label134.AutoSize = True
        Me.Label134.Location = New System.Drawing.Point(23, 279)
        Me.Label134.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label134.Name = "Label134"
        Me.Label134.Size = New System.Drawing.Size(104, 15)
        Me.Label134.TabIndex = 31
        Me.Label134.Text = "Monthly Payment"
        '
        'Label338
        '
        Me.Label338.AutoSize = True
        Me.Label338.Location = New System.Drawing.Point(43, 167)
        Me.Label338.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label338.Name = "Label338"
        Me.Label338.Size = New System.Drawing.Size(43, 15)
        Me.Label338.TabIndex = 14
        Me.Label338.Text = "Phone"
        '
        'uceL1MonthPayment
        '
        Appearance70.FontData.BoldAsString = "False"
        Appearance70.FontData.Name = "Courier New"
        Me.uceL1MonthPayment.Appearance = Appearance70
        Me.uceL1MonthPayment.Font = New System.Drawing.Font("Courier New", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.uceL1MonthPayment.FormatString = "#,##0.00;-#,##0.00"
        Me.uceL1MonthPayment.Location = New System.Drawing.Point(132, 275)
        Me.uceL1MonthPayment.MaskInput = "-nnn,nnn,nnn.nn"
        Me.uceL1MonthPayment.Name = "uceL1MonthPayment"
        Me.uceL1MonthPayment.PromptChar = Global.Microsoft.VisualBasic.ChrW(32)
        Me.uceL1MonthPayment.Size = New System.Drawing.Size(112, 23)
        Me.uceL1MonthPayment.TabIndex = 32
        Me.uceL1MonthPayment.TabNavigation = Infragistics.Win.UltraWinMaskedEdit.MaskedEditTabNavigation.NextControl
        '
        'txtL1Cell
        '
        Me.txtL1Cell.Font = New System.Drawing.Font("Courier New", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtL1Cell.Location = New System.Drawing.Point(389, 164)
        Me.txtL1Cell.Margin = New System.Windows.Forms.Padding(4)
        Me.txtL1Cell.MaxLength = 20
        Me.txtL1Cell.Name = "txtL1Cell"
        Me.txtL1Cell.Size = New System.Drawing.Size(111, 21)
        Me.txtL1Cell.TabIndex = 19
        '
        'txtL1Fax
        '
        Me.txtL1Fax.Font = New System.Drawing.Font("Courier New", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtL1Fax.Location = New System.Drawing.Point(242, 164)
        Me.txtL1Fax.Margin = New System.Windows.Forms.Padding(4)
        Me.txtL1Fax.MaxLength = 20
        Me.txtL1Fax.Name = "txtL1Fax"
        Me.txtL1Fax.Size = New System.Drawing.Size(111, 21)
        Me.txtL1Fax.TabIndex = 17
        '
        'Label133
        '
        Me.Label133.AutoSize = True
        Me.Label133.Location = New System.Drawing.Point(391, 243)
        Me.Label133.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label133.Name = "Label133"
        Me.Label133.Size = New System.Drawing.Size(16, 15)
        Me.Label133.TabIndex = 26
        Me.Label133.Text = "%"
        '
        'txtL1Phone
        '
        Me.txtL1Phone.Font = New System.Drawing.Font("Courier New", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtL1Phone.Location = New System.Drawing.Point(93, 164)
        Me.txtL1Phone.Margin = New System.Windows.Forms.Padding(4)
        Me.txtL1Phone.MaxLength = 20
        Me.txtL1Phone.Name = "txtL1Phone"
        Me.txtL1Phone.Size = New System.Drawing.Size(111, 21)
        Me.txtL1Phone.TabIndex = 15
        '
        'Label132
        '
        Me.Label132.AutoSize = True
        Me.Label132.Location = New System.Drawing.Point(218, 252)
        Me.Label132.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label132.Name = "Label132"
        Me.Label132.Size = New System.Drawing.Size(51, 15)
        Me.Label132.TabIndex = 29
        Me.Label132.Text = "Amount"
        '
        'uceL1MortAmt
        '
        Appearance69.FontData.BoldAsString = "False"
        Appearance69.FontData.Name = "Courier New"
        Me.uceL1MortAmt.Appearance = Appearance69
        Me.uceL1MortAmt.Font = New System.Drawing.Font("Courier New", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.uceL1MortAmt.FormatString = "#,##0.00;-#,##0.00"
        Me.uceL1MortAmt.Location = New System.Drawing.Point(272, 249)
        Me.uceL1MortAmt.MaskInput = "-nnn,nnn,nnn.nn"
        Me.uceL1MortAmt.Name = "uceL1MortAmt"
        Me.uceL1MortAmt.PromptChar = Global.Microsoft.VisualBasic.ChrW(32)
        Me.uceL1MortAmt.Size = New System.Drawing.Size(112, 23)
        Me.uceL1MortAmt.TabIndex = 30
        Me.uceL1MortAmt.TabNavigation = Infragistics.Win.UltraWinMaskedEdit.MaskedEditTabNavigation.NextControl
        '
        'Label131
        '
        Me.Label131.AutoSize = True
        Me.Label131.Location = New System.Drawing.Point(23, 250)
        Me.Label131.Name = "Label131"
        Me.Label131.Size = New System.Drawing.Size(95, 15)
        Me.Label131.TabIndex = 27
        Me.Label131.Text = "Length in Years"
        '
        'numL1MortYears
        '
        Me.numL1MortYears.DecimalPlaces = 2
        Me.numL1MortYears.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.numL1MortYears.Location = New System.Drawing.Point(132, 248)
        Me.numL1MortYears.Maximum = New Decimal(New Integer() {9999, 0, 0, 131072})
        Me.numL1MortYears.Name = "numL1MortYears"
        Me.numL1MortYears.Size = New System.Drawing.Size(66, 21)
        Me.numL1MortYears.TabIndex = 28
        Me.numL1MortYears.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'Label130
        '
        Me.Label130.AutoSize = True
        Me.Label130.Location = New System.Drawing.Point(218, 225)
        Me.Label130.Name = "Label130"
        Me.Label130.Size = New System.Drawing.Size(80, 15)
        Me.Label130.TabIndex = 24
        Me.Label130.Text = "Interest Rate"
        '
        'numL1MortIntRate
        '
        Me.numL1MortIntRate.DecimalPlaces = 4
        Me.numL1MortIntRate.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.numL1MortIntRate.Location = New System.Drawing.Point(303, 222)
        Me.numL1MortIntRate.Maximum = New Decimal(New Integer() {999999, 0, 0, 262144})
        Me.numL1MortIntRate.Name = "numL1MortIntRate"
        Me.numL1MortIntRate.Size = New System.Drawing.Size(81, 21)
        Me.numL1MortIntRate.TabIndex = 25
        Me.numL1MortIntRate.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'Label118
        '
        Me.Label118.AutoSize = True
        Me.Label118.Location = New System.Drawing.Point(40, 223)
        Me.Label118.Name = "Label118"
        Me.Label118.Size = New System.Drawing.Size(45, 15)
        Me.Label118.TabIndex = 22
        Me.Label118.Text = "Loan #"
        '
        'txtL1LoanNum
        '
        Me.txtL1LoanNum.Font = New System.Drawing.Font("Courier New", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtL1LoanNum.Location = New System.Drawing.Point(93, 220)
        Me.txtL1LoanNum.Margin = New System.Windows.Forms.Padding(4)
        Me.txtL1LoanNum.MaxLength = 20
        Me.txtL1LoanNum.Name = "txtL1LoanNum"
        Me.txtL1LoanNum.Size = New System.Drawing.Size(118, 21)
        Me.txtL1LoanNum.TabIndex = 23
        '
        'txtL1Phrase
        '
        Me.txtL1Phrase.Font = New System.Drawing.Font("Courier New", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtL1Phrase.Location = New System.Drawing.Point(132, 305)
        Me.txtL1Phrase.Margin = New System.Windows.Forms.Padding(4)
        Me.txtL1Phrase.Multiline = True
        Me.txtL1Phrase.Name = "txtL1Phrase"
        Me.txtL1Phrase.ScrollBars = System.Windows.Forms.ScrollBars.Vertical
        Me.txtL1Phrase.Size = New System.Drawing.Size(321, 136)
        Me.txtL1Phrase.TabIndex = 34
        '
        'Label119
        '
        Me.Label119.AutoSize = True
        Me.Label119.Location = New System.Drawing.Point(23, 308)
        Me.Label119.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label119.Name = "Label119"
        Me.Label119.Size = New System.Drawing.Size(110, 15)
        Me.Label119.TabIndex = 33
        Me.Label119.Text = "Mortgagee Clause"
        '
        'Label120
        '
        Me.Label120.AutoSize = True
        Me.Label120.Location = New System.Drawing.Point(23, 111)
        Me.Label120.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label120.Name = "Label120"
        Me.Label120.Size = New System.Drawing.Size(62, 15)
        Me.Label120.TabIndex = 6
        Me.Label120.Text = "Address2"
        '
        'Label121
        '
        Me.Label121.AutoSize = True
        Me.Label121.Location = New System.Drawing.Point(53, 51)
        Me.Label121.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label121.Name = "Label121"
        Me.Label121.Size = New System.Drawing.Size(32, 15)
        Me.Label121.TabIndex = 2
        Me.Label121.Text = "Firm"
        '
        'txtL1Email
        '
        Me.txtL1Email.Font = New System.Drawing.Font("Courier New", 9.0!)
        Me.txtL1Email.Location = New System.Drawing.Point(93, 192)
        Me.txtL1Email.Name = "txtL1Email"
        Me.txtL1Email.Size = New System.Drawing.Size(322, 21)
        Me.txtL1Email.TabIndex = 21
        '
        'Label122
        '
        Me.Label122.AutoSize = True
        Me.Label122.Location = New System.Drawing.Point(47, 195)
        Me.Label122.Name = "Label122"
        Me.Label122.Size = New System.Drawing.Size(38, 15)
        Me.Label122.TabIndex = 20
        Me.Label122.Text = "Email"
        '
        'btnLener1List
        '
        Me.btnLener1List.Image = CType(resources.GetObject("btnLener1List.Image"), System.Drawing.Image)
        Me.btnLener1List.Location = New System.Drawing.Point(466, 17)
        Me.btnLener1List.Margin = New System.Windows.Forms.Padding(4)
        Me.btnLener1List.Name = "btnLener1List"
        Me.btnLener1List.Size = New System.Drawing.Size(34, 24)
        Me.btnLener1List.TabIndex = 35
        Me.btnLener1List.TabStop = False
        Me.btnLener1List.UseVisualStyleBackColor = True
        '
        'TxtL1Zip
        '
        Me.TxtL1Zip.Font = New System.Drawing.Font("Courier New", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TxtL1Zip.Location = New System.Drawing.Point(371, 137)
        Me.TxtL1Zip.Margin = New System.Windows.Forms.Padding(4)
        Me.TxtL1Zip.MaxLength = 10
        Me.TxtL1Zip.Name = "TxtL1Zip"
        Me.TxtL1Zip.Size = New System.Drawing.Size(82, 21)
        Me.TxtL1Zip.TabIndex = 13
        '
        'Label125
        '
        Me.Label125.AutoSize = True
        Me.Label125.Location = New System.Drawing.Point(339, 140)
        Me.Label125.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label125.Name = "Label125"
        Me.Label125.Size = New System.Drawing.Size(24, 15)
        Me.Label125.TabIndex = 12
        Me.Label125.Text = "Zip"
        '
        'TxtL1State
        '
        Me.TxtL1State.CharacterCasing = System.Windows.Forms.CharacterCasing.Upper
        Me.TxtL1State.Font = New System.Drawing.Font("Courier New", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TxtL1State.Location = New System.Drawing.Point(297, 137)
        Me.TxtL1State.Margin = New System.Windows.Forms.Padding(4)
        Me.TxtL1State.MaxLength = 2
        Me.TxtL1State.Name = "TxtL1State"
        Me.TxtL1State.Size = New System.Drawing.Size(34, 21)
        Me.TxtL1State.TabIndex = 11
        '
        'Label126
        '
        Me.Label126.AutoSize = True
        Me.Label126.Location = New System.Drawing.Point(257, 140)
        Me.Label126.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label126.Name = "Label126"
        Me.Label126.Size = New System.Drawing.Size(37, 15)
        Me.Label126.TabIndex = 10
        Me.Label126.Text = "State"
        '
        'TxtL1City
        '
        Me.TxtL1City.Font = New System.Drawing.Font("Courier New", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TxtL1City.Location = New System.Drawing.Point(93, 137)
        Me.TxtL1City.Margin = New System.Windows.Forms.Padding(4)
        Me.TxtL1City.MaxLength = 23
        Me.TxtL1City.Name = "TxtL1City"
        Me.TxtL1City.Size = New System.Drawing.Size(151, 21)
        Me.TxtL1City.TabIndex = 9
        '
        'Label127
        '
        Me.Label127.AutoSize = True
        Me.Label127.Location = New System.Drawing.Point(57, 140)
        Me.Label127.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label127.Name = "Label127"
        Me.Label127.Size = New System.Drawing.Size(28, 15)
        Me.Label127.TabIndex = 8
        Me.Label127.Text = "City"
        '
        'TxtL1Add2
        '
        Me.TxtL1Add2.Font = New System.Drawing.Font("Courier New", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TxtL1Add2.Location = New System.Drawing.Point(93, 108)
        Me.TxtL1Add2.Margin = New System.Windows.Forms.Padding(4)
        Me.TxtL1Add2.MaxLength = 33
        Me.TxtL1Add2.Name = "TxtL1Add2"
        Me.TxtL1Add2.Size = New System.Drawing.Size(360, 21)
        Me.TxtL1Add2.TabIndex = 7
        '
        'TxtL1Add1
        '
        Me.TxtL1Add1.Font = New System.Drawing.Font("Courier New", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TxtL1Add1.Location = New System.Drawing.Point(93, 77)
        Me.TxtL1Add1.Margin = New System.Windows.Forms.Padding(4)
        Me.TxtL1Add1.MaxLength = 33
        Me.TxtL1Add1.Name = "TxtL1Add1"
        Me.TxtL1Add1.Size = New System.Drawing.Size(360, 21)
        Me.TxtL1Add1.TabIndex = 5
        '
        'Label128
        '
        Me.Label128.AutoSize = True
        Me.Label128.Location = New System.Drawing.Point(23, 80)
        Me.Label128.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label128.Name = "Label128"
        Me.Label128.Size = New System.Drawing.Size(62, 15)
        Me.Label128.TabIndex = 4
        Me.Label128.Text = "Address1"
        '
        'TxtL1Firm
        '
        Me.TxtL1Firm.Font = New System.Drawing.Font("Courier New", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TxtL1Firm.Location = New System.Drawing.Point(93, 48)
        Me.TxtL1Firm.Margin = New System.Windows.Forms.Padding(4)
        Me.TxtL1Firm.Name = "TxtL1Firm"
        Me.TxtL1Firm.Size = New System.Drawing.Size(360, 21)
        Me.TxtL1Firm.TabIndex = 3
        '
        'TxtL1Name
        '
        Me.TxtL1Name.Font = New System.Drawing.Font("Courier New", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TxtL1Name.Location = New System.Drawing.Point(93, 19)
        Me.TxtL1Name.Margin = New System.Windows.Forms.Padding(4)
        Me.TxtL1Name.Name = "TxtL1Name"
        Me.TxtL1Name.Size = New System.Drawing.Size(360, 21)
        Me.TxtL1Name.TabIndex = 1
        '
        'Label129
        '
        Me.Label129.AutoSize = True
        Me.Label129.Location = New System.Drawing.Point(4, 22)
        Me.Label129.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label129.Name = "Label129"
        Me.Label129.Size = New System.Drawing.Size(87, 15)
        Me.Label129.TabIndex = 0
        Me.Label129.Text = "Contact Name"
        '
        'tbOtherAttorney_
        '
        Me.tbOtherAttorney_.AutoScroll = True
        Me.tbOtherAttorney_.Controls.Add(Me.txtOANotes)
        Me.tbOtherAttorney_.Controls.Add(Me.Label299)
        Me.tbOtherAttorney_.Controls.Add(Me.GroupBox14)
        Me.tbOtherAttorney_.Location = New System.Drawing.Point(4, 40)
        Me.tbOtherAttorney_.Name = "tbOtherAttorney_"
        Me.tbOtherAttorney_.Padding = New System.Windows.Forms.Padding(3)
        Me.tbOtherAttorney_.Size = New System.Drawing.Size(692, 782)
        Me.tbOtherAttorney_.TabIndex = 6
        Me.tbOtherAttorney_.Text = "Other Attorney"
        Me.tbOtherAttorney_.UseVisualStyleBackColor = True
        '
        'txtOANotes
        '
        Me.txtOANotes.Font = New System.Drawing.Font("Courier New", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtOANotes.Location = New System.Drawing.Point(6, 304)
        Me.txtOANotes.Multiline = True
        Me.txtOANotes.Name = "txtOANotes"
        Me.txtOANotes.ScrollBars = System.Windows.Forms.ScrollBars.Vertical
        Me.txtOANotes.Size = New System.Drawing.Size(680, 78)
        Me.txtOANotes.TabIndex = 2
        '
        'Label299
        '
        Me.Label299.AutoSize = True
        Me.Label299.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label299.Location = New System.Drawing.Point(7, 285)
        Me.Label299.Name = "Label299"
        Me.Label299.Size = New System.Drawing.Size(46, 15)
        Me.Label299.TabIndex = 1
        Me.Label299.Text = "Notes :"
        '
        'GroupBox14
        '
        Me.GroupBox14.Controls.Add(Me.Label156)
        Me.GroupBox14.Controls.Add(Me.Label157)
        Me.GroupBox14.Controls.Add(Me.Label341)
        Me.GroupBox14.Controls.Add(Me.txtOACell)
        Me.GroupBox14.Controls.Add(Me.txtOAFax)
        Me.GroupBox14.Controls.Add(Me.txtOAPhone)
        Me.GroupBox14.Controls.Add(Me.btnAttorneyList)
        Me.GroupBox14.Controls.Add(Me.txtOAParaName)
        Me.GroupBox14.Controls.Add(Me.Label163)
        Me.GroupBox14.Controls.Add(Me.Label152)
        Me.GroupBox14.Controls.Add(Me.txtOAFileNum)
        Me.GroupBox14.Controls.Add(Me.Label153)
        Me.GroupBox14.Controls.Add(Me.Label154)
        Me.GroupBox14.Controls.Add(Me.txtOAEmail)
        Me.GroupBox14.Controls.Add(Me.Label155)
        Me.GroupBox14.Controls.Add(Me.txtOAZip)
        Me.GroupBox14.Controls.Add(Me.Label158)
        Me.GroupBox14.Controls.Add(Me.txtOAState)
        Me.GroupBox14.Controls.Add(Me.Label159)
        Me.GroupBox14.Controls.Add(Me.txtOACity)
        Me.GroupBox14.Controls.Add(Me.Label160)
        Me.GroupBox14.Controls.Add(Me.txtOAAdd2)
        Me.GroupBox14.Controls.Add(Me.txtOAAdd1)
        Me.GroupBox14.Controls.Add(Me.Label161)
        Me.GroupBox14.Controls.Add(Me.txtOAFirm)
        Me.GroupBox14.Controls.Add(Me.txtOAName)
        Me.GroupBox14.Controls.Add(Me.Label162)
        Me.GroupBox14.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.GroupBox14.Location = New System.Drawing.Point(7, 7)
        Me.GroupBox14.Margin = New System.Windows.Forms.Padding(4)
        Me.GroupBox14.Name = "GroupBox14"
        Me.GroupBox14.Padding = New System.Windows.Forms.Padding(4)
        Me.GroupBox14.Size = New System.Drawing.Size(512, 275)
        Me.GroupBox14.TabIndex = 0
        Me.GroupBox14.TabStop = False
        Me.GroupBox14.Text = "Other Attorney"
        '
        'Label156
        '
        Me.Label156.AutoSize = True
        Me.Label156.Location = New System.Drawing.Point(359, 165)
        Me.Label156.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label156.Name = "Label156"
        Me.Label156.Size = New System.Drawing.Size(28, 15)
        Me.Label156.TabIndex = 18
        Me.Label156.Text = "Cell"
        '
        'Label157
        '
        Me.Label157.AutoSize = True
        Me.Label157.Location = New System.Drawing.Point(212, 165)
        Me.Label157.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label157.Name = "Label157"
        Me.Label157.Size = New System.Drawing.Size(27, 15)
        Me.Label157.TabIndex = 16
        Me.Label157.Text = "Fax"
        '
        'Label341
        '
        Me.Label341.AutoSize = True
        Me.Label341.Location = New System.Drawing.Point(44, 165)
        Me.Label341.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label341.Name = "Label341"
        Me.Label341.Size = New System.Drawing.Size(43, 15)
        Me.Label341.TabIndex = 14
        Me.Label341.Text = "Phone"
        '
        'txtOACell
        '
        Me.txtOACell.Font = New System.Drawing.Font("Courier New", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtOACell.Location = New System.Drawing.Point(390, 162)
        Me.txtOACell.Margin = New System.Windows.Forms.Padding(4)
        Me.txtOACell.MaxLength = 20
        Me.txtOACell.Name = "txtOACell"
        Me.txtOACell.Size = New System.Drawing.Size(111, 21)
        Me.txtOACell.TabIndex = 19
        '
        'txtOAFax
        '
        Me.txtOAFax.Font = New System.Drawing.Font("Courier New", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtOAFax.Location = New System.Drawing.Point(243, 162)
        Me.txtOAFax.Margin = New System.Windows.Forms.Padding(4)
        Me.txtOAFax.MaxLength = 20
        Me.txtOAFax.Name = "txtOAFax"
        Me.txtOAFax.Size = New System.Drawing.Size(111, 21)
        Me.txtOAFax.TabIndex = 17
        '
        'txtOAPhone
        '
        Me.txtOAPhone.Font = New System.Drawing.Font("Courier New", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtOAPhone.Location = New System.Drawing.Point(94, 162)
        Me.txtOAPhone.Margin = New System.Windows.Forms.Padding(4)
        Me.txtOAPhone.MaxLength = 20
        Me.txtOAPhone.Name = "txtOAPhone"
        Me.txtOAPhone.Size = New System.Drawing.Size(111, 21)
        Me.txtOAPhone.TabIndex = 15
        '
        'btnAttorneyList
        '
        Me.btnAttorneyList.Image = CType(resources.GetObject("btnAttorneyList.Image"), System.Drawing.Image)
        Me.btnAttorneyList.Location = New System.Drawing.Point(467, 14)
        Me.btnAttorneyList.Margin = New System.Windows.Forms.Padding(4)
        Me.btnAttorneyList.Name = "btnAttorneyList"
        Me.btnAttorneyList.Size = New System.Drawing.Size(34, 24)
        Me.btnAttorneyList.TabIndex = 26
        Me.btnAttorneyList.TabStop = False
        Me.btnAttorneyList.UseVisualStyleBackColor = True
        '
        'txtOAParaName
        '
        Me.txtOAParaName.Font = New System.Drawing.Font("Courier New", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtOAParaName.Location = New System.Drawing.Point(109, 247)
        Me.txtOAParaName.Margin = New System.Windows.Forms.Padding(4)
        Me.txtOAParaName.Name = "txtOAParaName"
        Me.txtOAParaName.Size = New System.Drawing.Size(287, 21)
        Me.txtOAParaName.TabIndex = 25
        '
        'Label163
        '
        Me.Label163.AutoSize = True
        Me.Label163.Location = New System.Drawing.Point(8, 250)
        Me.Label163.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label163.Name = "Label163"
        Me.Label163.Size = New System.Drawing.Size(97, 15)
        Me.Label163.TabIndex = 24
        Me.Label163.Text = "Paralegal Name"
        '
        'Label152
        '
        Me.Label152.AutoSize = True
        Me.Label152.Location = New System.Drawing.Point(54, 221)
        Me.Label152.Name = "Label152"
        Me.Label152.Size = New System.Drawing.Size(36, 15)
        Me.Label152.TabIndex = 22
        Me.Label152.Text = "File #"
        '
        'txtOAFileNum
        '
        Me.txtOAFileNum.Font = New System.Drawing.Font("Courier New", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtOAFileNum.Location = New System.Drawing.Point(94, 218)
        Me.txtOAFileNum.Margin = New System.Windows.Forms.Padding(4)
        Me.txtOAFileNum.Name = "txtOAFileNum"
        Me.txtOAFileNum.Size = New System.Drawing.Size(151, 21)
        Me.txtOAFileNum.TabIndex = 23
        '
        'Label153
        '
        Me.Label153.AutoSize = True
        Me.Label153.Location = New System.Drawing.Point(28, 109)
    End Sub
End Class
