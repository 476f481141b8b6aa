Partial Class ucCaseInfo
    Inherits System.Windows.Forms.UserControl

    <System.Diagnostics.DebuggerStepThrough()>
    Private Sub InitializeComponentPart3()
		'
		'Label49
		'
		Me.Label49.Location = New System.Drawing.Point(15, 109)
		Me.Label49.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
		Me.Label49.Name = "Label49"
		Me.Label49.Size = New System.Drawing.Size(88, 15)
		Me.Label49.TabIndex = 7
		Me.Label49.Text = "Signatory Title"
		'
		'txtB1EntitySignName
		'
		Me.txtB1EntitySignName.Font = New System.Drawing.Font("Courier New", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.txtB1EntitySignName.Location = New System.Drawing.Point(111, 79)
		Me.txtB1EntitySignName.Margin = New System.Windows.Forms.Padding(4)
		Me.txtB1EntitySignName.Name = "txtB1EntitySignName"
		Me.txtB1EntitySignName.Size = New System.Drawing.Size(309, 21)
		Me.txtB1EntitySignName.TabIndex = 6
		'
		'Label50
		'
		Me.Label50.AutoSize = True
		Me.Label50.Location = New System.Drawing.Point(6, 82)
		Me.Label50.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
		Me.Label50.Name = "Label50"
		Me.Label50.Size = New System.Drawing.Size(97, 15)
		Me.Label50.TabIndex = 5
		Me.Label50.Text = "Signatory Name"
		'
		'Label51
		'
		Me.Label51.AutoSize = True
		Me.Label51.BackColor = System.Drawing.Color.Transparent
		Me.Label51.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.Label51.Location = New System.Drawing.Point(68, 54)
		Me.Label51.Name = "Label51"
		Me.Label51.Size = New System.Drawing.Size(35, 13)
		Me.Label51.TabIndex = 3
		Me.Label51.Text = "Type"
		'
		'cboB1EntityType
		'
		Me.cboB1EntityType.AutoCompleteMode = System.Windows.Forms.AutoCompleteMode.Suggest
		Me.cboB1EntityType.AutoCompleteSource = System.Windows.Forms.AutoCompleteSource.ListItems
		Me.cboB1EntityType.BackColor = System.Drawing.SystemColors.Window
		Me.cboB1EntityType.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.cboB1EntityType.FormattingEnabled = True
		Me.cboB1EntityType.Location = New System.Drawing.Point(111, 51)
		Me.cboB1EntityType.Name = "cboB1EntityType"
		Me.cboB1EntityType.Size = New System.Drawing.Size(194, 21)
		Me.cboB1EntityType.TabIndex = 4
		'
		'optB1EntityNo
		'
		Me.optB1EntityNo.AutoSize = True
		Me.optB1EntityNo.Location = New System.Drawing.Point(184, 15)
		Me.optB1EntityNo.Name = "optB1EntityNo"
		Me.optB1EntityNo.Size = New System.Drawing.Size(40, 19)
		Me.optB1EntityNo.TabIndex = 2
		Me.optB1EntityNo.TabStop = True
		Me.optB1EntityNo.Text = "No"
		Me.optB1EntityNo.UseVisualStyleBackColor = True
		'
		'optB1EntityYes
		'
		Me.optB1EntityYes.AutoSize = True
		Me.optB1EntityYes.Location = New System.Drawing.Point(132, 15)
		Me.optB1EntityYes.Name = "optB1EntityYes"
		Me.optB1EntityYes.Size = New System.Drawing.Size(46, 19)
		Me.optB1EntityYes.TabIndex = 1
		Me.optB1EntityYes.TabStop = True
		Me.optB1EntityYes.Text = "Yes"
		Me.optB1EntityYes.UseVisualStyleBackColor = True
		'
		'Label53
		'
		Me.Label53.AutoSize = True
		Me.Label53.Location = New System.Drawing.Point(7, 17)
		Me.Label53.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
		Me.Label53.Name = "Label53"
		Me.Label53.Size = New System.Drawing.Size(111, 15)
		Me.Label53.TabIndex = 0
		Me.Label53.Text = "Is Buyer an Entity?"
		'
		'Label54
		'
		Me.Label54.AutoSize = True
		Me.Label54.BackColor = System.Drawing.Color.Transparent
		Me.Label54.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.Label54.Location = New System.Drawing.Point(203, 252)
		Me.Label54.Name = "Label54"
		Me.Label54.Size = New System.Drawing.Size(77, 13)
		Me.Label54.TabIndex = 28
		Me.Label54.Text = "Tax ID Type"
		'
		'cboB1N2TaxIDType
		'
		Me.cboB1N2TaxIDType.AutoCompleteSource = System.Windows.Forms.AutoCompleteSource.ListItems
		Me.cboB1N2TaxIDType.BackColor = System.Drawing.SystemColors.Window
		Me.cboB1N2TaxIDType.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
		Me.cboB1N2TaxIDType.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.cboB1N2TaxIDType.FormattingEnabled = True
		Me.cboB1N2TaxIDType.Location = New System.Drawing.Point(286, 249)
		Me.cboB1N2TaxIDType.Name = "cboB1N2TaxIDType"
		Me.cboB1N2TaxIDType.Size = New System.Drawing.Size(87, 21)
		Me.cboB1N2TaxIDType.TabIndex = 29
		'
		'txtB1N2TaxID
		'
		Me.txtB1N2TaxID.Font = New System.Drawing.Font("Courier New", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.txtB1N2TaxID.Location = New System.Drawing.Point(93, 248)
		Me.txtB1N2TaxID.Margin = New System.Windows.Forms.Padding(4)
		Me.txtB1N2TaxID.MaxLength = 11
		Me.txtB1N2TaxID.Name = "txtB1N2TaxID"
		Me.txtB1N2TaxID.Size = New System.Drawing.Size(103, 21)
		Me.txtB1N2TaxID.TabIndex = 27
		'
		'Label55
		'
		Me.Label55.AutoSize = True
		Me.Label55.Location = New System.Drawing.Point(8, 251)
		Me.Label55.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
		Me.Label55.Name = "Label55"
		Me.Label55.Size = New System.Drawing.Size(85, 15)
		Me.Label55.TabIndex = 26
		Me.Label55.Text = "Name2 Tax ID"
		'
		'Label56
		'
		Me.Label56.AutoSize = True
		Me.Label56.BackColor = System.Drawing.Color.Transparent
		Me.Label56.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.Label56.Location = New System.Drawing.Point(203, 225)
		Me.Label56.Name = "Label56"
		Me.Label56.Size = New System.Drawing.Size(77, 13)
		Me.Label56.TabIndex = 24
		Me.Label56.Text = "Tax ID Type"
		'
		'cboBuyer1TaxIDType
		'
		Me.cboBuyer1TaxIDType.AutoCompleteSource = System.Windows.Forms.AutoCompleteSource.ListItems
		Me.cboBuyer1TaxIDType.BackColor = System.Drawing.SystemColors.Window
		Me.cboBuyer1TaxIDType.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
		Me.cboBuyer1TaxIDType.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.cboBuyer1TaxIDType.FormattingEnabled = True
		Me.cboBuyer1TaxIDType.Location = New System.Drawing.Point(286, 222)
		Me.cboBuyer1TaxIDType.Name = "cboBuyer1TaxIDType"
		Me.cboBuyer1TaxIDType.Size = New System.Drawing.Size(87, 21)
		Me.cboBuyer1TaxIDType.TabIndex = 25
		'
		'Label57
		'
		Me.Label57.AutoSize = True
		Me.Label57.Location = New System.Drawing.Point(8, 112)
		Me.Label57.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
		Me.Label57.Name = "Label57"
		Me.Label57.Size = New System.Drawing.Size(62, 15)
		Me.Label57.TabIndex = 6
		Me.Label57.Text = "Address2"
		'
		'Label58
		'
		Me.Label58.AutoSize = True
		Me.Label58.Location = New System.Drawing.Point(23, 52)
		Me.Label58.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
		Me.Label58.Name = "Label58"
		Me.Label58.Size = New System.Drawing.Size(47, 15)
		Me.Label58.TabIndex = 2
		Me.Label58.Text = "Name2"
		'
		'txtBuyer1Email
		'
		Me.txtBuyer1Email.Font = New System.Drawing.Font("Courier New", 9.0!)
		Me.txtBuyer1Email.Location = New System.Drawing.Point(78, 193)
		Me.txtBuyer1Email.Name = "txtBuyer1Email"
		Me.txtBuyer1Email.Size = New System.Drawing.Size(322, 21)
		Me.txtBuyer1Email.TabIndex = 21
		'
		'Label59
		'
		Me.Label59.AutoSize = True
		Me.Label59.Location = New System.Drawing.Point(32, 196)
		Me.Label59.Name = "Label59"
		Me.Label59.Size = New System.Drawing.Size(38, 15)
		Me.Label59.TabIndex = 20
		Me.Label59.Text = "Email"
		'
		'Label319
		'
		Me.Label319.AutoSize = True
		Me.Label319.Location = New System.Drawing.Point(343, 169)
		Me.Label319.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
		Me.Label319.Name = "Label319"
		Me.Label319.Size = New System.Drawing.Size(28, 15)
		Me.Label319.TabIndex = 18
		Me.Label319.Text = "Cell"
		'
		'Label60
		'
		Me.Label60.AutoSize = True
		Me.Label60.Location = New System.Drawing.Point(196, 169)
		Me.Label60.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
		Me.Label60.Name = "Label60"
		Me.Label60.Size = New System.Drawing.Size(27, 15)
		Me.Label60.TabIndex = 16
		Me.Label60.Text = "Fax"
		'
		'Label61
		'
		Me.Label61.AutoSize = True
		Me.Label61.Location = New System.Drawing.Point(28, 169)
		Me.Label61.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
		Me.Label61.Name = "Label61"
		Me.Label61.Size = New System.Drawing.Size(43, 15)
		Me.Label61.TabIndex = 14
		Me.Label61.Text = "Phone"
		'
		'txtBuyer1TaxID
		'
		Me.txtBuyer1TaxID.Font = New System.Drawing.Font("Courier New", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.txtBuyer1TaxID.Location = New System.Drawing.Point(93, 221)
		Me.txtBuyer1TaxID.Margin = New System.Windows.Forms.Padding(4)
		Me.txtBuyer1TaxID.MaxLength = 11
		Me.txtBuyer1TaxID.Name = "txtBuyer1TaxID"
		Me.txtBuyer1TaxID.Size = New System.Drawing.Size(103, 21)
		Me.txtBuyer1TaxID.TabIndex = 23
		'
		'Label62
		'
		Me.Label62.AutoSize = True
		Me.Label62.Location = New System.Drawing.Point(8, 224)
		Me.Label62.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
		Me.Label62.Name = "Label62"
		Me.Label62.Size = New System.Drawing.Size(85, 15)
		Me.Label62.TabIndex = 22
		Me.Label62.Text = "Name1 Tax ID"
		'
		'txtBuyer1Cell
		'
		Me.txtBuyer1Cell.Font = New System.Drawing.Font("Courier New", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.txtBuyer1Cell.Location = New System.Drawing.Point(374, 166)
		Me.txtBuyer1Cell.Margin = New System.Windows.Forms.Padding(4)
		Me.txtBuyer1Cell.MaxLength = 20
		Me.txtBuyer1Cell.Name = "txtBuyer1Cell"
		Me.txtBuyer1Cell.Size = New System.Drawing.Size(111, 21)
		Me.txtBuyer1Cell.TabIndex = 19
		'
		'txtBuyer1Fax
		'
		Me.txtBuyer1Fax.Font = New System.Drawing.Font("Courier New", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.txtBuyer1Fax.Location = New System.Drawing.Point(227, 166)
		Me.txtBuyer1Fax.Margin = New System.Windows.Forms.Padding(4)
		Me.txtBuyer1Fax.MaxLength = 20
		Me.txtBuyer1Fax.Name = "txtBuyer1Fax"
		Me.txtBuyer1Fax.Size = New System.Drawing.Size(111, 21)
		Me.txtBuyer1Fax.TabIndex = 17
		'
		'txtBuyer1Phone
		'
		Me.txtBuyer1Phone.Font = New System.Drawing.Font("Courier New", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.txtBuyer1Phone.Location = New System.Drawing.Point(78, 166)
		Me.txtBuyer1Phone.Margin = New System.Windows.Forms.Padding(4)
		Me.txtBuyer1Phone.MaxLength = 20
		Me.txtBuyer1Phone.Name = "txtBuyer1Phone"
		Me.txtBuyer1Phone.Size = New System.Drawing.Size(111, 21)
		Me.txtBuyer1Phone.TabIndex = 15
		'
		'txtBuyer1Zip
		'
		Me.txtBuyer1Zip.Font = New System.Drawing.Font("Courier New", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.txtBuyer1Zip.Location = New System.Drawing.Point(356, 138)
		Me.txtBuyer1Zip.Margin = New System.Windows.Forms.Padding(4)
		Me.txtBuyer1Zip.MaxLength = 10
		Me.txtBuyer1Zip.Name = "txtBuyer1Zip"
		Me.txtBuyer1Zip.Size = New System.Drawing.Size(82, 21)
		Me.txtBuyer1Zip.TabIndex = 13
		'
		'Label63
		'
		Me.Label63.AutoSize = True
		Me.Label63.Location = New System.Drawing.Point(324, 141)
		Me.Label63.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
		Me.Label63.Name = "Label63"
		Me.Label63.Size = New System.Drawing.Size(24, 15)
		Me.Label63.TabIndex = 12
		Me.Label63.Text = "Zip"
		'
		'txtBuyer1State
		'
		Me.txtBuyer1State.CharacterCasing = System.Windows.Forms.CharacterCasing.Upper
		Me.txtBuyer1State.Font = New System.Drawing.Font("Courier New", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.txtBuyer1State.Location = New System.Drawing.Point(282, 138)
		Me.txtBuyer1State.Margin = New System.Windows.Forms.Padding(4)
		Me.txtBuyer1State.MaxLength = 2
		Me.txtBuyer1State.Name = "txtBuyer1State"
		Me.txtBuyer1State.Size = New System.Drawing.Size(34, 21)
		Me.txtBuyer1State.TabIndex = 11
		'
		'Label64
		'
		Me.Label64.AutoSize = True
		Me.Label64.Location = New System.Drawing.Point(237, 141)
		Me.Label64.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
		Me.Label64.Name = "Label64"
		Me.Label64.Size = New System.Drawing.Size(37, 15)
		Me.Label64.TabIndex = 10
		Me.Label64.Text = "State"
		'
		'txtBuyer1City
		'
		Me.txtBuyer1City.Font = New System.Drawing.Font("Courier New", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.txtBuyer1City.Location = New System.Drawing.Point(78, 138)
		Me.txtBuyer1City.Margin = New System.Windows.Forms.Padding(4)
		Me.txtBuyer1City.MaxLength = 23
		Me.txtBuyer1City.Name = "txtBuyer1City"
		Me.txtBuyer1City.Size = New System.Drawing.Size(151, 21)
		Me.txtBuyer1City.TabIndex = 9
		'
		'Label65
		'
		Me.Label65.AutoSize = True
		Me.Label65.Location = New System.Drawing.Point(42, 141)
		Me.Label65.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
		Me.Label65.Name = "Label65"
		Me.Label65.Size = New System.Drawing.Size(28, 15)
		Me.Label65.TabIndex = 8
		Me.Label65.Text = "City"
		'
		'txtBuyer1Add2
		'
		Me.txtBuyer1Add2.Font = New System.Drawing.Font("Courier New", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.txtBuyer1Add2.Location = New System.Drawing.Point(78, 109)
		Me.txtBuyer1Add2.Margin = New System.Windows.Forms.Padding(4)
		Me.txtBuyer1Add2.MaxLength = 33
		Me.txtBuyer1Add2.Name = "txtBuyer1Add2"
		Me.txtBuyer1Add2.Size = New System.Drawing.Size(360, 21)
		Me.txtBuyer1Add2.TabIndex = 7
		'
		'txtBuyer1Add1
		'
		Me.txtBuyer1Add1.Font = New System.Drawing.Font("Courier New", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.txtBuyer1Add1.Location = New System.Drawing.Point(78, 78)
		Me.txtBuyer1Add1.Margin = New System.Windows.Forms.Padding(4)
		Me.txtBuyer1Add1.MaxLength = 33
		Me.txtBuyer1Add1.Name = "txtBuyer1Add1"
		Me.txtBuyer1Add1.Size = New System.Drawing.Size(360, 21)
		Me.txtBuyer1Add1.TabIndex = 5
		'
		'Label66
		'
		Me.Label66.AutoSize = True
		Me.Label66.Location = New System.Drawing.Point(8, 81)
		Me.Label66.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
		Me.Label66.Name = "Label66"
		Me.Label66.Size = New System.Drawing.Size(62, 15)
		Me.Label66.TabIndex = 4
		Me.Label66.Text = "Address1"
		'
		'txtBuyer1Name2
		'
		Me.txtBuyer1Name2.Font = New System.Drawing.Font("Courier New", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.txtBuyer1Name2.Location = New System.Drawing.Point(78, 49)
		Me.txtBuyer1Name2.Margin = New System.Windows.Forms.Padding(4)
		Me.txtBuyer1Name2.Name = "txtBuyer1Name2"
		Me.txtBuyer1Name2.Size = New System.Drawing.Size(360, 21)
		Me.txtBuyer1Name2.TabIndex = 3
		'
		'txtBuyer1Name1
		'
		Me.txtBuyer1Name1.Font = New System.Drawing.Font("Courier New", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.txtBuyer1Name1.Location = New System.Drawing.Point(78, 20)
		Me.txtBuyer1Name1.Margin = New System.Windows.Forms.Padding(4)
		Me.txtBuyer1Name1.Name = "txtBuyer1Name1"
		Me.txtBuyer1Name1.Size = New System.Drawing.Size(360, 21)
		Me.txtBuyer1Name1.TabIndex = 1
		'
		'Label67
		'
		Me.Label67.AutoSize = True
		Me.Label67.Location = New System.Drawing.Point(23, 23)
		Me.Label67.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
		Me.Label67.Name = "Label67"
		Me.Label67.Size = New System.Drawing.Size(47, 15)
		Me.Label67.TabIndex = 0
		Me.Label67.Text = "Name1"
		'
		'tbSeller_
		'
		Me.tbSeller_.AutoScroll = True
		Me.tbSeller_.Controls.Add(Me.txtSellerNotes)
		Me.tbSeller_.Controls.Add(Me.Label182)
		Me.tbSeller_.Controls.Add(Me.GroupBox5)
		Me.tbSeller_.Location = New System.Drawing.Point(4, 40)
		Me.tbSeller_.Name = "tbSeller_"
		Me.tbSeller_.Padding = New System.Windows.Forms.Padding(3)
		Me.tbSeller_.Size = New System.Drawing.Size(692, 782)
		Me.tbSeller_.TabIndex = 1
		Me.tbSeller_.Text = "Seller/Grantor(s)"
		Me.tbSeller_.UseVisualStyleBackColor = True
		'
		'txtSellerNotes
		'
		Me.txtSellerNotes.Font = New System.Drawing.Font("Courier New", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.txtSellerNotes.Location = New System.Drawing.Point(6, 686)
		Me.txtSellerNotes.Multiline = True
		Me.txtSellerNotes.Name = "txtSellerNotes"
		Me.txtSellerNotes.ScrollBars = System.Windows.Forms.ScrollBars.Vertical
		Me.txtSellerNotes.Size = New System.Drawing.Size(680, 78)
		Me.txtSellerNotes.TabIndex = 2
		'
		'Label182
		'
		Me.Label182.AutoSize = True
		Me.Label182.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.Label182.Location = New System.Drawing.Point(7, 667)
		Me.Label182.Name = "Label182"
		Me.Label182.Size = New System.Drawing.Size(46, 15)
		Me.Label182.TabIndex = 1
		Me.Label182.Text = "Notes :"
		'
		'GroupBox5
		'
		Me.GroupBox5.Controls.Add(Me.Label21)
		Me.GroupBox5.Controls.Add(Me.GroupBox16)
		Me.GroupBox5.Controls.Add(Me.Label194)
		Me.GroupBox5.Controls.Add(Me.cboSeller2WitTitle)
		Me.GroupBox5.Controls.Add(Me.Label335)
		Me.GroupBox5.Controls.Add(Me.Label33)
		Me.GroupBox5.Controls.Add(Me.txtSeller1Cell)
		Me.GroupBox5.Controls.Add(Me.txtSeller1Fax)
		Me.GroupBox5.Controls.Add(Me.dtpSMarriageDate)
		Me.GroupBox5.Controls.Add(Me.txtSeller1Phone)
		Me.GroupBox5.Controls.Add(Me.txtSName2MaidenName)
		Me.GroupBox5.Controls.Add(Me.Label31)
		Me.GroupBox5.Controls.Add(Me.Label47)
		Me.GroupBox5.Controls.Add(Me.txtSeller2WitName)
		Me.GroupBox5.Controls.Add(Me.Label30)
		Me.GroupBox5.Controls.Add(Me.Label38)
		Me.GroupBox5.Controls.Add(Me.cboS1MaritalStatus)
		Me.GroupBox5.Controls.Add(Me.GroupBox2)
		Me.GroupBox5.Controls.Add(Me.Label28)
		Me.GroupBox5.Controls.Add(Me.cboS1N2TaxIDType)
		Me.GroupBox5.Controls.Add(Me.txtS1N2TaxID)
		Me.GroupBox5.Controls.Add(Me.Label29)
		Me.GroupBox5.Controls.Add(Me.Label26)
		Me.GroupBox5.Controls.Add(Me.cboSeller1TaxIDType)
		Me.GroupBox5.Controls.Add(Me.Label24)
		Me.GroupBox5.Controls.Add(Me.Label23)
		Me.GroupBox5.Controls.Add(Me.txtSeller1Email)
		Me.GroupBox5.Controls.Add(Me.Label22)
		Me.GroupBox5.Controls.Add(Me.btnSeller1List)
		Me.GroupBox5.Controls.Add(Me.txtSeller1TaxID)
		Me.GroupBox5.Controls.Add(Me.Label193)
		Me.GroupBox5.Controls.Add(Me.txtSeller1Zip)
		Me.GroupBox5.Controls.Add(Me.Label15)
		Me.GroupBox5.Controls.Add(Me.txtSeller1State)
		Me.GroupBox5.Controls.Add(Me.Label16)
		Me.GroupBox5.Controls.Add(Me.txtSeller1City)
		Me.GroupBox5.Controls.Add(Me.Label17)
		Me.GroupBox5.Controls.Add(Me.txtSeller1Add2)
		Me.GroupBox5.Controls.Add(Me.txtSeller1Add1)
		Me.GroupBox5.Controls.Add(Me.Label19)
		Me.GroupBox5.Controls.Add(Me.txtSeller1Name2)
		Me.GroupBox5.Controls.Add(Me.txtSeller1Name1)
		Me.GroupBox5.Controls.Add(Me.Label20)
		Me.GroupBox5.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.GroupBox5.Location = New System.Drawing.Point(7, 7)
		Me.GroupBox5.Margin = New System.Windows.Forms.Padding(4)
		Me.GroupBox5.Name = "GroupBox5"
		Me.GroupBox5.Padding = New System.Windows.Forms.Padding(4)
		Me.GroupBox5.Size = New System.Drawing.Size(492, 657)
		Me.GroupBox5.TabIndex = 0
		Me.GroupBox5.TabStop = False
		Me.GroupBox5.Text = " Seller"
		'
		'Label21
		'
		Me.Label21.AutoSize = True
		Me.Label21.Location = New System.Drawing.Point(343, 159)
		Me.Label21.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
		Me.Label21.Name = "Label21"
		Me.Label21.Size = New System.Drawing.Size(28, 15)
		Me.Label21.TabIndex = 18
		Me.Label21.Text = "Cell"
		'
		'GroupBox16
		'
		Me.GroupBox16.Controls.Add(Me.txtSellerForwardAdd2)
		Me.GroupBox16.Controls.Add(Me.Label164)
		Me.GroupBox16.Controls.Add(Me.txtSellerForwardZip)
		Me.GroupBox16.Controls.Add(Me.Label76)
		Me.GroupBox16.Controls.Add(Me.txtSellerForwardState)
		Me.GroupBox16.Controls.Add(Me.Label77)
		Me.GroupBox16.Controls.Add(Me.txtSellerForwardCity)
		Me.GroupBox16.Controls.Add(Me.Label78)
		Me.GroupBox16.Controls.Add(Me.txtSellerForwardAdd1)
		Me.GroupBox16.Controls.Add(Me.Label79)
		Me.GroupBox16.ForeColor = System.Drawing.Color.Blue
		Me.GroupBox16.Location = New System.Drawing.Point(7, 539)
		Me.GroupBox16.Name = "GroupBox16"
		Me.GroupBox16.Size = New System.Drawing.Size(431, 109)
		Me.GroupBox16.TabIndex = 41
		Me.GroupBox16.TabStop = False
		Me.GroupBox16.Text = "Forwarding Address"
		'
		'txtSellerForwardAdd2
		'
		Me.txtSellerForwardAdd2.Font = New System.Drawing.Font("Courier New", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.txtSellerForwardAdd2.Location = New System.Drawing.Point(64, 49)
		Me.txtSellerForwardAdd2.Margin = New System.Windows.Forms.Padding(4)
		Me.txtSellerForwardAdd2.Name = "txtSellerForwardAdd2"
		Me.txtSellerForwardAdd2.Size = New System.Drawing.Size(360, 21)
		Me.txtSellerForwardAdd2.TabIndex = 3
		'
		'Label164
		'
		Me.Label164.AutoSize = True
		Me.Label164.ForeColor = System.Drawing.Color.Black
		Me.Label164.Location = New System.Drawing.Point(1, 52)
		Me.Label164.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
		Me.Label164.Name = "Label164"
		Me.Label164.Size = New System.Drawing.Size(62, 15)
		Me.Label164.TabIndex = 2
		Me.Label164.Text = "Address2"
		'
		'txtSellerForwardZip
		'
		Me.txtSellerForwardZip.Font = New System.Drawing.Font("Courier New", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.txtSellerForwardZip.Location = New System.Drawing.Point(340, 78)
		Me.txtSellerForwardZip.Margin = New System.Windows.Forms.Padding(4)
		Me.txtSellerForwardZip.MaxLength = 10
		Me.txtSellerForwardZip.Name = "txtSellerForwardZip"
		Me.txtSellerForwardZip.Size = New System.Drawing.Size(84, 21)
		Me.txtSellerForwardZip.TabIndex = 9
		'
		'Label76
		'
		Me.Label76.AutoSize = True
		Me.Label76.ForeColor = System.Drawing.Color.Black
		Me.Label76.Location = New System.Drawing.Point(315, 81)
		Me.Label76.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
		Me.Label76.Name = "Label76"
		Me.Label76.Size = New System.Drawing.Size(24, 15)
		Me.Label76.TabIndex = 8
		Me.Label76.Text = "Zip"
		'
		'txtSellerForwardState
		'
		Me.txtSellerForwardState.CharacterCasing = System.Windows.Forms.CharacterCasing.Upper
		Me.txtSellerForwardState.Font = New System.Drawing.Font("Courier New", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.txtSellerForwardState.Location = New System.Drawing.Point(270, 78)
		Me.txtSellerForwardState.Margin = New System.Windows.Forms.Padding(4)
		Me.txtSellerForwardState.MaxLength = 2
		Me.txtSellerForwardState.Name = "txtSellerForwardState"
		Me.txtSellerForwardState.Size = New System.Drawing.Size(40, 21)
		Me.txtSellerForwardState.TabIndex = 7
		'
		'Label77
		'
		Me.Label77.AutoSize = True
		Me.Label77.ForeColor = System.Drawing.Color.Black
		Me.Label77.Location = New System.Drawing.Point(230, 81)
		Me.Label77.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
		Me.Label77.Name = "Label77"
		Me.Label77.Size = New System.Drawing.Size(37, 15)
		Me.Label77.TabIndex = 6
		Me.Label77.Text = "State"
		'
		'txtSellerForwardCity
		'
		Me.txtSellerForwardCity.Font = New System.Drawing.Font("Courier New", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.txtSellerForwardCity.Location = New System.Drawing.Point(64, 78)
		Me.txtSellerForwardCity.Margin = New System.Windows.Forms.Padding(4)
		Me.txtSellerForwardCity.Name = "txtSellerForwardCity"
		Me.txtSellerForwardCity.Size = New System.Drawing.Size(164, 21)
		Me.txtSellerForwardCity.TabIndex = 5
		'
		'Label78
		'
		Me.Label78.AutoSize = True
		Me.Label78.ForeColor = System.Drawing.Color.Black
		Me.Label78.Location = New System.Drawing.Point(35, 81)
		Me.Label78.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
		Me.Label78.Name = "Label78"
		Me.Label78.Size = New System.Drawing.Size(28, 15)
		Me.Label78.TabIndex = 4
		Me.Label78.Text = "City"
		'
		'txtSellerForwardAdd1
		'
		Me.txtSellerForwardAdd1.Font = New System.Drawing.Font("Courier New", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.txtSellerForwardAdd1.Location = New System.Drawing.Point(64, 20)
		Me.txtSellerForwardAdd1.Margin = New System.Windows.Forms.Padding(4)
		Me.txtSellerForwardAdd1.Name = "txtSellerForwardAdd1"
		Me.txtSellerForwardAdd1.Size = New System.Drawing.Size(360, 21)
		Me.txtSellerForwardAdd1.TabIndex = 1
		'
		'Label79
		'
		Me.Label79.AutoSize = True
		Me.Label79.ForeColor = System.Drawing.Color.Black
		Me.Label79.Location = New System.Drawing.Point(1, 23)
		Me.Label79.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
		Me.Label79.Name = "Label79"
		Me.Label79.Size = New System.Drawing.Size(62, 15)
		Me.Label79.TabIndex = 0
		Me.Label79.Text = "Address1"
		'
		'Label194
		'
		Me.Label194.AutoSize = True
		Me.Label194.Location = New System.Drawing.Point(196, 159)
		Me.Label194.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
		Me.Label194.Name = "Label194"
		Me.Label194.Size = New System.Drawing.Size(27, 15)
		Me.Label194.TabIndex = 16
		Me.Label194.Text = "Fax"
		'
		'cboSeller2WitTitle
		'
		Me.cboSeller2WitTitle.AutoCompleteMode = System.Windows.Forms.AutoCompleteMode.Suggest
		Me.cboSeller2WitTitle.AutoCompleteSource = System.Windows.Forms.AutoCompleteSource.ListItems
		Me.cboSeller2WitTitle.BackColor = System.Drawing.SystemColors.Window
		Me.cboSeller2WitTitle.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.cboSeller2WitTitle.FormattingEnabled = True
		Me.cboSeller2WitTitle.Location = New System.Drawing.Point(149, 517)
		Me.cboSeller2WitTitle.Name = "cboSeller2WitTitle"
		Me.cboSeller2WitTitle.Size = New System.Drawing.Size(282, 21)
		Me.cboSeller2WitTitle.TabIndex = 40
		'
		'Label335
		'
		Me.Label335.AutoSize = True
		Me.Label335.Location = New System.Drawing.Point(28, 159)
		Me.Label335.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
		Me.Label335.Name = "Label335"
		Me.Label335.Size = New System.Drawing.Size(43, 15)
		Me.Label335.TabIndex = 14
		Me.Label335.Text = "Phone"
		'
		'Label33
		'
		Me.Label33.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.Label33.Location = New System.Drawing.Point(5, 322)
		Me.Label33.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
		Me.Label33.Name = "Label33"
		Me.Label33.Size = New System.Drawing.Size(121, 28)
		Me.Label33.TabIndex = 34
		Me.Label33.Text = "Date of Marriage/ Civil Union"
		'
		'txtSeller1Cell
		'
		Me.txtSeller1Cell.Font = New System.Drawing.Font("Courier New", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.txtSeller1Cell.Location = New System.Drawing.Point(374, 156)
		Me.txtSeller1Cell.Margin = New System.Windows.Forms.Padding(4)
		Me.txtSeller1Cell.MaxLength = 20
		Me.txtSeller1Cell.Name = "txtSeller1Cell"
		Me.txtSeller1Cell.Size = New System.Drawing.Size(111, 21)
		Me.txtSeller1Cell.TabIndex = 19
		'
		'txtSeller1Fax
		'
		Me.txtSeller1Fax.Font = New System.Drawing.Font("Courier New", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.txtSeller1Fax.Location = New System.Drawing.Point(227, 156)
		Me.txtSeller1Fax.Margin = New System.Windows.Forms.Padding(4)
		Me.txtSeller1Fax.MaxLength = 20
		Me.txtSeller1Fax.Name = "txtSeller1Fax"
		Me.txtSeller1Fax.Size = New System.Drawing.Size(111, 21)
		Me.txtSeller1Fax.TabIndex = 17
		'
		'dtpSMarriageDate
		'
		Me.dtpSMarriageDate.Font = New System.Drawing.Font("Courier New", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.dtpSMarriageDate.Format = System.Windows.Forms.DateTimePickerFormat.[Short]
		Me.dtpSMarriageDate.Location = New System.Drawing.Point(135, 318)
		Me.dtpSMarriageDate.Name = "dtpSMarriageDate"
		Me.dtpSMarriageDate.ShowCheckBox = True
		Me.dtpSMarriageDate.Size = New System.Drawing.Size(128, 21)
		Me.dtpSMarriageDate.TabIndex = 35
		'
		'txtSeller1Phone
		'
		Me.txtSeller1Phone.Font = New System.Drawing.Font("Courier New", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.txtSeller1Phone.Location = New System.Drawing.Point(78, 156)
		Me.txtSeller1Phone.Margin = New System.Windows.Forms.Padding(4)
		Me.txtSeller1Phone.MaxLength = 20
		Me.txtSeller1Phone.Name = "txtSeller1Phone"
		Me.txtSeller1Phone.Size = New System.Drawing.Size(111, 21)
		Me.txtSeller1Phone.TabIndex = 15
		'
		'txtSName2MaidenName
		'
		Me.txtSName2MaidenName.Font = New System.Drawing.Font("Courier New", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.txtSName2MaidenName.Location = New System.Drawing.Point(135, 291)
		Me.txtSName2MaidenName.Margin = New System.Windows.Forms.Padding(4)
		Me.txtSName2MaidenName.Name = "txtSName2MaidenName"
		Me.txtSName2MaidenName.Size = New System.Drawing.Size(238, 21)
		Me.txtSName2MaidenName.TabIndex = 33
		'
		'Label31
		'
		Me.Label31.AutoSize = True
		Me.Label31.Location = New System.Drawing.Point(18, 519)
		Me.Label31.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
		Me.Label31.Name = "Label31"
		Me.Label31.Size = New System.Drawing.Size(123, 15)
		Me.Label31.TabIndex = 39
		Me.Label31.Text = "Witness/Officer Title"
		'
		'Label47
		'
		Me.Label47.AutoSize = True
		Me.Label47.Location = New System.Drawing.Point(5, 294)
		Me.Label47.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
		Me.Label47.Name = "Label47"
		Me.Label47.Size = New System.Drawing.Size(127, 15)
		Me.Label47.TabIndex = 32
		Me.Label47.Text = "Name2 Maiden Name"
		'
		'txtSeller2WitName
		'
		Me.txtSeller2WitName.Font = New System.Drawing.Font("Courier New", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.txtSeller2WitName.Location = New System.Drawing.Point(149, 489)
		Me.txtSeller2WitName.Margin = New System.Windows.Forms.Padding(4)
		Me.txtSeller2WitName.Name = "txtSeller2WitName"
		Me.txtSeller2WitName.Size = New System.Drawing.Size(282, 21)
		Me.txtSeller2WitName.TabIndex = 38
		'
		'Label30
		'
		Me.Label30.AutoSize = True
		Me.Label30.Location = New System.Drawing.Point(9, 492)
		Me.Label30.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
		Me.Label30.Name = "Label30"
		Me.Label30.Size = New System.Drawing.Size(132, 15)
		Me.Label30.TabIndex = 37
		Me.Label30.Text = "Witness/Officer Name"
		'
		'Label38
		'
		Me.Label38.AutoSize = True
		Me.Label38.BackColor = System.Drawing.Color.Transparent
		Me.Label38.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.Label38.Location = New System.Drawing.Point(5, 267)
		Me.Label38.Name = "Label38"
		Me.Label38.Size = New System.Drawing.Size(85, 13)
		Me.Label38.TabIndex = 30
		Me.Label38.Text = "Marital Status"
		'
		'cboS1MaritalStatus
		'
		Me.cboS1MaritalStatus.AutoCompleteSource = System.Windows.Forms.AutoCompleteSource.ListItems
		Me.cboS1MaritalStatus.BackColor = System.Drawing.SystemColors.Window
		Me.cboS1MaritalStatus.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
		Me.cboS1MaritalStatus.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.cboS1MaritalStatus.FormattingEnabled = True
		Me.cboS1MaritalStatus.Location = New System.Drawing.Point(93, 264)
		Me.cboS1MaritalStatus.Name = "cboS1MaritalStatus"
		Me.cboS1MaritalStatus.Size = New System.Drawing.Size(103, 21)
		Me.cboS1MaritalStatus.TabIndex = 31
		'
		'GroupBox2
		'
		Me.GroupBox2.Controls.Add(Me.Label179)
		Me.GroupBox2.Controls.Add(Me.cboS1EntitySignTitle)
		Me.GroupBox2.Controls.Add(Me.Label46)
		Me.GroupBox2.Controls.Add(Me.txtS1EntitySignName)
		Me.GroupBox2.Controls.Add(Me.Label45)
		Me.GroupBox2.Controls.Add(Me.Label44)
		Me.GroupBox2.Controls.Add(Me.cboS1EntityType)
		Me.GroupBox2.Controls.Add(Me.optS1EntityNo)
		Me.GroupBox2.Controls.Add(Me.optS1EntityYes)
		Me.GroupBox2.Controls.Add(Me.Label32)
		Me.GroupBox2.Location = New System.Drawing.Point(11, 348)
		Me.GroupBox2.Name = "GroupBox2"
		Me.GroupBox2.Size = New System.Drawing.Size(427, 136)
		Me.GroupBox2.TabIndex = 36
		Me.GroupBox2.TabStop = False
		'
		'Label179
		'
		Me.Label179.BackColor = System.Drawing.Color.PowderBlue
		Me.Label179.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.Label179.Location = New System.Drawing.Point(226, 15)
		Me.Label179.Name = "Label179"
		Me.Label179.Size = New System.Drawing.Size(195, 30)
		Me.Label179.TabIndex = 263
		Me.Label179.Text = "If seller is an entity, enter entity name in the Name1 box and continue."
		'
		'cboS1EntitySignTitle
		'
		Me.cboS1EntitySignTitle.AutoCompleteMode = System.Windows.Forms.AutoCompleteMode.Suggest
		Me.cboS1EntitySignTitle.AutoCompleteSource = System.Windows.Forms.AutoCompleteSource.ListItems
		Me.cboS1EntitySignTitle.BackColor = System.Drawing.SystemColors.Window
		Me.cboS1EntitySignTitle.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.cboS1EntitySignTitle.FormattingEnabled = True
		Me.cboS1EntitySignTitle.Location = New System.Drawing.Point(111, 107)
		Me.cboS1EntitySignTitle.Name = "cboS1EntitySignTitle"
		Me.cboS1EntitySignTitle.Size = New System.Drawing.Size(309, 21)
		Me.cboS1EntitySignTitle.TabIndex = 8
		'
		'Label46
		'
		Me.Label46.AutoSize = True
		Me.Label46.Location = New System.Drawing.Point(15, 109)
		Me.Label46.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
		Me.Label46.Name = "Label46"
		Me.Label46.Size = New System.Drawing.Size(88, 15)
		Me.Label46.TabIndex = 7
		Me.Label46.Text = "Signatory Title"
		'
		'txtS1EntitySignName
		'
		Me.txtS1EntitySignName.Font = New System.Drawing.Font("Courier New", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.txtS1EntitySignName.Location = New System.Drawing.Point(111, 79)
		Me.txtS1EntitySignName.Margin = New System.Windows.Forms.Padding(4)
		Me.txtS1EntitySignName.Name = "txtS1EntitySignName"
		Me.txtS1EntitySignName.Size = New System.Drawing.Size(309, 21)
		Me.txtS1EntitySignName.TabIndex = 6
		'
		'Label45
		'
		Me.Label45.AutoSize = True
		Me.Label45.Location = New System.Drawing.Point(6, 82)
		Me.Label45.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
		Me.Label45.Name = "Label45"
		Me.Label45.Size = New System.Drawing.Size(97, 15)
		Me.Label45.TabIndex = 5
		Me.Label45.Text = "Signatory Name"
		'
		'Label44
		'
		Me.Label44.AutoSize = True
		Me.Label44.BackColor = System.Drawing.Color.Transparent
		Me.Label44.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.Label44.Location = New System.Drawing.Point(68, 54)
		Me.Label44.Name = "Label44"
		Me.Label44.Size = New System.Drawing.Size(35, 13)
		Me.Label44.TabIndex = 3
		Me.Label44.Text = "Type"
		'
		'cboS1EntityType
		'
		Me.cboS1EntityType.AutoCompleteMode = System.Windows.Forms.AutoCompleteMode.Suggest
		Me.cboS1EntityType.AutoCompleteSource = System.Windows.Forms.AutoCompleteSource.ListItems
		Me.cboS1EntityType.BackColor = System.Drawing.SystemColors.Window
		Me.cboS1EntityType.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.cboS1EntityType.FormattingEnabled = True
		Me.cboS1EntityType.Location = New System.Drawing.Point(111, 51)
		Me.cboS1EntityType.Name = "cboS1EntityType"
		Me.cboS1EntityType.Size = New System.Drawing.Size(194, 21)
		Me.cboS1EntityType.TabIndex = 4
		'
		'optS1EntityNo
		'
		Me.optS1EntityNo.AutoSize = True
		Me.optS1EntityNo.Location = New System.Drawing.Point(184, 15)
		Me.optS1EntityNo.Name = "optS1EntityNo"
		Me.optS1EntityNo.Size = New System.Drawing.Size(40, 19)
		Me.optS1EntityNo.TabIndex = 2
		Me.optS1EntityNo.TabStop = True
		Me.optS1EntityNo.Text = "No"
		Me.optS1EntityNo.UseVisualStyleBackColor = True
		'
		'optS1EntityYes
		'
		Me.optS1EntityYes.AutoSize = True
		Me.optS1EntityYes.Location = New System.Drawing.Point(132, 15)
		Me.optS1EntityYes.Name = "optS1EntityYes"
		Me.optS1EntityYes.Size = New System.Drawing.Size(46, 19)
		Me.optS1EntityYes.TabIndex = 1
		Me.optS1EntityYes.TabStop = True
		Me.optS1EntityYes.Text = "Yes"
		Me.optS1EntityYes.UseVisualStyleBackColor = True
		'
		'Label32
		'
		Me.Label32.AutoSize = True
		Me.Label32.Location = New System.Drawing.Point(7, 17)
		Me.Label32.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
		Me.Label32.Name = "Label32"
		Me.Label32.Size = New System.Drawing.Size(111, 15)
		Me.Label32.TabIndex = 0
		Me.Label32.Text = "Is Seller an Entity?"
		'
		'Label28
		'
		Me.Label28.AutoSize = True
		Me.Label28.BackColor = System.Drawing.Color.Transparent
		Me.Label28.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.Label28.Location = New System.Drawing.Point(203, 241)
		Me.Label28.Name = "Label28"
		Me.Label28.Size = New System.Drawing.Size(77, 13)
		Me.Label28.TabIndex = 28
		Me.Label28.Text = "Tax ID Type"
		'
		'cboS1N2TaxIDType
		'
		Me.cboS1N2TaxIDType.AutoCompleteSource = System.Windows.Forms.AutoCompleteSource.ListItems
		Me.cboS1N2TaxIDType.BackColor = System.Drawing.SystemColors.Window
		Me.cboS1N2TaxIDType.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
		Me.cboS1N2TaxIDType.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.cboS1N2TaxIDType.FormattingEnabled = True
		Me.cboS1N2TaxIDType.Location = New System.Drawing.Point(286, 238)
		Me.cboS1N2TaxIDType.Name = "cboS1N2TaxIDType"
		Me.cboS1N2TaxIDType.Size = New System.Drawing.Size(87, 21)
		Me.cboS1N2TaxIDType.TabIndex = 29
		'
		'txtS1N2TaxID
		'
		Me.txtS1N2TaxID.Font = New System.Drawing.Font("Courier New", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.txtS1N2TaxID.Location = New System.Drawing.Point(93, 237)
		Me.txtS1N2TaxID.Margin = New System.Windows.Forms.Padding(4)
		Me.txtS1N2TaxID.MaxLength = 11
		Me.txtS1N2TaxID.Name = "txtS1N2TaxID"
		Me.txtS1N2TaxID.Size = New System.Drawing.Size(103, 21)
		Me.txtS1N2TaxID.TabIndex = 27
		'
		'Label29
		'
		Me.Label29.AutoSize = True
		Me.Label29.Location = New System.Drawing.Point(8, 240)
		Me.Label29.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
		Me.Label29.Name = "Label29"
		Me.Label29.Size = New System.Drawing.Size(85, 15)
		Me.Label29.TabIndex = 26
		Me.Label29.Text = "Name2 Tax ID"
		'
		'Label26
		'
		Me.Label26.AutoSize = True
		Me.Label26.BackColor = System.Drawing.Color.Transparent
		Me.Label26.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.Label26.Location = New System.Drawing.Point(203, 214)
		Me.Label26.Name = "Label26"
		Me.Label26.Size = New System.Drawing.Size(77, 13)
		Me.Label26.TabIndex = 24
		Me.Label26.Text = "Tax ID Type"
		'
		'cboSeller1TaxIDType
		'
		Me.cboSeller1TaxIDType.AutoCompleteSource = System.Windows.Forms.AutoCompleteSource.ListItems
		Me.cboSeller1TaxIDType.BackColor = System.Drawing.SystemColors.Window
		Me.cboSeller1TaxIDType.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
		Me.cboSeller1TaxIDType.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.cboSeller1TaxIDType.FormattingEnabled = True
		Me.cboSeller1TaxIDType.Location = New System.Drawing.Point(286, 211)
		Me.cboSeller1TaxIDType.Name = "cboSeller1TaxIDType"
		Me.cboSeller1TaxIDType.Size = New System.Drawing.Size(87, 21)
		Me.cboSeller1TaxIDType.TabIndex = 25
		'
		'Label24
		'
		Me.Label24.AutoSize = True
		Me.Label24.Location = New System.Drawing.Point(8, 105)
		Me.Label24.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
		Me.Label24.Name = "Label24"
		Me.Label24.Size = New System.Drawing.Size(62, 15)
		Me.Label24.TabIndex = 6
		Me.Label24.Text = "Address2"
		'
		'Label23
		'
		Me.Label23.AutoSize = True
		Me.Label23.Location = New System.Drawing.Point(23, 50)
		Me.Label23.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
		Me.Label23.Name = "Label23"
		Me.Label23.Size = New System.Drawing.Size(47, 15)
		Me.Label23.TabIndex = 2
		Me.Label23.Text = "Name2"
		'
		'txtSeller1Email
		'
		Me.txtSeller1Email.Font = New System.Drawing.Font("Courier New", 9.0!)
		Me.txtSeller1Email.Location = New System.Drawing.Point(78, 183)
		Me.txtSeller1Email.Name = "txtSeller1Email"
		Me.txtSeller1Email.Size = New System.Drawing.Size(322, 21)
		Me.txtSeller1Email.TabIndex = 21
		'
		'Label22
		'
		Me.Label22.AutoSize = True
		Me.Label22.Location = New System.Drawing.Point(32, 186)
		Me.Label22.Name = "Label22"
	End Sub
End Class
