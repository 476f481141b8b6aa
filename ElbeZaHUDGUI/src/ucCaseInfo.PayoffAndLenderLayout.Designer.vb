Partial Class ucCaseInfo
    Inherits System.Windows.Forms.UserControl

    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponentPart5()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(ucCaseInfo))
        Dim Appearance1 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim Appearance2 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim Appearance3 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim Appearance4 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        '
        'GroupBox9
        '
        Me.GroupBox9.Padding = New System.Windows.Forms.Padding(4)
        Me.GroupBox9.Size = New System.Drawing.Size(504, 450)
        Me.GroupBox9.TabIndex = 1
        Me.GroupBox9.TabStop = False
        Me.GroupBox9.Text = "2nd Mortgage Company"
        '
        'Label104
        '
        Me.Label104.AutoSize = True
        Me.Label104.Location = New System.Drawing.Point(353, 169)
        Me.Label104.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label104.Name = "Label104"
        Me.Label104.Size = New System.Drawing.Size(28, 15)
        Me.Label104.TabIndex = 18
        Me.Label104.Text = "Cell"
        '
        'Label105
        '
        Me.Label105.AutoSize = True
        Me.Label105.Location = New System.Drawing.Point(206, 169)
        Me.Label105.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label105.Name = "Label105"
        Me.Label105.Size = New System.Drawing.Size(27, 15)
        Me.Label105.TabIndex = 16
        Me.Label105.Text = "Fax"
        '
        'Label349
        '
        Me.Label349.AutoSize = True
        Me.Label349.Location = New System.Drawing.Point(38, 169)
        Me.Label349.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label349.Name = "Label349"
        Me.Label349.Size = New System.Drawing.Size(43, 15)
        Me.Label349.TabIndex = 14
        Me.Label349.Text = "Phone"
        '
        'txtMort2Cell
        '
        Me.txtMort2Cell.Font = New System.Drawing.Font("Courier New", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtMort2Cell.Location = New System.Drawing.Point(384, 166)
        Me.txtMort2Cell.Margin = New System.Windows.Forms.Padding(4)
        Me.txtMort2Cell.MaxLength = 20
        Me.txtMort2Cell.Name = "txtMort2Cell"
        Me.txtMort2Cell.Size = New System.Drawing.Size(111, 21)
        Me.txtMort2Cell.TabIndex = 19
        '
        'txtMort2Fax
        '
        Me.txtMort2Fax.Font = New System.Drawing.Font("Courier New", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtMort2Fax.Location = New System.Drawing.Point(237, 166)
        Me.txtMort2Fax.Margin = New System.Windows.Forms.Padding(4)
        Me.txtMort2Fax.MaxLength = 20
        Me.txtMort2Fax.Name = "txtMort2Fax"
        Me.txtMort2Fax.Size = New System.Drawing.Size(111, 21)
        Me.txtMort2Fax.TabIndex = 17
        '
        'txtMort2Phone
        '
        Me.txtMort2Phone.Font = New System.Drawing.Font("Courier New", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtMort2Phone.Location = New System.Drawing.Point(88, 166)
        Me.txtMort2Phone.Margin = New System.Windows.Forms.Padding(4)
        Me.txtMort2Phone.MaxLength = 20
        Me.txtMort2Phone.Name = "txtMort2Phone"
        Me.txtMort2Phone.Size = New System.Drawing.Size(111, 21)
        Me.txtMort2Phone.TabIndex = 15
        '
        'btnPay2List
        '
        Me.btnPay2List.Image = CType(resources.GetObject("btnPay2List.Image"), System.Drawing.Image)
        Me.btnPay2List.Location = New System.Drawing.Point(461, 20)
        Me.btnPay2List.Margin = New System.Windows.Forms.Padding(4)
        Me.btnPay2List.Name = "btnPay2List"
        Me.btnPay2List.Size = New System.Drawing.Size(34, 24)
        Me.btnPay2List.TabIndex = 31
        Me.btnPay2List.TabStop = False
        Me.btnPay2List.UseVisualStyleBackColor = True
        '
        'grpMortPayoff2
        '
        Me.grpMortPayoff2.Location = New System.Drawing.Point(17, 251)
        Me.grpMortPayoff2.Name = "grpMortPayoff2"
        Me.grpMortPayoff2.Size = New System.Drawing.Size(478, 192)
        Me.grpMortPayoff2.TabIndex = 30
        Me.grpMortPayoff2.TabStop = False
        Me.grpMortPayoff2.Text = "Payoff Calculation (Enter values in HUD Line 505)"
        '
        'Label98
        '
        Me.Label98.AutoSize = True
        Me.Label98.Location = New System.Drawing.Point(243, 227)
        Me.Label98.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label98.Name = "Label98"
        Me.Label98.Size = New System.Drawing.Size(51, 15)
        Me.Label98.TabIndex = 24
        Me.Label98.Text = "Amount"
        '
        'uceMort2Act1Amt
        '
        Appearance1.FontData.BoldAsString = "False"
        Appearance1.FontData.Name = "Courier New"
        Me.uceMort2Act1Amt.Appearance = Appearance1
        Me.uceMort2Act1Amt.Font = New System.Drawing.Font("Courier New", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.uceMort2Act1Amt.FormatString = "#,##0.00;-#,##0.00"
        Me.uceMort2Act1Amt.Location = New System.Drawing.Point(298, 222)
        Me.uceMort2Act1Amt.MaskInput = "-nnn,nnn,nnn.nn"
        Me.uceMort2Act1Amt.Name = "uceMort2Act1Amt"
        Me.uceMort2Act1Amt.PromptChar = Global.Microsoft.VisualBasic.ChrW(32)
        Me.uceMort2Act1Amt.Size = New System.Drawing.Size(112, 23)
        Me.uceMort2Act1Amt.TabIndex = 25
        Me.uceMort2Act1Amt.TabNavigation = Infragistics.Win.UltraWinMaskedEdit.MaskedEditTabNavigation.NextControl
        '
        'txtMort2Act1Num
        '
        Me.txtMort2Act1Num.Font = New System.Drawing.Font("Courier New", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtMort2Act1Num.Location = New System.Drawing.Point(88, 224)
        Me.txtMort2Act1Num.Margin = New System.Windows.Forms.Padding(4)
        Me.txtMort2Act1Num.Name = "txtMort2Act1Num"
        Me.txtMort2Act1Num.Size = New System.Drawing.Size(151, 21)
        Me.txtMort2Act1Num.TabIndex = 23
        '
        'Label101
        '
        Me.Label101.AutoSize = True
        Me.Label101.Location = New System.Drawing.Point(21, 227)
        Me.Label101.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label101.Name = "Label101"
        Me.Label101.Size = New System.Drawing.Size(64, 15)
        Me.Label101.TabIndex = 22
        Me.Label101.Text = "Account #"
        '
        'Label102
        '
        Me.Label102.AutoSize = True
        Me.Label102.Location = New System.Drawing.Point(23, 113)
        Me.Label102.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label102.Name = "Label102"
        Me.Label102.Size = New System.Drawing.Size(62, 15)
        Me.Label102.TabIndex = 6
        Me.Label102.Text = "Address2"
        '
        'txtMort2Email
        '
        Me.txtMort2Email.Font = New System.Drawing.Font("Courier New", 9.0!)
        Me.txtMort2Email.Location = New System.Drawing.Point(88, 194)
        Me.txtMort2Email.Name = "txtMort2Email"
        Me.txtMort2Email.Size = New System.Drawing.Size(322, 21)
        Me.txtMort2Email.TabIndex = 21
        '
        'Label103
        '
        Me.Label103.AutoSize = True
        Me.Label103.Location = New System.Drawing.Point(47, 197)
        Me.Label103.Name = "Label103"
        Me.Label103.Size = New System.Drawing.Size(38, 15)
        Me.Label103.TabIndex = 20
        Me.Label103.Text = "Email"
        '
        'txtMort2Zip
        '
        Me.txtMort2Zip.Font = New System.Drawing.Font("Courier New", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtMort2Zip.Location = New System.Drawing.Point(366, 139)
        Me.txtMort2Zip.Margin = New System.Windows.Forms.Padding(4)
        Me.txtMort2Zip.Name = "txtMort2Zip"
        Me.txtMort2Zip.Size = New System.Drawing.Size(82, 21)
        Me.txtMort2Zip.TabIndex = 13
        '
        'Label106
        '
        Me.Label106.AutoSize = True
        Me.Label106.Location = New System.Drawing.Point(334, 142)
        Me.Label106.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label106.Name = "Label106"
        Me.Label106.Size = New System.Drawing.Size(24, 15)
        Me.Label106.TabIndex = 12
        Me.Label106.Text = "Zip"
        '
        'txtMort2State
        '
        Me.txtMort2State.CharacterCasing = System.Windows.Forms.CharacterCasing.Upper
        Me.txtMort2State.Font = New System.Drawing.Font("Courier New", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtMort2State.Location = New System.Drawing.Point(292, 139)
        Me.txtMort2State.Margin = New System.Windows.Forms.Padding(4)
        Me.txtMort2State.MaxLength = 2
        Me.txtMort2State.Name = "txtMort2State"
        Me.txtMort2State.Size = New System.Drawing.Size(34, 21)
        Me.txtMort2State.TabIndex = 11
        '
        'Label107
        '
        Me.Label107.AutoSize = True
        Me.Label107.Location = New System.Drawing.Point(247, 142)
        Me.Label107.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label107.Name = "Label107"
        Me.Label107.Size = New System.Drawing.Size(37, 15)
        Me.Label107.TabIndex = 10
        Me.Label107.Text = "State"
        '
        'txtMort2City
        '
        Me.txtMort2City.Font = New System.Drawing.Font("Courier New", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtMort2City.Location = New System.Drawing.Point(88, 139)
        Me.txtMort2City.Margin = New System.Windows.Forms.Padding(4)
        Me.txtMort2City.Name = "txtMort2City"
        Me.txtMort2City.Size = New System.Drawing.Size(151, 21)
        Me.txtMort2City.TabIndex = 9
        '
        'Label108
        '
        Me.Label108.AutoSize = True
        Me.Label108.Location = New System.Drawing.Point(57, 142)
        Me.Label108.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label108.Name = "Label108"
        Me.Label108.Size = New System.Drawing.Size(28, 15)
        Me.Label108.TabIndex = 8
        Me.Label108.Text = "City"
        '
        'txtMort2Add2
        '
        Me.txtMort2Add2.Font = New System.Drawing.Font("Courier New", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtMort2Add2.Location = New System.Drawing.Point(88, 110)
        Me.txtMort2Add2.Margin = New System.Windows.Forms.Padding(4)
        Me.txtMort2Add2.Name = "txtMort2Add2"
        Me.txtMort2Add2.Size = New System.Drawing.Size(360, 21)
        Me.txtMort2Add2.TabIndex = 7
        '
        'txtMort2Add1
        '
        Me.txtMort2Add1.Font = New System.Drawing.Font("Courier New", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtMort2Add1.Location = New System.Drawing.Point(88, 79)
        Me.txtMort2Add1.Margin = New System.Windows.Forms.Padding(4)
        Me.txtMort2Add1.Name = "txtMort2Add1"
        Me.txtMort2Add1.Size = New System.Drawing.Size(360, 21)
        Me.txtMort2Add1.TabIndex = 5
        '
        'Label109
        '
        Me.Label109.AutoSize = True
        Me.Label109.Location = New System.Drawing.Point(24, 82)
        Me.Label109.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label109.Name = "Label109"
        Me.Label109.Size = New System.Drawing.Size(62, 15)
        Me.Label109.TabIndex = 4
        Me.Label109.Text = "Address1"
        '
        'txtMort2ContactName
        '
        Me.txtMort2ContactName.Font = New System.Drawing.Font("Courier New", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtMort2ContactName.Location = New System.Drawing.Point(88, 22)
        Me.txtMort2ContactName.Margin = New System.Windows.Forms.Padding(4)
        Me.txtMort2ContactName.Name = "txtMort2ContactName"
        Me.txtMort2ContactName.Size = New System.Drawing.Size(360, 21)
        Me.txtMort2ContactName.TabIndex = 1
        '
        'Label306
        '
        Me.Label306.AutoSize = True
        Me.Label306.Location = New System.Drawing.Point(0, 25)
        Me.Label306.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label306.Name = "Label306"
        Me.Label306.Size = New System.Drawing.Size(87, 15)
        Me.Label306.TabIndex = 0
        Me.Label306.Text = "Contact Name"
        '
        'txtMort2Name
        '
        Me.txtMort2Name.Font = New System.Drawing.Font("Courier New", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtMort2Name.Location = New System.Drawing.Point(88, 50)
        Me.txtMort2Name.Margin = New System.Windows.Forms.Padding(4)
        Me.txtMort2Name.Name = "txtMort2Name"
        Me.txtMort2Name.Size = New System.Drawing.Size(360, 21)
        Me.txtMort2Name.TabIndex = 3
        '
        'Label110
        '
        Me.Label110.AutoSize = True
        Me.Label110.Location = New System.Drawing.Point(53, 53)
        Me.Label110.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label110.Name = "Label110"
        Me.Label110.Size = New System.Drawing.Size(32, 15)
        Me.Label110.TabIndex = 2
        Me.Label110.Text = "Firm"
        '
        'GroupBox7
        '
        Me.GroupBox7.Controls.Add(Me.Label85)
        Me.GroupBox7.Controls.Add(Me.Label86)
        Me.GroupBox7.Controls.Add(Me.Label337)
        Me.GroupBox7.Controls.Add(Me.txtMort1Cell)
        Me.GroupBox7.Controls.Add(Me.txtMort1Fax)
        Me.GroupBox7.Controls.Add(Me.txtMort1Phone)
        Me.GroupBox7.Controls.Add(Me.btnPay1List)
        Me.GroupBox7.Controls.Add(Me.grpMortPayoff1)
        Me.GroupBox7.Controls.Add(Me.Label83)
        Me.GroupBox7.Controls.Add(Me.uceMort1Act1Amt)
        Me.GroupBox7.Controls.Add(Me.txtMort1Act1Num)
        Me.GroupBox7.Controls.Add(Me.Label81)
        Me.GroupBox7.Controls.Add(Me.Label82)
        Me.GroupBox7.Controls.Add(Me.txtMort1Email)
        Me.GroupBox7.Controls.Add(Me.Label84)
        Me.GroupBox7.Controls.Add(Me.txtMort1Zip)
        Me.GroupBox7.Controls.Add(Me.Label87)
        Me.GroupBox7.Controls.Add(Me.txtMort1State)
        Me.GroupBox7.Controls.Add(Me.Label88)
        Me.GroupBox7.Controls.Add(Me.txtMort1City)
        Me.GroupBox7.Controls.Add(Me.Label89)
        Me.GroupBox7.Controls.Add(Me.txtMort1Add2)
        Me.GroupBox7.Controls.Add(Me.txtMort1Add1)
        Me.GroupBox7.Controls.Add(Me.Label90)
        Me.GroupBox7.Controls.Add(Me.txtMort1ContactName)
        Me.GroupBox7.Controls.Add(Me.Label305)
        Me.GroupBox7.Controls.Add(Me.txtMort1Name)
        Me.GroupBox7.Controls.Add(Me.Label91)
        Me.GroupBox7.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.GroupBox7.Location = New System.Drawing.Point(7, 2)
        Me.GroupBox7.Margin = New System.Windows.Forms.Padding(4)
        Me.GroupBox7.Name = "GroupBox7"
        Me.GroupBox7.Padding = New System.Windows.Forms.Padding(4)
        Me.GroupBox7.Size = New System.Drawing.Size(504, 442)
        Me.GroupBox7.TabIndex = 0
        Me.GroupBox7.TabStop = False
        Me.GroupBox7.Text = "1st Mortgage Company"
        '
        'Label85
        '
        Me.Label85.AutoSize = True
        Me.Label85.Location = New System.Drawing.Point(353, 164)
        Me.Label85.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label85.Name = "Label85"
        Me.Label85.Size = New System.Drawing.Size(28, 15)
        Me.Label85.TabIndex = 18
        Me.Label85.Text = "Cell"
        '
        'Label86
        '
        Me.Label86.AutoSize = True
        Me.Label86.Location = New System.Drawing.Point(206, 164)
        Me.Label86.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label86.Name = "Label86"
        Me.Label86.Size = New System.Drawing.Size(27, 15)
        Me.Label86.TabIndex = 16
        Me.Label86.Text = "Fax"
        '
        'Label337
        '
        Me.Label337.AutoSize = True
        Me.Label337.Location = New System.Drawing.Point(38, 164)
        Me.Label337.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label337.Name = "Label337"
        Me.Label337.Size = New System.Drawing.Size(43, 15)
        Me.Label337.TabIndex = 14
        Me.Label337.Text = "Phone"
        '
        'txtMort1Cell
        '
        Me.txtMort1Cell.Font = New System.Drawing.Font("Courier New", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtMort1Cell.Location = New System.Drawing.Point(384, 161)
        Me.txtMort1Cell.Margin = New System.Windows.Forms.Padding(4)
        Me.txtMort1Cell.MaxLength = 20
        Me.txtMort1Cell.Name = "txtMort1Cell"
        Me.txtMort1Cell.Size = New System.Drawing.Size(111, 21)
        Me.txtMort1Cell.TabIndex = 19
        '
        'txtMort1Fax
        '
        Me.txtMort1Fax.Font = New System.Drawing.Font("Courier New", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtMort1Fax.Location = New System.Drawing.Point(237, 161)
        Me.txtMort1Fax.Margin = New System.Windows.Forms.Padding(4)
        Me.txtMort1Fax.MaxLength = 20
        Me.txtMort1Fax.Name = "txtMort1Fax"
        Me.txtMort1Fax.Size = New System.Drawing.Size(111, 21)
        Me.txtMort1Fax.TabIndex = 17
        '
        'txtMort1Phone
        '
        Me.txtMort1Phone.Font = New System.Drawing.Font("Courier New", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtMort1Phone.Location = New System.Drawing.Point(88, 161)
        Me.txtMort1Phone.Margin = New System.Windows.Forms.Padding(4)
        Me.txtMort1Phone.MaxLength = 20
        Me.txtMort1Phone.Name = "txtMort1Phone"
        Me.txtMort1Phone.Size = New System.Drawing.Size(111, 21)
        Me.txtMort1Phone.TabIndex = 15
        '
        'btnPay1List
        '
        Me.btnPay1List.Image = CType(resources.GetObject("btnPay1List.Image"), System.Drawing.Image)
        Me.btnPay1List.Location = New System.Drawing.Point(461, 17)
        Me.btnPay1List.Margin = New System.Windows.Forms.Padding(4)
        Me.btnPay1List.Name = "btnPay1List"
        Me.btnPay1List.Size = New System.Drawing.Size(34, 24)
        Me.btnPay1List.TabIndex = 31
        Me.btnPay1List.TabStop = False
        Me.btnPay1List.UseVisualStyleBackColor = True
        '
        'grpMortPayoff1
        '
        Me.grpMortPayoff1.Location = New System.Drawing.Point(17, 241)
        Me.grpMortPayoff1.Name = "grpMortPayoff1"
        Me.grpMortPayoff1.Size = New System.Drawing.Size(478, 192)
        Me.grpMortPayoff1.TabIndex = 30
        Me.grpMortPayoff1.TabStop = False
        Me.grpMortPayoff1.Text = "Payoff Calculation (Enter values in HUD Line 504)"
        '
        'Label83
        '
        Me.Label83.AutoSize = True
        Me.Label83.Location = New System.Drawing.Point(243, 221)
        Me.Label83.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label83.Name = "Label83"
        Me.Label83.Size = New System.Drawing.Size(51, 15)
        Me.Label83.TabIndex = 24
        Me.Label83.Text = "Amount"
        '
        'uceMort1Act1Amt
        '
        Appearance2.FontData.BoldAsString = "False"
        Appearance2.FontData.Name = "Courier New"
        Me.uceMort1Act1Amt.Appearance = Appearance2
        Me.uceMort1Act1Amt.Font = New System.Drawing.Font("Courier New", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.uceMort1Act1Amt.FormatString = "#,##0.00;-#,##0.00"
        Me.uceMort1Act1Amt.Location = New System.Drawing.Point(298, 216)
        Me.uceMort1Act1Amt.MaskInput = "-nnn,nnn,nnn.nn"
        Me.uceMort1Act1Amt.Name = "uceMort1Act1Amt"
        Me.uceMort1Act1Amt.PromptChar = Global.Microsoft.VisualBasic.ChrW(32)
        Me.uceMort1Act1Amt.Size = New System.Drawing.Size(112, 23)
        Me.uceMort1Act1Amt.TabIndex = 25
        Me.uceMort1Act1Amt.TabNavigation = Infragistics.Win.UltraWinMaskedEdit.MaskedEditTabNavigation.NextControl
        '
        'txtMort1Act1Num
        '
        Me.txtMort1Act1Num.Font = New System.Drawing.Font("Courier New", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtMort1Act1Num.Location = New System.Drawing.Point(88, 218)
        Me.txtMort1Act1Num.Margin = New System.Windows.Forms.Padding(4)
        Me.txtMort1Act1Num.Name = "txtMort1Act1Num"
        Me.txtMort1Act1Num.Size = New System.Drawing.Size(151, 21)
        Me.txtMort1Act1Num.TabIndex = 23
        '
        'Label81
        '
        Me.Label81.AutoSize = True
        Me.Label81.Location = New System.Drawing.Point(14, 221)
        Me.Label81.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label81.Name = "Label81"
        Me.Label81.Size = New System.Drawing.Size(64, 15)
        Me.Label81.TabIndex = 22
        Me.Label81.Text = "Account #"
        '
        'Label82
        '
        Me.Label82.AutoSize = True
        Me.Label82.Location = New System.Drawing.Point(23, 108)
        Me.Label82.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label82.Name = "Label82"
        Me.Label82.Size = New System.Drawing.Size(62, 15)
        Me.Label82.TabIndex = 6
        Me.Label82.Text = "Address2"
        '
        'txtMort1Email
        '
        Me.txtMort1Email.Font = New System.Drawing.Font("Courier New", 9.0!)
        Me.txtMort1Email.Location = New System.Drawing.Point(88, 189)
        Me.txtMort1Email.Name = "txtMort1Email"
        Me.txtMort1Email.Size = New System.Drawing.Size(322, 21)
        Me.txtMort1Email.TabIndex = 21
        '
        'Label84
        '
        Me.Label84.AutoSize = True
        Me.Label84.Location = New System.Drawing.Point(47, 192)
        Me.Label84.Name = "Label84"
        Me.Label84.Size = New System.Drawing.Size(38, 15)
        Me.Label84.TabIndex = 20
        Me.Label84.Text = "Email"
        '
        'txtMort1Zip
        '
        Me.txtMort1Zip.Font = New System.Drawing.Font("Courier New", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtMort1Zip.Location = New System.Drawing.Point(366, 134)
        Me.txtMort1Zip.Margin = New System.Windows.Forms.Padding(4)
        Me.txtMort1Zip.Name = "txtMort1Zip"
        Me.txtMort1Zip.Size = New System.Drawing.Size(82, 21)
        Me.txtMort1Zip.TabIndex = 13
        '
        'Label87
        '
        Me.Label87.AutoSize = True
        Me.Label87.Location = New System.Drawing.Point(334, 137)
        Me.Label87.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label87.Name = "Label87"
        Me.Label87.Size = New System.Drawing.Size(24, 15)
        Me.Label87.TabIndex = 12
        Me.Label87.Text = "Zip"
        '
        'txtMort1State
        '
        Me.txtMort1State.CharacterCasing = System.Windows.Forms.CharacterCasing.Upper
        Me.txtMort1State.Font = New System.Drawing.Font("Courier New", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtMort1State.Location = New System.Drawing.Point(292, 134)
        Me.txtMort1State.Margin = New System.Windows.Forms.Padding(4)
        Me.txtMort1State.MaxLength = 2
        Me.txtMort1State.Name = "txtMort1State"
        Me.txtMort1State.Size = New System.Drawing.Size(34, 21)
        Me.txtMort1State.TabIndex = 11
        '
        'Label88
        '
        Me.Label88.AutoSize = True
        Me.Label88.Location = New System.Drawing.Point(247, 137)
        Me.Label88.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label88.Name = "Label88"
        Me.Label88.Size = New System.Drawing.Size(37, 15)
        Me.Label88.TabIndex = 10
        Me.Label88.Text = "State"
        '
        'txtMort1City
        '
        Me.txtMort1City.Font = New System.Drawing.Font("Courier New", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtMort1City.Location = New System.Drawing.Point(88, 134)
        Me.txtMort1City.Margin = New System.Windows.Forms.Padding(4)
        Me.txtMort1City.Name = "txtMort1City"
        Me.txtMort1City.Size = New System.Drawing.Size(151, 21)
        Me.txtMort1City.TabIndex = 9
        '
        'Label89
        '
        Me.Label89.AutoSize = True
        Me.Label89.Location = New System.Drawing.Point(57, 137)
        Me.Label89.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label89.Name = "Label89"
        Me.Label89.Size = New System.Drawing.Size(28, 15)
        Me.Label89.TabIndex = 8
        Me.Label89.Text = "City"
        '
        'txtMort1Add2
        '
        Me.txtMort1Add2.Font = New System.Drawing.Font("Courier New", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtMort1Add2.Location = New System.Drawing.Point(88, 105)
        Me.txtMort1Add2.Margin = New System.Windows.Forms.Padding(4)
        Me.txtMort1Add2.Name = "txtMort1Add2"
        Me.txtMort1Add2.Size = New System.Drawing.Size(360, 21)
        Me.txtMort1Add2.TabIndex = 7
        '
        'txtMort1Add1
        '
        Me.txtMort1Add1.Font = New System.Drawing.Font("Courier New", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtMort1Add1.Location = New System.Drawing.Point(88, 76)
        Me.txtMort1Add1.Margin = New System.Windows.Forms.Padding(4)
        Me.txtMort1Add1.Name = "txtMort1Add1"
        Me.txtMort1Add1.Size = New System.Drawing.Size(360, 21)
        Me.txtMort1Add1.TabIndex = 5
        '
        'Label90
        '
        Me.Label90.AutoSize = True
        Me.Label90.Location = New System.Drawing.Point(23, 78)
        Me.Label90.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label90.Name = "Label90"
        Me.Label90.Size = New System.Drawing.Size(62, 15)
        Me.Label90.TabIndex = 4
        Me.Label90.Text = "Address1"
        '
        'txtMort1ContactName
        '
        Me.txtMort1ContactName.Font = New System.Drawing.Font("Courier New", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtMort1ContactName.Location = New System.Drawing.Point(88, 19)
        Me.txtMort1ContactName.Margin = New System.Windows.Forms.Padding(4)
        Me.txtMort1ContactName.Name = "txtMort1ContactName"
        Me.txtMort1ContactName.Size = New System.Drawing.Size(360, 21)
        Me.txtMort1ContactName.TabIndex = 1
        '
        'Label305
        '
        Me.Label305.AutoSize = True
        Me.Label305.Location = New System.Drawing.Point(-1, 22)
        Me.Label305.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label305.Name = "Label305"
        Me.Label305.Size = New System.Drawing.Size(87, 15)
        Me.Label305.TabIndex = 0
        Me.Label305.Text = "Contact Name"
        '
        'txtMort1Name
        '
        Me.txtMort1Name.Font = New System.Drawing.Font("Courier New", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtMort1Name.Location = New System.Drawing.Point(88, 47)
        Me.txtMort1Name.Margin = New System.Windows.Forms.Padding(4)
        Me.txtMort1Name.Name = "txtMort1Name"
        Me.txtMort1Name.Size = New System.Drawing.Size(360, 21)
        Me.txtMort1Name.TabIndex = 3
        '
        'Label91
        '
        Me.Label91.AutoSize = True
        Me.Label91.Location = New System.Drawing.Point(53, 50)
        Me.Label91.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label91.Name = "Label91"
        Me.Label91.Size = New System.Drawing.Size(32, 15)
        Me.Label91.TabIndex = 2
        Me.Label91.Text = "Firm"
        '
        'tbLender_
        '
        Me.tbLender_.AutoScroll = True
        Me.tbLender_.Controls.Add(Me.txtLenderNotes)
        Me.tbLender_.Controls.Add(Me.Label298)
        Me.tbLender_.Controls.Add(Me.GroupBox13)
        Me.tbLender_.Controls.Add(Me.GroupBox12)
        Me.tbLender_.Location = New System.Drawing.Point(4, 40)
        Me.tbLender_.Name = "tbLender_"
        Me.tbLender_.Padding = New System.Windows.Forms.Padding(3)
        Me.tbLender_.Size = New System.Drawing.Size(692, 782)
        Me.tbLender_.TabIndex = 5
        Me.tbLender_.Text = "Lender"
        Me.tbLender_.UseVisualStyleBackColor = True
        '
        'txtLenderNotes
        '
        Me.txtLenderNotes.Font = New System.Drawing.Font("Courier New", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtLenderNotes.Location = New System.Drawing.Point(6, 1146)
        Me.txtLenderNotes.Multiline = True
        Me.txtLenderNotes.Name = "txtLenderNotes"
        Me.txtLenderNotes.ScrollBars = System.Windows.Forms.ScrollBars.Vertical
        Me.txtLenderNotes.Size = New System.Drawing.Size(663, 78)
        Me.txtLenderNotes.TabIndex = 3
        '
        'Label298
        '
        Me.Label298.AutoSize = True
        Me.Label298.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label298.Location = New System.Drawing.Point(7, 1127)
        Me.Label298.Name = "Label298"
        Me.Label298.Size = New System.Drawing.Size(46, 15)
        Me.Label298.TabIndex = 2
        Me.Label298.Text = "Notes :"
        '
        'GroupBox13
        '
        Me.GroupBox13.Controls.Add(Me.Label145)
        Me.GroupBox13.Controls.Add(Me.Label146)
        Me.GroupBox13.Controls.Add(Me.Label340)
        Me.GroupBox13.Controls.Add(Me.txtL2Cell)
        Me.GroupBox13.Controls.Add(Me.txtL2Fax)
        Me.GroupBox13.Controls.Add(Me.txtL2Phone)
        Me.GroupBox13.Controls.Add(Me.Label135)
        Me.GroupBox13.Controls.Add(Me.uceL2MonthPayment)
        Me.GroupBox13.Controls.Add(Me.Label136)
        Me.GroupBox13.Controls.Add(Me.Label137)
        Me.GroupBox13.Controls.Add(Me.uceL2MortAmt)
        Me.GroupBox13.Controls.Add(Me.Label138)
        Me.GroupBox13.Controls.Add(Me.numL2MortYears)
        Me.GroupBox13.Controls.Add(Me.Label139)
        Me.GroupBox13.Controls.Add(Me.numL2MortIntRate)
        Me.GroupBox13.Controls.Add(Me.Label140)
        Me.GroupBox13.Controls.Add(Me.txtL2LoanNum)
        Me.GroupBox13.Controls.Add(Me.txtL2Phrase)
        Me.GroupBox13.Controls.Add(Me.Label141)
        Me.GroupBox13.Controls.Add(Me.Label142)
        Me.GroupBox13.Controls.Add(Me.Label143)
        Me.GroupBox13.Controls.Add(Me.txtL2Email)
        Me.GroupBox13.Controls.Add(Me.Label144)
        Me.GroupBox13.Controls.Add(Me.btnLener2List)
        Me.GroupBox13.Controls.Add(Me.TxtL2Zip)
        Me.GroupBox13.Controls.Add(Me.Label147)
        Me.GroupBox13.Controls.Add(Me.TxtL2State)
        Me.GroupBox13.Controls.Add(Me.Label148)
        Me.GroupBox13.Controls.Add(Me.TxtL2City)
        Me.GroupBox13.Controls.Add(Me.Label149)
        Me.GroupBox13.Controls.Add(Me.TxtL2Add2)
        Me.GroupBox13.Controls.Add(Me.TxtL2Add1)
        Me.GroupBox13.Controls.Add(Me.Label150)
        Me.GroupBox13.Controls.Add(Me.TxtL2Firm)
        Me.GroupBox13.Controls.Add(Me.TxtL2Name)
        Me.GroupBox13.Controls.Add(Me.Label151)
        Me.GroupBox13.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.GroupBox13.Location = New System.Drawing.Point(7, 679)
        Me.GroupBox13.Margin = New System.Windows.Forms.Padding(4)
        Me.GroupBox13.Name = "GroupBox13"
        Me.GroupBox13.Padding = New System.Windows.Forms.Padding(4)
        Me.GroupBox13.Size = New System.Drawing.Size(512, 445)
        Me.GroupBox13.TabIndex = 2
        Me.GroupBox13.TabStop = False
        Me.GroupBox13.Text = "Lender2"
        '
        'Label145
        '
        Me.Label145.AutoSize = True
        Me.Label145.Location = New System.Drawing.Point(358, 164)
        Me.Label145.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label145.Name = "Label145"
        Me.Label145.Size = New System.Drawing.Size(28, 15)
        Me.Label145.TabIndex = 18
        Me.Label145.Text = "Cell"
        '
        'Label146
        '
        Me.Label146.AutoSize = True
        Me.Label146.Location = New System.Drawing.Point(211, 164)
        Me.Label146.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label146.Name = "Label146"
        Me.Label146.Size = New System.Drawing.Size(27, 15)
        Me.Label146.TabIndex = 16
        Me.Label146.Text = "Fax"
        '
        'Label340
        '
        Me.Label340.AutoSize = True
        Me.Label340.Location = New System.Drawing.Point(43, 164)
        Me.Label340.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label340.Name = "Label340"
        Me.Label340.Size = New System.Drawing.Size(43, 15)
        Me.Label340.TabIndex = 14
        Me.Label340.Text = "Phone"
        '
        'txtL2Cell
        '
        Me.txtL2Cell.Font = New System.Drawing.Font("Courier New", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtL2Cell.Location = New System.Drawing.Point(389, 161)
        Me.txtL2Cell.Margin = New System.Windows.Forms.Padding(4)
        Me.txtL2Cell.MaxLength = 20
        Me.txtL2Cell.Name = "txtL2Cell"
        Me.txtL2Cell.Size = New System.Drawing.Size(111, 21)
        Me.txtL2Cell.TabIndex = 19
        '
        'txtL2Fax
        '
        Me.txtL2Fax.Font = New System.Drawing.Font("Courier New", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtL2Fax.Location = New System.Drawing.Point(242, 161)
        Me.txtL2Fax.Margin = New System.Windows.Forms.Padding(4)
        Me.txtL2Fax.MaxLength = 20
        Me.txtL2Fax.Name = "txtL2Fax"
        Me.txtL2Fax.Size = New System.Drawing.Size(111, 21)
        Me.txtL2Fax.TabIndex = 17
        '
        'txtL2Phone
        '
        Me.txtL2Phone.Font = New System.Drawing.Font("Courier New", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtL2Phone.Location = New System.Drawing.Point(93, 161)
        Me.txtL2Phone.Margin = New System.Windows.Forms.Padding(4)
        Me.txtL2Phone.MaxLength = 20
        Me.txtL2Phone.Name = "txtL2Phone"
        Me.txtL2Phone.Size = New System.Drawing.Size(111, 21)
        Me.txtL2Phone.TabIndex = 15
        '
        'Label135
        '
        Me.Label135.AutoSize = True
        Me.Label135.Location = New System.Drawing.Point(23, 276)
        Me.Label135.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label135.Name = "Label135"
        Me.Label135.Size = New System.Drawing.Size(104, 15)
        Me.Label135.TabIndex = 31
        Me.Label135.Text = "Monthly Payment"
        '
        'uceL2MonthPayment
        '
        Appearance3.FontData.BoldAsString = "False"
        Appearance3.FontData.Name = "Courier New"
        Me.uceL2MonthPayment.Appearance = Appearance3
        Me.uceL2MonthPayment.Font = New System.Drawing.Font("Courier New", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.uceL2MonthPayment.FormatString = "#,##0.00;-#,##0.00"
        Me.uceL2MonthPayment.Location = New System.Drawing.Point(132, 272)
        Me.uceL2MonthPayment.MaskInput = "-nnn,nnn,nnn.nn"
        Me.uceL2MonthPayment.Name = "uceL2MonthPayment"
        Me.uceL2MonthPayment.PromptChar = Global.Microsoft.VisualBasic.ChrW(32)
        Me.uceL2MonthPayment.Size = New System.Drawing.Size(112, 23)
        Me.uceL2MonthPayment.TabIndex = 32
        Me.uceL2MonthPayment.TabNavigation = Infragistics.Win.UltraWinMaskedEdit.MaskedEditTabNavigation.NextControl
        '
        'Label136
        '
        Me.Label136.AutoSize = True
        Me.Label136.Location = New System.Drawing.Point(391, 240)
        Me.Label136.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label136.Name = "Label136"
        Me.Label136.Size = New System.Drawing.Size(16, 15)
        Me.Label136.TabIndex = 26
        Me.Label136.Text = "%"
        '
        'Label137
        '
        Me.Label137.AutoSize = True
        Me.Label137.Location = New System.Drawing.Point(218, 247)
        Me.Label137.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label137.Name = "Label137"
        Me.Label137.Size = New System.Drawing.Size(51, 15)
        Me.Label137.TabIndex = 29
        Me.Label137.Text = "Amount"
        '
        'uceL2MortAmt
        '
        Appearance4.FontData.BoldAsString = "False"
        Appearance4.FontData.Name = "Courier New"
        Me.uceL2MortAmt.Appearance = Appearance4
        Me.uceL2MortAmt.Font = New System.Drawing.Font("Courier New", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.uceL2MortAmt.FormatString = "#,##0.00;-#,##0.00"
        Me.uceL2MortAmt.Location = New System.Drawing.Point(272, 244)
        Me.uceL2MortAmt.MaskInput = "-nnn,nnn,nnn.nn"
        Me.uceL2MortAmt.Name = "uceL2MortAmt"
        Me.uceL2MortAmt.PromptChar = Global.Microsoft.VisualBasic.ChrW(32)
        Me.uceL2MortAmt.Size = New System.Drawing.Size(112, 23)
        Me.uceL2MortAmt.TabIndex = 30
        Me.uceL2MortAmt.TabNavigation = Infragistics.Win.UltraWinMaskedEdit.MaskedEditTabNavigation.NextControl
        '
        'Label138
        '
        Me.Label138.AutoSize = True
        Me.Label138.Location = New System.Drawing.Point(23, 247)
        Me.Label138.Name = "Label138"
        Me.Label138.Size = New System.Drawing.Size(95, 15)
        Me.Label138.TabIndex = 27
        Me.Label138.Text = "Length in Years"
        '
        'numL2MortYears
        '
        Me.numL2MortYears.DecimalPlaces = 2
        Me.numL2MortYears.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.numL2MortYears.Location = New System.Drawing.Point(132, 245)
        Me.numL2MortYears.Maximum = New Decimal(New Integer() {9999, 0, 0, 131072})
        Me.numL2MortYears.Name = "numL2MortYears"
        Me.numL2MortYears.Size = New System.Drawing.Size(66, 21)
        Me.numL2MortYears.TabIndex = 28
        Me.numL2MortYears.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'Label139
        '
        Me.Label139.AutoSize = True
        Me.Label139.Location = New System.Drawing.Point(218, 219)
        Me.Label139.Name = "Label139"
        Me.Label139.Size = New System.Drawing.Size(80, 15)
        Me.Label139.TabIndex = 24
        Me.Label139.Text = "Interest Rate"
        '
        'numL2MortIntRate
        '
        Me.numL2MortIntRate.DecimalPlaces = 4
        Me.numL2MortIntRate.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.numL2MortIntRate.Location = New System.Drawing.Point(303, 217)
        Me.numL2MortIntRate.Maximum = New Decimal(New Integer() {999999, 0, 0, 262144})
        Me.numL2MortIntRate.Name = "numL2MortIntRate"
        Me.numL2MortIntRate.Size = New System.Drawing.Size(81, 21)
        Me.numL2MortIntRate.TabIndex = 25
        Me.numL2MortIntRate.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'Label140
        '
        Me.Label140.AutoSize = True
        Me.Label140.Location = New System.Drawing.Point(40, 220)
        Me.Label140.Name = "Label140"
        Me.Label140.Size = New System.Drawing.Size(45, 15)
        Me.Label140.TabIndex = 22
        Me.Label140.Text = "Loan #"
        '
        'txtL2LoanNum
        '
        Me.txtL2LoanNum.Font = New System.Drawing.Font("Courier New", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtL2LoanNum.Location = New System.Drawing.Point(93, 217)
        Me.txtL2LoanNum.Margin = New System.Windows.Forms.Padding(4)
        Me.txtL2LoanNum.Name = "txtL2LoanNum"
        Me.txtL2LoanNum.Size = New System.Drawing.Size(118, 21)
        Me.txtL2LoanNum.TabIndex = 23
        '
        'txtL2Phrase
        '
        Me.txtL2Phrase.Font = New System.Drawing.Font("Courier New", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtL2Phrase.Location = New System.Drawing.Point(132, 302)
        Me.txtL2Phrase.Margin = New System.Windows.Forms.Padding(4)
        Me.txtL2Phrase.Multiline = True
        Me.txtL2Phrase.Name = "txtL2Phrase"
        Me.txtL2Phrase.ScrollBars = System.Windows.Forms.ScrollBars.Vertical
        Me.txtL2Phrase.Size = New System.Drawing.Size(321, 136)
        Me.txtL2Phrase.TabIndex = 34
        '
        'Label141
        '
        Me.Label141.AutoSize = True
        Me.Label141.Location = New System.Drawing.Point(23, 305)
        Me.Label141.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label141.Name = "Label141"
        Me.Label141.Size = New System.Drawing.Size(110, 15)
        Me.Label141.TabIndex = 33
        Me.Label141.Text = "Mortgagee Clause"
        '
        'Label142
        '
        Me.Label142.AutoSize = True
        Me.Label142.Location = New System.Drawing.Point(23, 108)
        Me.Label142.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label142.Name = "Label142"
        Me.Label142.Size = New System.Drawing.Size(62, 15)
        Me.Label142.TabIndex = 6
        Me.Label142.Text = "Address2"
        '
        'Label143
        '
        Me.Label143.AutoSize = True
        Me.Label143.Location = New System.Drawing.Point(53, 48)
        Me.Label143.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label143.Name = "Label143"
        Me.Label143.Size = New System.Drawing.Size(32, 15)
        Me.Label143.TabIndex = 2
        Me.Label143.Text = "Firm"
        '
        'txtL2Email
        '
        Me.txtL2Email.Font = New System.Drawing.Font("Courier New", 9.0!)
        Me.txtL2Email.Location = New System.Drawing.Point(93, 189)
        Me.txtL2Email.Name = "txtL2Email"
        Me.txtL2Email.Size = New System.Drawing.Size(322, 21)
        Me.txtL2Email.TabIndex = 21
        '
        'Label144
        '
        Me.Label144.AutoSize = True
        Me.Label144.Location = New System.Drawing.Point(47, 192)
        Me.Label144.Name = "Label144"
        Me.Label144.Size = New System.Drawing.Size(38, 15)
        Me.Label144.TabIndex = 20
        Me.Label144.Text = "Email"
        '
        'btnLener2List
        '
        Me.btnLener2List.Image = CType(resources.GetObject("btnLener2List.Image"), System.Drawing.Image)
        Me.btnLener2List.Location = New System.Drawing.Point(464, 13)
        Me.btnLener2List.Margin = New System.Windows.Forms.Padding(4)
        Me.btnLener2List.Name = "btnLener2List"
        Me.btnLener2List.Size = New System.Drawing.Size(34, 24)
        Me.btnLener2List.TabIndex = 35
        Me.btnLener2List.TabStop = False
        Me.btnLener2List.UseVisualStyleBackColor = True
        '
        'TxtL2Zip
        '
        Me.TxtL2Zip.Font = New System.Drawing.Font("Courier New", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TxtL2Zip.Location = New System.Drawing.Point(371, 134)
        Me.TxtL2Zip.Margin = New System.Windows.Forms.Padding(4)
        Me.TxtL2Zip.Name = "TxtL2Zip"
        Me.TxtL2Zip.Size = New System.Drawing.Size(82, 21)
        Me.TxtL2Zip.TabIndex = 13
        '
        'Label147
        '
        Me.Label147.AutoSize = True
        Me.Label147.Location = New System.Drawing.Point(339, 137)
        Me.Label147.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label147.Name = "Label147"
        Me.Label147.Size = New System.Drawing.Size(24, 15)
        Me.Label147.TabIndex = 12
        Me.Label147.Text = "Zip"
        '
        'TxtL2State
        '
        Me.TxtL2State.CharacterCasing = System.Windows.Forms.CharacterCasing.Upper
        Me.TxtL2State.Font = New System.Drawing.Font("Courier New", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))

    End Sub

End Class
