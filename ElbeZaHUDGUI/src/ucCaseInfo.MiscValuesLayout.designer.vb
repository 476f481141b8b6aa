Imports ElbeZa.HUD.BO

Partial Class ucCaseInfo
    Inherits System.Windows.Forms.UserControl
    Implements IHUDControl

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> Private Sub InitializeComponentPart11()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(ucCaseInfo))
        Dim Appearance61 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim Appearance62 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim Appearance63 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim Appearance64 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim Appearance65 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim Appearance66 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim Appearance67 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim Appearance68 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim Appearance69 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Me.txtMisc1Fax.Location = New System.Drawing.Point(246, 163)
        Me.txtMisc1Fax.Margin = New System.Windows.Forms.Padding(4)
        Me.txtMisc1Fax.MaxLength = 20
        Me.txtMisc1Fax.Name = "txtMisc1Fax"
        Me.txtMisc1Fax.Size = New System.Drawing.Size(111, 21)
        Me.txtMisc1Fax.TabIndex = 17
        Me.txtMisc1Phone.Font = New System.Drawing.Font("Courier New", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtMisc1Phone.Location = New System.Drawing.Point(97, 163)
        Me.txtMisc1Phone.Margin = New System.Windows.Forms.Padding(4)
        Me.txtMisc1Phone.MaxLength = 20
        Me.txtMisc1Phone.Name = "txtMisc1Phone"
        Me.txtMisc1Phone.Size = New System.Drawing.Size(111, 21)
        Me.txtMisc1Phone.TabIndex = 15
        Me.btnMisc1List.Image = CType(resources.GetObject("btnMisc1List.Image"), System.Drawing.Image)
        Me.btnMisc1List.Location = New System.Drawing.Point(470, 16)
        Me.btnMisc1List.Margin = New System.Windows.Forms.Padding(4)
        Me.btnMisc1List.Name = "btnMisc1List"
        Me.btnMisc1List.Size = New System.Drawing.Size(34, 24)
        Me.btnMisc1List.TabIndex = 24
        Me.btnMisc1List.TabStop = False
        Me.btnMisc1List.UseVisualStyleBackColor = True
        Me.Label234.AutoSize = True
        Me.Label234.Location = New System.Drawing.Point(54, 222)
        Me.Label234.Name = "Label234"
        Me.Label234.Size = New System.Drawing.Size(36, 15)
        Me.Label234.TabIndex = 22
        Me.Label234.Text = "File #"
        Me.txtMisc1FileNum.Font = New System.Drawing.Font("Courier New", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtMisc1FileNum.Location = New System.Drawing.Point(97, 219)
        Me.txtMisc1FileNum.Margin = New System.Windows.Forms.Padding(4)
        Me.txtMisc1FileNum.Name = "txtMisc1FileNum"
        Me.txtMisc1FileNum.Size = New System.Drawing.Size(151, 21)
        Me.txtMisc1FileNum.TabIndex = 23
        Me.Label235.AutoSize = True
        Me.Label235.Location = New System.Drawing.Point(27, 110)
        Me.Label235.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label235.Name = "Label235"
        Me.Label235.Size = New System.Drawing.Size(62, 15)
        Me.Label235.TabIndex = 6
        Me.Label235.Text = "Address2"
        Me.Label236.AutoSize = True
        Me.Label236.Location = New System.Drawing.Point(57, 50)
        Me.Label236.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label236.Name = "Label236"
        Me.Label236.Size = New System.Drawing.Size(32, 15)
        Me.Label236.TabIndex = 2
        Me.Label236.Text = "Firm"
        Me.txtMisc1Email.Font = New System.Drawing.Font("Courier New", 9.0!)
        Me.txtMisc1Email.Location = New System.Drawing.Point(97, 191)
        Me.txtMisc1Email.Name = "txtMisc1Email"
        Me.txtMisc1Email.Size = New System.Drawing.Size(322, 21)
        Me.txtMisc1Email.TabIndex = 21
        Me.Label237.AutoSize = True
        Me.Label237.Location = New System.Drawing.Point(51, 194)
        Me.Label237.Name = "Label237"
        Me.Label237.Size = New System.Drawing.Size(38, 15)
        Me.Label237.TabIndex = 20
        Me.Label237.Text = "Email"
        Me.txtMisc1Zip.Font = New System.Drawing.Font("Courier New", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtMisc1Zip.Location = New System.Drawing.Point(375, 136)
        Me.txtMisc1Zip.Margin = New System.Windows.Forms.Padding(4)
        Me.txtMisc1Zip.Name = "txtMisc1Zip"
        Me.txtMisc1Zip.Size = New System.Drawing.Size(82, 21)
        Me.txtMisc1Zip.TabIndex = 13
        Me.Label240.AutoSize = True
        Me.Label240.Location = New System.Drawing.Point(347, 139)
        Me.Label240.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label240.Name = "Label240"
        Me.Label240.Size = New System.Drawing.Size(24, 15)
        Me.Label240.TabIndex = 12
        Me.Label240.Text = "Zip"
        Me.txtMisc1State.CharacterCasing = System.Windows.Forms.CharacterCasing.Upper
        Me.txtMisc1State.Font = New System.Drawing.Font("Courier New", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtMisc1State.Location = New System.Drawing.Point(301, 136)
        Me.txtMisc1State.Margin = New System.Windows.Forms.Padding(4)
        Me.txtMisc1State.MaxLength = 2
        Me.txtMisc1State.Name = "txtMisc1State"
        Me.txtMisc1State.Size = New System.Drawing.Size(34, 21)
        Me.txtMisc1State.TabIndex = 11
        Me.Label241.AutoSize = True
        Me.Label241.Location = New System.Drawing.Point(261, 139)
        Me.Label241.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label241.Name = "Label241"
        Me.Label241.Size = New System.Drawing.Size(37, 15)
        Me.Label241.TabIndex = 10
        Me.Label241.Text = "State"
        Me.txtMisc1City.Font = New System.Drawing.Font("Courier New", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtMisc1City.Location = New System.Drawing.Point(97, 136)
        Me.txtMisc1City.Margin = New System.Windows.Forms.Padding(4)
        Me.txtMisc1City.Name = "txtMisc1City"
        Me.txtMisc1City.Size = New System.Drawing.Size(151, 21)
        Me.txtMisc1City.TabIndex = 9
        Me.Label242.AutoSize = True
        Me.Label242.Location = New System.Drawing.Point(61, 139)
        Me.Label242.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label242.Name = "Label242"
        Me.Label242.Size = New System.Drawing.Size(28, 15)
        Me.Label242.TabIndex = 8
        Me.Label242.Text = "City"
        Me.txtMisc1Add2.Font = New System.Drawing.Font("Courier New", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtMisc1Add2.Location = New System.Drawing.Point(97, 107)
        Me.txtMisc1Add2.Margin = New System.Windows.Forms.Padding(4)
        Me.txtMisc1Add2.Name = "txtMisc1Add2"
        Me.txtMisc1Add2.Size = New System.Drawing.Size(360, 21)
        Me.txtMisc1Add2.TabIndex = 7
        Me.txtMisc1Add1.Font = New System.Drawing.Font("Courier New", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtMisc1Add1.Location = New System.Drawing.Point(97, 76)
        Me.txtMisc1Add1.Margin = New System.Windows.Forms.Padding(4)
        Me.txtMisc1Add1.Name = "txtMisc1Add1"
        Me.txtMisc1Add1.Size = New System.Drawing.Size(360, 21)
        Me.txtMisc1Add1.TabIndex = 5
        Me.Label243.AutoSize = True
        Me.Label243.Location = New System.Drawing.Point(27, 79)
        Me.Label243.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label243.Name = "Label243"
        Me.Label243.Size = New System.Drawing.Size(62, 15)
        Me.Label243.TabIndex = 4
        Me.Label243.Text = "Address1"
        Me.txtMisc1Firm.Font = New System.Drawing.Font("Courier New", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtMisc1Firm.Location = New System.Drawing.Point(97, 47)
        Me.txtMisc1Firm.Margin = New System.Windows.Forms.Padding(4)
        Me.txtMisc1Firm.Name = "txtMisc1Firm"
        Me.txtMisc1Firm.Size = New System.Drawing.Size(360, 21)
        Me.txtMisc1Firm.TabIndex = 3
        Me.txtMisc1Name.Font = New System.Drawing.Font("Courier New", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtMisc1Name.Location = New System.Drawing.Point(97, 18)
        Me.txtMisc1Name.Margin = New System.Windows.Forms.Padding(4)
        Me.txtMisc1Name.Name = "txtMisc1Name"
        Me.txtMisc1Name.Size = New System.Drawing.Size(360, 21)
        Me.txtMisc1Name.TabIndex = 1
        Me.Label244.AutoSize = True
        Me.Label244.Location = New System.Drawing.Point(8, 21)
        Me.Label244.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label244.Name = "Label244"
        Me.Label244.Size = New System.Drawing.Size(87, 15)
        Me.Label244.TabIndex = 0
        Me.Label244.Text = "Contact Name"
        Me.tbMiscValues_.AutoScroll = True
        Me.tbMiscValues_.Controls.Add(Me.txtMiscValuesNotes)
        Me.tbMiscValues_.Controls.Add(Me.Label304)
        Me.tbMiscValues_.Controls.Add(Me.GroupBox26)
        Me.tbMiscValues_.Location = New System.Drawing.Point(4, 40)
        Me.tbMiscValues_.Name = "tbMiscValues_"
        Me.tbMiscValues_.Padding = New System.Windows.Forms.Padding(3)
        Me.tbMiscValues_.Size = New System.Drawing.Size(692, 782)
        Me.tbMiscValues_.TabIndex = 11
        Me.tbMiscValues_.Text = "Misc Values"
        Me.tbMiscValues_.UseVisualStyleBackColor = True
        Me.txtMiscValuesNotes.Font = New System.Drawing.Font("Courier New", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtMiscValuesNotes.Location = New System.Drawing.Point(5, 624)
        Me.txtMiscValuesNotes.Multiline = True
        Me.txtMiscValuesNotes.Name = "txtMiscValuesNotes"
        Me.txtMiscValuesNotes.ScrollBars = System.Windows.Forms.ScrollBars.Vertical
        Me.txtMiscValuesNotes.Size = New System.Drawing.Size(664, 78)
        Me.txtMiscValuesNotes.TabIndex = 49
        Me.Label304.AutoSize = True
        Me.Label304.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label304.Location = New System.Drawing.Point(5, 605)
        Me.Label304.Name = "Label304"
        Me.Label304.Size = New System.Drawing.Size(46, 15)
        Me.Label304.TabIndex = 48
        Me.Label304.Text = "Notes :"
        Me.GroupBox26.Controls.Add(Me.dtpMiscDate10)
        Me.GroupBox26.Controls.Add(Me.Label294)
        Me.GroupBox26.Controls.Add(Me.dtpMiscDate9)
        Me.GroupBox26.Controls.Add(Me.Label295)
        Me.GroupBox26.Controls.Add(Me.dtpMiscDate8)
        Me.GroupBox26.Controls.Add(Me.Label292)
        Me.GroupBox26.Controls.Add(Me.dtpMiscDate7)
        Me.GroupBox26.Controls.Add(Me.Label293)
        Me.GroupBox26.Controls.Add(Me.dtpMiscDate6)
        Me.GroupBox26.Controls.Add(Me.Label290)
        Me.GroupBox26.Controls.Add(Me.dtpMiscDate5)
        Me.GroupBox26.Controls.Add(Me.Label291)
        Me.GroupBox26.Controls.Add(Me.dtpMiscDate4)
        Me.GroupBox26.Controls.Add(Me.Label288)
        Me.GroupBox26.Controls.Add(Me.dtpMiscDate3)
        Me.GroupBox26.Controls.Add(Me.Label289)
        Me.GroupBox26.Controls.Add(Me.dtpMiscDate2)
        Me.GroupBox26.Controls.Add(Me.Label287)
        Me.GroupBox26.Controls.Add(Me.dtpMiscDate1)
        Me.GroupBox26.Controls.Add(Me.Label286)
        Me.GroupBox26.Controls.Add(Me.uceMiscNum10)
        Me.GroupBox26.Controls.Add(Me.Label284)
        Me.GroupBox26.Controls.Add(Me.uceMiscNum9)
        Me.GroupBox26.Controls.Add(Me.Label285)
        Me.GroupBox26.Controls.Add(Me.uceMiscNum8)
        Me.GroupBox26.Controls.Add(Me.Label282)
        Me.GroupBox26.Controls.Add(Me.uceMiscNum7)
        Me.GroupBox26.Controls.Add(Me.Label283)
        Me.GroupBox26.Controls.Add(Me.uceMiscNum6)
        Me.GroupBox26.Controls.Add(Me.Label280)
        Me.GroupBox26.Controls.Add(Me.uceMiscNum5)
        Me.GroupBox26.Controls.Add(Me.Label281)
        Me.GroupBox26.Controls.Add(Me.uceMiscNum4)
        Me.GroupBox26.Controls.Add(Me.Label278)
        Me.GroupBox26.Controls.Add(Me.uceMiscNum3)
        Me.GroupBox26.Controls.Add(Me.Label279)
        Me.GroupBox26.Controls.Add(Me.uceMiscNum2)
        Me.GroupBox26.Controls.Add(Me.Label277)
        Me.GroupBox26.Controls.Add(Me.Label275)
        Me.GroupBox26.Controls.Add(Me.txtMiscText10)
        Me.GroupBox26.Controls.Add(Me.Label276)
        Me.GroupBox26.Controls.Add(Me.txtMiscText9)
        Me.GroupBox26.Controls.Add(Me.Label269)
        Me.GroupBox26.Controls.Add(Me.txtMiscText8)
        Me.GroupBox26.Controls.Add(Me.Label270)
        Me.GroupBox26.Controls.Add(Me.txtMiscText7)
        Me.GroupBox26.Controls.Add(Me.Label271)
        Me.GroupBox26.Controls.Add(Me.txtMiscText6)
        Me.GroupBox26.Controls.Add(Me.Label273)
        Me.GroupBox26.Controls.Add(Me.txtMiscText5)
        Me.GroupBox26.Controls.Add(Me.Label267)
        Me.GroupBox26.Controls.Add(Me.txtMiscText4)
        Me.GroupBox26.Controls.Add(Me.Label268)
        Me.GroupBox26.Controls.Add(Me.txtMiscText3)
        Me.GroupBox26.Controls.Add(Me.Label266)
        Me.GroupBox26.Controls.Add(Me.txtMiscText2)
        Me.GroupBox26.Controls.Add(Me.uceMiscNum1)
        Me.GroupBox26.Controls.Add(Me.Label272)
        Me.GroupBox26.Controls.Add(Me.Label274)
        Me.GroupBox26.Controls.Add(Me.txtMiscText1)
        Me.GroupBox26.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.GroupBox26.Location = New System.Drawing.Point(7, 7)
        Me.GroupBox26.Margin = New System.Windows.Forms.Padding(4)
        Me.GroupBox26.Name = "GroupBox26"
        Me.GroupBox26.Padding = New System.Windows.Forms.Padding(4)
        Me.GroupBox26.Size = New System.Drawing.Size(446, 594)
        Me.GroupBox26.TabIndex = 0
        Me.GroupBox26.TabStop = False
        Me.dtpMiscDate10.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.dtpMiscDate10.Format = System.Windows.Forms.DateTimePickerFormat.[Short]
        Me.dtpMiscDate10.Location = New System.Drawing.Point(303, 564)
        Me.dtpMiscDate10.Name = "dtpMiscDate10"
        Me.dtpMiscDate10.ShowCheckBox = True
        Me.dtpMiscDate10.Size = New System.Drawing.Size(112, 21)
        Me.dtpMiscDate10.TabIndex = 59
        Me.Label294.AutoSize = True
        Me.Label294.Location = New System.Drawing.Point(248, 567)
        Me.Label294.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label294.Name = "Label294"
        Me.Label294.Size = New System.Drawing.Size(47, 15)
        Me.Label294.TabIndex = 58
        Me.Label294.Text = "Date10"
        Me.dtpMiscDate9.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.dtpMiscDate9.Format = System.Windows.Forms.DateTimePickerFormat.[Short]
        Me.dtpMiscDate9.Location = New System.Drawing.Point(74, 564)
        Me.dtpMiscDate9.Name = "dtpMiscDate9"
        Me.dtpMiscDate9.ShowCheckBox = True
        Me.dtpMiscDate9.Size = New System.Drawing.Size(112, 21)
        Me.dtpMiscDate9.TabIndex = 57
        Me.Label295.AutoSize = True
        Me.Label295.Location = New System.Drawing.Point(26, 567)
        Me.Label295.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label295.Name = "Label295"
        Me.Label295.Size = New System.Drawing.Size(40, 15)
        Me.Label295.TabIndex = 56
        Me.Label295.Text = "Date9"
        Me.dtpMiscDate8.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.dtpMiscDate8.Format = System.Windows.Forms.DateTimePickerFormat.[Short]
        Me.dtpMiscDate8.Location = New System.Drawing.Point(303, 537)
        Me.dtpMiscDate8.Name = "dtpMiscDate8"
        Me.dtpMiscDate8.ShowCheckBox = True
        Me.dtpMiscDate8.Size = New System.Drawing.Size(112, 21)
        Me.dtpMiscDate8.TabIndex = 55
        Me.Label292.AutoSize = True
        Me.Label292.Location = New System.Drawing.Point(255, 540)
        Me.Label292.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label292.Name = "Label292"
        Me.Label292.Size = New System.Drawing.Size(40, 15)
        Me.Label292.TabIndex = 54
        Me.Label292.Text = "Date8"
        Me.dtpMiscDate7.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.dtpMiscDate7.Format = System.Windows.Forms.DateTimePickerFormat.[Short]
        Me.dtpMiscDate7.Location = New System.Drawing.Point(74, 537)
        Me.dtpMiscDate7.Name = "dtpMiscDate7"
        Me.dtpMiscDate7.ShowCheckBox = True
        Me.dtpMiscDate7.Size = New System.Drawing.Size(112, 21)
        Me.dtpMiscDate7.TabIndex = 53
        Me.Label293.AutoSize = True
        Me.Label293.Location = New System.Drawing.Point(26, 540)
        Me.Label293.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label293.Name = "Label293"
        Me.Label293.Size = New System.Drawing.Size(40, 15)
        Me.Label293.TabIndex = 52
        Me.Label293.Text = "Date7"
        Me.dtpMiscDate6.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.dtpMiscDate6.Format = System.Windows.Forms.DateTimePickerFormat.[Short]
        Me.dtpMiscDate6.Location = New System.Drawing.Point(303, 510)
        Me.dtpMiscDate6.Name = "dtpMiscDate6"
        Me.dtpMiscDate6.ShowCheckBox = True
        Me.dtpMiscDate6.Size = New System.Drawing.Size(112, 21)
        Me.dtpMiscDate6.TabIndex = 51
        Me.Label290.AutoSize = True
        Me.Label290.Location = New System.Drawing.Point(255, 513)
        Me.Label290.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label290.Name = "Label290"
        Me.Label290.Size = New System.Drawing.Size(40, 15)
        Me.Label290.TabIndex = 50
        Me.Label290.Text = "Date6"
        Me.dtpMiscDate5.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.dtpMiscDate5.Format = System.Windows.Forms.DateTimePickerFormat.[Short]
        Me.dtpMiscDate5.Location = New System.Drawing.Point(74, 510)
        Me.dtpMiscDate5.Name = "dtpMiscDate5"
        Me.dtpMiscDate5.ShowCheckBox = True
        Me.dtpMiscDate5.Size = New System.Drawing.Size(112, 21)
        Me.dtpMiscDate5.TabIndex = 49
        Me.Label291.AutoSize = True
        Me.Label291.Location = New System.Drawing.Point(26, 513)
        Me.Label291.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label291.Name = "Label291"
        Me.Label291.Size = New System.Drawing.Size(40, 15)
        Me.Label291.TabIndex = 48
        Me.Label291.Text = "Date5"
        Me.dtpMiscDate4.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.dtpMiscDate4.Format = System.Windows.Forms.DateTimePickerFormat.[Short]
        Me.dtpMiscDate4.Location = New System.Drawing.Point(303, 483)
        Me.dtpMiscDate4.Name = "dtpMiscDate4"
        Me.dtpMiscDate4.ShowCheckBox = True
        Me.dtpMiscDate4.Size = New System.Drawing.Size(112, 21)
        Me.dtpMiscDate4.TabIndex = 47
        Me.Label288.AutoSize = True
        Me.Label288.Location = New System.Drawing.Point(255, 486)
        Me.Label288.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label288.Name = "Label288"
        Me.Label288.Size = New System.Drawing.Size(40, 15)
        Me.Label288.TabIndex = 46
        Me.Label288.Text = "Date4"
        Me.dtpMiscDate3.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.dtpMiscDate3.Format = System.Windows.Forms.DateTimePickerFormat.[Short]
        Me.dtpMiscDate3.Location = New System.Drawing.Point(74, 483)
        Me.dtpMiscDate3.Name = "dtpMiscDate3"
        Me.dtpMiscDate3.ShowCheckBox = True
        Me.dtpMiscDate3.Size = New System.Drawing.Size(112, 21)
        Me.dtpMiscDate3.TabIndex = 45
        Me.Label289.AutoSize = True
        Me.Label289.Location = New System.Drawing.Point(26, 486)
        Me.Label289.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label289.Name = "Label289"
        Me.Label289.Size = New System.Drawing.Size(40, 15)
        Me.Label289.TabIndex = 44
        Me.Label289.Text = "Date3"
        Me.dtpMiscDate2.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.dtpMiscDate2.Format = System.Windows.Forms.DateTimePickerFormat.[Short]
        Me.dtpMiscDate2.Location = New System.Drawing.Point(303, 456)
        Me.dtpMiscDate2.Name = "dtpMiscDate2"
        Me.dtpMiscDate2.ShowCheckBox = True
        Me.dtpMiscDate2.Size = New System.Drawing.Size(112, 21)
        Me.dtpMiscDate2.TabIndex = 43
        Me.Label287.AutoSize = True
        Me.Label287.Location = New System.Drawing.Point(255, 459)
        Me.Label287.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label287.Name = "Label287"
        Me.Label287.Size = New System.Drawing.Size(40, 15)
        Me.Label287.TabIndex = 42
        Me.Label287.Text = "Date2"
        Me.dtpMiscDate1.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.dtpMiscDate1.Format = System.Windows.Forms.DateTimePickerFormat.[Short]
        Me.dtpMiscDate1.Location = New System.Drawing.Point(74, 456)
        Me.dtpMiscDate1.Name = "dtpMiscDate1"
        Me.dtpMiscDate1.ShowCheckBox = True
        Me.dtpMiscDate1.Size = New System.Drawing.Size(112, 21)
        Me.dtpMiscDate1.TabIndex = 41
        Me.Label286.AutoSize = True
        Me.Label286.Location = New System.Drawing.Point(26, 459)
        Me.Label286.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label286.Name = "Label286"
        Me.Label286.Size = New System.Drawing.Size(40, 15)
        Me.Label286.TabIndex = 40
        Me.Label286.Text = "Date1"
        Appearance61.FontData.BoldAsString = "False"
        Appearance61.FontData.Name = "Courier New"
        Me.uceMiscNum10.Appearance = Appearance61
        CType(Me.uceMiscNum10, System.Windows.Forms.Control).Font = New System.Drawing.Font("Courier New", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.uceMiscNum10.FormatString = "#,##0.00;-#,##0.00"
        CType(Me.uceMiscNum10, System.Windows.Forms.Control).Location = New System.Drawing.Point(303, 427)
        Me.uceMiscNum10.MaskInput = "-nnn,nnn,nnn.nn"
        CType(Me.uceMiscNum10, System.Windows.Forms.Control).Name = "uceMiscNum10"
        Me.uceMiscNum10.PromptChar = Global.Microsoft.VisualBasic.ChrW(32)
        CType(Me.uceMiscNum10, System.Windows.Forms.Control).Size = New System.Drawing.Size(112, 23)
        CType(Me.uceMiscNum10, System.Windows.Forms.Control).TabIndex = 39
        Me.uceMiscNum10.TabNavigation = Infragistics.Win.UltraWinMaskedEdit.MaskedEditTabNavigation.NextControl
        Me.Label284.AutoSize = True
        Me.Label284.Location = New System.Drawing.Point(230, 430)
        Me.Label284.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label284.Name = "Label284"
        Me.Label284.Size = New System.Drawing.Size(66, 15)
        Me.Label284.TabIndex = 38
        Me.Label284.Text = "Number10"
        Appearance62.FontData.BoldAsString = "False"
        Appearance62.FontData.Name = "Courier New"
        Me.uceMiscNum9.Appearance = Appearance62
        CType(Me.uceMiscNum9, System.Windows.Forms.Control).Font = New System.Drawing.Font("Courier New", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.uceMiscNum9.FormatString = "#,##0.00;-#,##0.00"
        CType(Me.uceMiscNum9, System.Windows.Forms.Control).Location = New System.Drawing.Point(74, 427)
        Me.uceMiscNum9.MaskInput = "-nnn,nnn,nnn.nn"
        CType(Me.uceMiscNum9, System.Windows.Forms.Control).Name = "uceMiscNum9"
        Me.uceMiscNum9.PromptChar = Global.Microsoft.VisualBasic.ChrW(32)
        CType(Me.uceMiscNum9, System.Windows.Forms.Control).Size = New System.Drawing.Size(112, 23)
        CType(Me.uceMiscNum9, System.Windows.Forms.Control).TabIndex = 37
        Me.uceMiscNum9.TabNavigation = Infragistics.Win.UltraWinMaskedEdit.MaskedEditTabNavigation.NextControl
        Me.Label285.AutoSize = True
        Me.Label285.Location = New System.Drawing.Point(8, 430)
        Me.Label285.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label285.Name = "Label285"
        Me.Label285.Size = New System.Drawing.Size(59, 15)
        Me.Label285.TabIndex = 36
        Me.Label285.Text = "Number9"
        Appearance63.FontData.BoldAsString = "False"
        Appearance63.FontData.Name = "Courier New"
        Me.uceMiscNum8.Appearance = Appearance63
        CType(Me.uceMiscNum8, System.Windows.Forms.Control).Font = New System.Drawing.Font("Courier New", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.uceMiscNum8.FormatString = "#,##0.00;-#,##0.00"
        CType(Me.uceMiscNum8, System.Windows.Forms.Control).Location = New System.Drawing.Point(303, 398)
        Me.uceMiscNum8.MaskInput = "-nnn,nnn,nnn.nn"
        CType(Me.uceMiscNum8, System.Windows.Forms.Control).Name = "uceMiscNum8"
        Me.uceMiscNum8.PromptChar = Global.Microsoft.VisualBasic.ChrW(32)
        CType(Me.uceMiscNum8, System.Windows.Forms.Control).Size = New System.Drawing.Size(112, 23)
        CType(Me.uceMiscNum8, System.Windows.Forms.Control).TabIndex = 35
        Me.uceMiscNum8.TabNavigation = Infragistics.Win.UltraWinMaskedEdit.MaskedEditTabNavigation.NextControl
        Me.Label282.AutoSize = True
        Me.Label282.Location = New System.Drawing.Point(237, 401)
        Me.Label282.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label282.Name = "Label282"
        Me.Label282.Size = New System.Drawing.Size(59, 15)
        Me.Label282.TabIndex = 34
        Me.Label282.Text = "Number8"
        Appearance64.FontData.BoldAsString = "False"
        Appearance64.FontData.Name = "Courier New"
        Me.uceMiscNum7.Appearance = Appearance64
        CType(Me.uceMiscNum7, System.Windows.Forms.Control).Font = New System.Drawing.Font("Courier New", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.uceMiscNum7.FormatString = "#,##0.00;-#,##0.00"
        CType(Me.uceMiscNum7, System.Windows.Forms.Control).Location = New System.Drawing.Point(74, 398)
        Me.uceMiscNum7.MaskInput = "-nnn,nnn,nnn.nn"
        CType(Me.uceMiscNum7, System.Windows.Forms.Control).Name = "uceMiscNum7"
        Me.uceMiscNum7.PromptChar = Global.Microsoft.VisualBasic.ChrW(32)
        CType(Me.uceMiscNum7, System.Windows.Forms.Control).Size = New System.Drawing.Size(112, 23)
        CType(Me.uceMiscNum7, System.Windows.Forms.Control).TabIndex = 33
        Me.uceMiscNum7.TabNavigation = Infragistics.Win.UltraWinMaskedEdit.MaskedEditTabNavigation.NextControl
        Me.Label283.AutoSize = True
        Me.Label283.Location = New System.Drawing.Point(8, 401)
        Me.Label283.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label283.Name = "Label283"
        Me.Label283.Size = New System.Drawing.Size(59, 15)
        Me.Label283.TabIndex = 32
        Me.Label283.Text = "Number7"
        Appearance65.FontData.BoldAsString = "False"
        Appearance65.FontData.Name = "Courier New"
        Me.uceMiscNum6.Appearance = Appearance65
        CType(Me.uceMiscNum6, System.Windows.Forms.Control).Font = New System.Drawing.Font("Courier New", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.uceMiscNum6.FormatString = "#,##0.00;-#,##0.00"
        CType(Me.uceMiscNum6, System.Windows.Forms.Control).Location = New System.Drawing.Point(303, 369)
        Me.uceMiscNum6.MaskInput = "-nnn,nnn,nnn.nn"
        CType(Me.uceMiscNum6, System.Windows.Forms.Control).Name = "uceMiscNum6"
        Me.uceMiscNum6.PromptChar = Global.Microsoft.VisualBasic.ChrW(32)
        CType(Me.uceMiscNum6, System.Windows.Forms.Control).Size = New System.Drawing.Size(112, 23)
        CType(Me.uceMiscNum6, System.Windows.Forms.Control).TabIndex = 31
        Me.uceMiscNum6.TabNavigation = Infragistics.Win.UltraWinMaskedEdit.MaskedEditTabNavigation.NextControl
        Me.Label280.AutoSize = True
        Me.Label280.Location = New System.Drawing.Point(237, 372)
        Me.Label280.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label280.Name = "Label280"
        Me.Label280.Size = New System.Drawing.Size(59, 15)
        Me.Label280.TabIndex = 30
        Me.Label280.Text = "Number6"
        Appearance66.FontData.BoldAsString = "False"
        Appearance66.FontData.Name = "Courier New"
        Me.uceMiscNum5.Appearance = Appearance66
        CType(Me.uceMiscNum5, System.Windows.Forms.Control).Font = New System.Drawing.Font("Courier New", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.uceMiscNum5.FormatString = "#,##0.00;-#,##0.00"
        CType(Me.uceMiscNum5, System.Windows.Forms.Control).Location = New System.Drawing.Point(74, 369)
        Me.uceMiscNum5.MaskInput = "-nnn,nnn,nnn.nn"
        CType(Me.uceMiscNum5, System.Windows.Forms.Control).Name = "uceMiscNum5"
        Me.uceMiscNum5.PromptChar = Global.Microsoft.VisualBasic.ChrW(32)
        CType(Me.uceMiscNum5, System.Windows.Forms.Control).Size = New System.Drawing.Size(112, 23)
        CType(Me.uceMiscNum5, System.Windows.Forms.Control).TabIndex = 29
        Me.uceMiscNum5.TabNavigation = Infragistics.Win.UltraWinMaskedEdit.MaskedEditTabNavigation.NextControl
        Me.Label281.AutoSize = True
        Me.Label281.Location = New System.Drawing.Point(8, 372)
        Me.Label281.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label281.Name = "Label281"
        Me.Label281.Size = New System.Drawing.Size(59, 15)
        Me.Label281.TabIndex = 28
        Me.Label281.Text = "Number5"
        Appearance67.FontData.BoldAsString = "False"
        Appearance67.FontData.Name = "Courier New"
        Me.uceMiscNum4.Appearance = Appearance67
        CType(Me.uceMiscNum4, System.Windows.Forms.Control).Font = New System.Drawing.Font("Courier New", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.uceMiscNum4.FormatString = "#,##0.00;-#,##0.00"
        CType(Me.uceMiscNum4, System.Windows.Forms.Control).Location = New System.Drawing.Point(303, 340)
        Me.uceMiscNum4.MaskInput = "-nnn,nnn,nnn.nn"
        CType(Me.uceMiscNum4, System.Windows.Forms.Control).Name = "uceMiscNum4"
        Me.uceMiscNum4.PromptChar = Global.Microsoft.VisualBasic.ChrW(32)
        CType(Me.uceMiscNum4, System.Windows.Forms.Control).Size = New System.Drawing.Size(112, 23)
        CType(Me.uceMiscNum4, System.Windows.Forms.Control).TabIndex = 27
        Me.uceMiscNum4.TabNavigation = Infragistics.Win.UltraWinMaskedEdit.MaskedEditTabNavigation.NextControl
        Me.Label278.AutoSize = True
        Me.Label278.Location = New System.Drawing.Point(237, 343)
        Me.Label278.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label278.Name = "Label278"
        Me.Label278.Size = New System.Drawing.Size(59, 15)
        Me.Label278.TabIndex = 26
        Me.Label278.Text = "Number4"
        Appearance68.FontData.BoldAsString = "False"
        Appearance68.FontData.Name = "Courier New"
        Me.uceMiscNum3.Appearance = Appearance68
        CType(Me.uceMiscNum3, System.Windows.Forms.Control).Font = New System.Drawing.Font("Courier New", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.uceMiscNum3.FormatString = "#,##0.00;-#,##0.00"
        CType(Me.uceMiscNum3, System.Windows.Forms.Control).Location = New System.Drawing.Point(74, 340)
        Me.uceMiscNum3.MaskInput = "-nnn,nnn,nnn.nn"
        CType(Me.uceMiscNum3, System.Windows.Forms.Control).Name = "uceMiscNum3"
        Me.uceMiscNum3.PromptChar = Global.Microsoft.VisualBasic.ChrW(32)
        CType(Me.uceMiscNum3, System.Windows.Forms.Control).Size = New System.Drawing.Size(112, 23)
        CType(Me.uceMiscNum3, System.Windows.Forms.Control).TabIndex = 25
        Me.uceMiscNum3.TabNavigation = Infragistics.Win.UltraWinMaskedEdit.MaskedEditTabNavigation.NextControl
        Me.Label279.AutoSize = True
        Me.Label279.Location = New System.Drawing.Point(8, 343)
        Me.Label279.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label279.Name = "Label279"
        Me.Label279.Size = New System.Drawing.Size(59, 15)
        Me.Label279.TabIndex = 24
        Me.Label279.Text = "Number3"
        Appearance69.FontData.BoldAsString = "False"
        Appearance69.FontData.Name = "Courier New"
        Me.uceMiscNum2.Appearance = Appearance69
        CType(Me.uceMiscNum2, System.Windows.Forms.Control).Font = New System.Drawing.Font("Courier New", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.uceMiscNum2.FormatString = "#,##0.00;-#,##0.00"
        CType(Me.uceMiscNum2, System.Windows.Forms.Control).Location = New System.Drawing.Point(303, 311)
        Me.uceMiscNum2.MaskInput = "-nnn,nnn,nnn.nn"
        CType(Me.uceMiscNum2, System.Windows.Forms.Control).Name = "uceMiscNum2"
        Me.uceMiscNum2.PromptChar = Global.Microsoft.VisualBasic.ChrW(32)
        CType(Me.uceMiscNum2, System.Windows.Forms.Control).Size = New System.Drawing.Size(112, 23)
        CType(Me.uceMiscNum2, System.Windows.Forms.Control).TabIndex = 23
        Me.uceMiscNum2.TabNavigation = Infragistics.Win.UltraWinMaskedEdit.MaskedEditTabNavigation.NextControl
        Me.Label277.AutoSize = True
        Me.Label277.Location = New System.Drawing.Point(237, 314)
        Me.Label277.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label277.Name = "Label277"
        Me.Label277.Size = New System.Drawing.Size(59, 15)
        Me.Label277.TabIndex = 22
        Me.Label277.Text = "Number2"
        Me.Label275.AutoSize = True
        Me.Label275.Location = New System.Drawing.Point(20, 286)
        Me.Label275.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label275.Name = "Label275"
        Me.Label275.Size = New System.Drawing.Size(46, 15)
        Me.Label275.TabIndex = 18
        Me.Label275.Text = "Text10"
        Me.txtMiscText10.Font = New System.Drawing.Font("Courier New", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtMiscText10.Location = New System.Drawing.Point(74, 283)
        Me.txtMiscText10.Margin = New System.Windows.Forms.Padding(4)
        Me.txtMiscText10.Name = "txtMiscText10"
        Me.txtMiscText10.Size = New System.Drawing.Size(341, 21)
        Me.txtMiscText10.TabIndex = 19
        Me.Label276.AutoSize = True
        Me.Label276.Location = New System.Drawing.Point(27, 257)
        Me.Label276.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label276.Name = "Label276"
        Me.Label276.Size = New System.Drawing.Size(39, 15)
        Me.Label276.TabIndex = 16
        Me.Label276.Text = "Text9"
        Me.txtMiscText9.Font = New System.Drawing.Font("Courier New", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtMiscText9.Location = New System.Drawing.Point(74, 254)
        Me.txtMiscText9.Margin = New System.Windows.Forms.Padding(4)
        Me.txtMiscText9.Name = "txtMiscText9"
        Me.txtMiscText9.Size = New System.Drawing.Size(341, 21)
        Me.txtMiscText9.TabIndex = 17
        Me.Label269.AutoSize = True
        Me.Label269.Location = New System.Drawing.Point(27, 228)
        Me.Label269.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label269.Name = "Label269"
        Me.Label269.Size = New System.Drawing.Size(39, 15)
        Me.Label269.TabIndex = 14
        Me.Label269.Text = "Text8"
        Me.txtMiscText8.Font = New System.Drawing.Font("Courier New", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtMiscText8.Location = New System.Drawing.Point(74, 225)
        Me.txtMiscText8.Margin = New System.Windows.Forms.Padding(4)
        Me.txtMiscText8.Name = "txtMiscText8"
        Me.txtMiscText8.Size = New System.Drawing.Size(341, 21)
        Me.txtMiscText8.TabIndex = 15
        Me.Label270.AutoSize = True
        Me.Label270.Location = New System.Drawing.Point(27, 199)
        Me.Label270.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label270.Name = "Label270"
        Me.Label270.Size = New System.Drawing.Size(39, 15)
        Me.Label270.TabIndex = 12
        Me.Label270.Text = "Text7"
        Me.txtMiscText7.Font = New System.Drawing.Font("Courier New", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtMiscText7.Location = New System.Drawing.Point(74, 196)
        Me.txtMiscText7.Margin = New System.Windows.Forms.Padding(4)
        Me.txtMiscText7.Name = "txtMiscText7"
        Me.txtMiscText7.Size = New System.Drawing.Size(341, 21)
        Me.txtMiscText7.TabIndex = 13
        Me.Label271.AutoSize = True
        Me.Label271.Location = New System.Drawing.Point(27, 170)
        Me.Label271.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label271.Name = "Label271"
        Me.Label271.Size = New System.Drawing.Size(39, 15)
        Me.Label271.TabIndex = 10
        Me.Label271.Text = "Text6"
        Me.txtMiscText6.Font = New System.Drawing.Font("Courier New", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtMiscText6.Location = New System.Drawing.Point(74, 167)
        Me.txtMiscText6.Margin = New System.Windows.Forms.Padding(4)
        Me.txtMiscText6.Name = "txtMiscText6"
        Me.txtMiscText6.Size = New System.Drawing.Size(341, 21)
        Me.txtMiscText6.TabIndex = 11
        Me.Label273.AutoSize = True
        Me.Label273.Location = New System.Drawing.Point(27, 141)
        Me.Label273.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label273.Name = "Label273"
        Me.Label273.Size = New System.Drawing.Size(39, 15)
        Me.Label273.TabIndex = 8
        Me.Label273.Text = "Text5"
        Me.txtMiscText5.Font = New System.Drawing.Font("Courier New", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtMiscText5.Location = New System.Drawing.Point(74, 138)
        Me.txtMiscText5.Margin = New System.Windows.Forms.Padding(4)
        Me.txtMiscText5.Name = "txtMiscText5"
    End Sub

End Class
