Partial Class ucCaseInfo
    Inherits System.Windows.Forms.UserControl

    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponentPart4()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(ucCaseInfo))
        Dim Appearance1 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim Appearance2 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Label22.Size = New System.Drawing.Size(38, 15)
        Label22.TabIndex = 20
        Label22.Text = "Email"
        btnSeller1List.Image = CType(resources.GetObject("btnSeller1List.Image"), System.Drawing.Image)
        btnSeller1List.Location = New System.Drawing.Point(451, 18)
        btnSeller1List.Margin = New System.Windows.Forms.Padding(4)
        btnSeller1List.Name = "btnSeller1List"
        btnSeller1List.Size = New System.Drawing.Size(34, 24)
        btnSeller1List.TabIndex = 40
        btnSeller1List.TabStop = False
        btnSeller1List.UseVisualStyleBackColor = True
        txtSeller1TaxID.Font = New System.Drawing.Font("Courier New", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        txtSeller1TaxID.Location = New System.Drawing.Point(93, 210)
        txtSeller1TaxID.Margin = New System.Windows.Forms.Padding(4)
        txtSeller1TaxID.MaxLength = 11
        txtSeller1TaxID.Name = "txtSeller1TaxID"
        txtSeller1TaxID.Size = New System.Drawing.Size(103, 21)
        txtSeller1TaxID.TabIndex = 23
        Label193.AutoSize = True
        Label193.Location = New System.Drawing.Point(8, 213)
        Label193.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Label193.Name = "Label193"
        Label193.Size = New System.Drawing.Size(85, 15)
        Label193.TabIndex = 22
        Label193.Text = "Name1 Tax ID"
        txtSeller1Zip.Font = New System.Drawing.Font("Courier New", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        txtSeller1Zip.Location = New System.Drawing.Point(356, 129)
        txtSeller1Zip.Margin = New System.Windows.Forms.Padding(4)
        txtSeller1Zip.MaxLength = 10
        txtSeller1Zip.Name = "txtSeller1Zip"
        txtSeller1Zip.Size = New System.Drawing.Size(82, 21)
        txtSeller1Zip.TabIndex = 13
        Label15.AutoSize = True
        Label15.Location = New System.Drawing.Point(324, 132)
        Label15.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Label15.Name = "Label15"
        Label15.Size = New System.Drawing.Size(24, 15)
        Label15.TabIndex = 12
        Label15.Text = "Zip"
        txtSeller1State.CharacterCasing = System.Windows.Forms.CharacterCasing.Upper
        txtSeller1State.Font = New System.Drawing.Font("Courier New", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        txtSeller1State.Location = New System.Drawing.Point(282, 129)
        txtSeller1State.Margin = New System.Windows.Forms.Padding(4)
        txtSeller1State.MaxLength = 2
        txtSeller1State.Name = "txtSeller1State"
        txtSeller1State.Size = New System.Drawing.Size(34, 21)
        txtSeller1State.TabIndex = 11
        Label16.AutoSize = True
        Label16.Location = New System.Drawing.Point(237, 132)
        Label16.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Label16.Name = "Label16"
        Label16.Size = New System.Drawing.Size(37, 15)
        Label16.TabIndex = 10
        Label16.Text = "State"
        txtSeller1City.Font = New System.Drawing.Font("Courier New", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        txtSeller1City.Location = New System.Drawing.Point(78, 129)
        txtSeller1City.Margin = New System.Windows.Forms.Padding(4)
        txtSeller1City.MaxLength = 23
        txtSeller1City.Name = "txtSeller1City"
        txtSeller1City.Size = New System.Drawing.Size(151, 21)
        txtSeller1City.TabIndex = 9
        Label17.AutoSize = True
        Label17.Location = New System.Drawing.Point(42, 132)
        Label17.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Label17.Name = "Label17"
        Label17.Size = New System.Drawing.Size(28, 15)
        Label17.TabIndex = 8
        Label17.Text = "City"
        txtSeller1Add2.Font = New System.Drawing.Font("Courier New", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        txtSeller1Add2.Location = New System.Drawing.Point(78, 102)
        txtSeller1Add2.Margin = New System.Windows.Forms.Padding(4)
        txtSeller1Add2.MaxLength = 33
        txtSeller1Add2.Name = "txtSeller1Add2"
        txtSeller1Add2.Size = New System.Drawing.Size(360, 21)
        txtSeller1Add2.TabIndex = 7
        txtSeller1Add1.Font = New System.Drawing.Font("Courier New", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        txtSeller1Add1.Location = New System.Drawing.Point(78, 75)
        txtSeller1Add1.Margin = New System.Windows.Forms.Padding(4)
        txtSeller1Add1.MaxLength = 33
        txtSeller1Add1.Name = "txtSeller1Add1"
        txtSeller1Add1.Size = New System.Drawing.Size(360, 21)
        txtSeller1Add1.TabIndex = 5
        Label19.AutoSize = True
        Label19.Location = New System.Drawing.Point(8, 78)
        Label19.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Label19.Name = "Label19"
        Label19.Size = New System.Drawing.Size(62, 15)
        Label19.TabIndex = 4
        Label19.Text = "Address1"
        txtSeller1Name2.Font = New System.Drawing.Font("Courier New", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        txtSeller1Name2.Location = New System.Drawing.Point(78, 47)
        txtSeller1Name2.Margin = New System.Windows.Forms.Padding(4)
        txtSeller1Name2.Name = "txtSeller1Name2"
        txtSeller1Name2.Size = New System.Drawing.Size(360, 21)
        txtSeller1Name2.TabIndex = 3
        txtSeller1Name1.Font = New System.Drawing.Font("Courier New", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        txtSeller1Name1.Location = New System.Drawing.Point(78, 20)
        txtSeller1Name1.Margin = New System.Windows.Forms.Padding(4)
        txtSeller1Name1.Name = "txtSeller1Name1"
        txtSeller1Name1.Size = New System.Drawing.Size(360, 21)
        txtSeller1Name1.TabIndex = 1
        Label20.AutoSize = True
        Label20.Location = New System.Drawing.Point(23, 23)
        Label20.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Label20.Name = "Label20"
        Label20.Size = New System.Drawing.Size(47, 15)
        Label20.TabIndex = 0
        Label20.Text = "Name1"
        tbProperty_.AutoScroll = True
        tbProperty_.Controls.Add(Me.txtPropertyNotes)
        tbProperty_.Controls.Add(Me.Label183)
        tbProperty_.Controls.Add(Me.GroupBox6)
        tbProperty_.Controls.Add(Me.grpSurvey)
        tbProperty_.Controls.Add(Me.GroupBox11)
        tbProperty_.Location = New System.Drawing.Point(4, 40)
        tbProperty_.Name = "tbProperty_"
        tbProperty_.Padding = New System.Windows.Forms.Padding(3)
        tbProperty_.Size = New System.Drawing.Size(692, 782)
        tbProperty_.TabIndex = 3
        tbProperty_.Text = "Property"
        tbProperty_.UseVisualStyleBackColor = True
        txtPropertyNotes.Font = New System.Drawing.Font("Courier New", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        txtPropertyNotes.Location = New System.Drawing.Point(6, 638)
        txtPropertyNotes.Multiline = True
        txtPropertyNotes.Name = "txtPropertyNotes"
        txtPropertyNotes.ScrollBars = System.Windows.Forms.ScrollBars.Vertical
        txtPropertyNotes.Size = New System.Drawing.Size(680, 78)
        txtPropertyNotes.TabIndex = 4
        Label183.AutoSize = True
        Label183.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Label183.Location = New System.Drawing.Point(7, 619)
        Label183.Name = "Label183"
        Label183.Size = New System.Drawing.Size(46, 15)
        Label183.TabIndex = 3
        Label183.Text = "Notes :"
        GroupBox6.Controls.Add(Me.Label74)
        GroupBox6.Controls.Add(Me.dtpRecordingDate)
        GroupBox6.Controls.Add(Me.Label73)
        GroupBox6.Controls.Add(Me.dtpDeedDate)
        GroupBox6.Controls.Add(Me.Label72)
        GroupBox6.Controls.Add(Me.txtDeedPageNum)
        GroupBox6.Controls.Add(Me.Label71)
        GroupBox6.Controls.Add(Me.txtBookNum)
        GroupBox6.Controls.Add(Me.txtGrantor)
        GroupBox6.Controls.Add(Me.Label43)
        GroupBox6.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        GroupBox6.Location = New System.Drawing.Point(7, 516)
        GroupBox6.Name = "GroupBox6"
        GroupBox6.Size = New System.Drawing.Size(506, 100)
        GroupBox6.TabIndex = 2
        GroupBox6.TabStop = False
        GroupBox6.Text = "Prior Deed Info"
        Label74.AutoSize = True
        Label74.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Label74.Location = New System.Drawing.Point(211, 48)
        Label74.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Label74.Name = "Label74"
        Label74.Size = New System.Drawing.Size(96, 13)
        Label74.TabIndex = 4
        Label74.Text = "Recording Date"
        dtpRecordingDate.Font = New System.Drawing.Font("Courier New", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        dtpRecordingDate.Format = System.Windows.Forms.DateTimePickerFormat.[Short]
        dtpRecordingDate.Location = New System.Drawing.Point(312, 44)
        dtpRecordingDate.Name = "dtpRecordingDate"
        dtpRecordingDate.ShowCheckBox = True
        dtpRecordingDate.Size = New System.Drawing.Size(126, 21)
        dtpRecordingDate.TabIndex = 5
        Label73.AutoSize = True
        Label73.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Label73.Location = New System.Drawing.Point(3, 48)
        Label73.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Label73.Name = "Label73"
        Label73.Size = New System.Drawing.Size(68, 13)
        Label73.TabIndex = 2
        Label73.Text = "Deed Date"
        dtpDeedDate.Font = New System.Drawing.Font("Courier New", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        dtpDeedDate.Format = System.Windows.Forms.DateTimePickerFormat.[Short]
        dtpDeedDate.Location = New System.Drawing.Point(78, 44)
        dtpDeedDate.Name = "dtpDeedDate"
        dtpDeedDate.ShowCheckBox = True
        dtpDeedDate.Size = New System.Drawing.Size(126, 21)
        dtpDeedDate.TabIndex = 3
        Label72.AutoSize = True
        Label72.Location = New System.Drawing.Point(234, 75)
        Label72.Name = "Label72"
        Label72.Size = New System.Drawing.Size(48, 13)
        Label72.TabIndex = 8
        Label72.Text = "Page #"
        txtDeedPageNum.Font = New System.Drawing.Font("Courier New", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        txtDeedPageNum.Location = New System.Drawing.Point(287, 72)
        txtDeedPageNum.Margin = New System.Windows.Forms.Padding(4)
        txtDeedPageNum.Name = "txtDeedPageNum"
        txtDeedPageNum.Size = New System.Drawing.Size(151, 21)
        txtDeedPageNum.TabIndex = 9
        Label71.AutoSize = True
        Label71.Location = New System.Drawing.Point(23, 75)
        Label71.Name = "Label71"
        Label71.Size = New System.Drawing.Size(48, 13)
        Label71.TabIndex = 6
        Label71.Text = "Book #"
        txtBookNum.Font = New System.Drawing.Font("Courier New", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        txtBookNum.Location = New System.Drawing.Point(78, 72)
        txtBookNum.Margin = New System.Windows.Forms.Padding(4)
        txtBookNum.Name = "txtBookNum"
        txtBookNum.Size = New System.Drawing.Size(151, 21)
        txtBookNum.TabIndex = 7
        txtGrantor.Font = New System.Drawing.Font("Courier New", 9.0!)
        txtGrantor.Location = New System.Drawing.Point(78, 19)
        txtGrantor.Name = "txtGrantor"
        txtGrantor.Size = New System.Drawing.Size(360, 21)
        txtGrantor.TabIndex = 1
        Label43.AutoSize = True
        Label43.Location = New System.Drawing.Point(22, 23)
        Label43.Name = "Label43"
        Label43.Size = New System.Drawing.Size(49, 13)
        Label43.TabIndex = 0
        Label43.Text = "Grantor"
        grpSurvey.Controls.Add(Me.Label310)
        grpSurvey.Controls.Add(Me.Label311)
        grpSurvey.Controls.Add(Me.Label336)
        grpSurvey.Controls.Add(Me.txtSurveyCell)
        grpSurvey.Controls.Add(Me.txtSurveyFax)
        grpSurvey.Controls.Add(Me.txtSurveyPhone)
        grpSurvey.Controls.Add(Me.btnSurveyContactList)
        grpSurvey.Controls.Add(Me.Label317)
        grpSurvey.Controls.Add(Me.uceSurveyInvAmt)
        grpSurvey.Controls.Add(Me.Label318)
        grpSurvey.Controls.Add(Me.txtSurveyFileNum)
        grpSurvey.Controls.Add(Me.Label307)
        grpSurvey.Controls.Add(Me.Label308)
        grpSurvey.Controls.Add(Me.txtSurveyEmail)
        grpSurvey.Controls.Add(Me.Label309)
        grpSurvey.Controls.Add(Me.txtSurveyZip)
        grpSurvey.Controls.Add(Me.Label312)
        grpSurvey.Controls.Add(Me.txtSurveyState)
        grpSurvey.Controls.Add(Me.Label313)
        grpSurvey.Controls.Add(Me.txtSurveyCity)
        grpSurvey.Controls.Add(Me.Label314)
        grpSurvey.Controls.Add(Me.txtSurveyAdd2)
        grpSurvey.Controls.Add(Me.txtSurveyAdd1)
        grpSurvey.Controls.Add(Me.Label315)
        grpSurvey.Controls.Add(Me.txtSurveyFirmName)
        grpSurvey.Controls.Add(Me.txtSurveyName)
        grpSurvey.Controls.Add(Me.Label316)
        grpSurvey.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        grpSurvey.Location = New System.Drawing.Point(7, 237)
        grpSurvey.Margin = New System.Windows.Forms.Padding(4)
        grpSurvey.Name = "grpSurvey"
        grpSurvey.Padding = New System.Windows.Forms.Padding(4)
        grpSurvey.Size = New System.Drawing.Size(506, 276)
        grpSurvey.TabIndex = 1
        grpSurvey.TabStop = False
        grpSurvey.Text = "Survey"
        Label310.AutoSize = True
        Label310.Location = New System.Drawing.Point(356, 165)
        Label310.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Label310.Name = "Label310"
        Label310.Size = New System.Drawing.Size(28, 15)
        Label310.TabIndex = 18
        Label310.Text = "Cell"
        Label311.AutoSize = True
        Label311.Location = New System.Drawing.Point(209, 165)
        Label311.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Label311.Name = "Label311"
        Label311.Size = New System.Drawing.Size(27, 15)
        Label311.TabIndex = 16
        Label311.Text = "Fax"
        Label336.AutoSize = True
        Label336.Location = New System.Drawing.Point(41, 165)
        Label336.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Label336.Name = "Label336"
        Label336.Size = New System.Drawing.Size(43, 15)
        Label336.TabIndex = 14
        Label336.Text = "Phone"
        txtSurveyCell.Font = New System.Drawing.Font("Courier New", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        txtSurveyCell.Location = New System.Drawing.Point(387, 162)
        txtSurveyCell.Margin = New System.Windows.Forms.Padding(4)
        txtSurveyCell.MaxLength = 20
        txtSurveyCell.Name = "txtSurveyCell"
        txtSurveyCell.Size = New System.Drawing.Size(111, 21)
        txtSurveyCell.TabIndex = 19
        txtSurveyFax.Font = New System.Drawing.Font("Courier New", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        txtSurveyFax.Location = New System.Drawing.Point(240, 162)
        txtSurveyFax.Margin = New System.Windows.Forms.Padding(4)
        txtSurveyFax.MaxLength = 20
        txtSurveyFax.Name = "txtSurveyFax"
        txtSurveyFax.Size = New System.Drawing.Size(111, 21)
        txtSurveyFax.TabIndex = 17
        txtSurveyPhone.Font = New System.Drawing.Font("Courier New", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        txtSurveyPhone.Location = New System.Drawing.Point(91, 162)
        txtSurveyPhone.Margin = New System.Windows.Forms.Padding(4)
        txtSurveyPhone.MaxLength = 20
        txtSurveyPhone.Name = "txtSurveyPhone"
        txtSurveyPhone.Size = New System.Drawing.Size(111, 21)
        txtSurveyPhone.TabIndex = 15
        btnSurveyContactList.Image = CType(resources.GetObject("btnSurveyContactList.Image"), System.Drawing.Image)
        btnSurveyContactList.Location = New System.Drawing.Point(464, 15)
        btnSurveyContactList.Margin = New System.Windows.Forms.Padding(4)
        btnSurveyContactList.Name = "btnSurveyContactList"
        btnSurveyContactList.Size = New System.Drawing.Size(34, 24)
        btnSurveyContactList.TabIndex = 26
        btnSurveyContactList.TabStop = False
        btnSurveyContactList.UseVisualStyleBackColor = True
        Label317.AutoSize = True
        Label317.Location = New System.Drawing.Point(29, 248)
        Label317.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Label317.Name = "Label317"
        Label317.Size = New System.Drawing.Size(94, 15)
        Label317.TabIndex = 24
        Label317.Text = "Invoice Amount"
        Appearance1.FontData.BoldAsString = "False"
        Appearance1.FontData.Name = "Courier New"
        Me.uceSurveyInvAmt.Appearance = Appearance1
        Me.uceSurveyInvAmt.Font = New System.Drawing.Font("Courier New", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.uceSurveyInvAmt.FormatString = "#,##0.00;-#,##0.00"
        Me.uceSurveyInvAmt.Location = New System.Drawing.Point(130, 245)
        Me.uceSurveyInvAmt.MaskInput = "-nnn,nnn,nnn.nn"
        Me.uceSurveyInvAmt.Name = "uceSurveyInvAmt"
        Me.uceSurveyInvAmt.PromptChar = Global.Microsoft.VisualBasic.ChrW(32)
        Me.uceSurveyInvAmt.Size = New System.Drawing.Size(112, 23)
        Me.uceSurveyInvAmt.TabIndex = 25
        Me.uceSurveyInvAmt.TabNavigation = Infragistics.Win.UltraWinMaskedEdit.MaskedEditTabNavigation.NextSection
        Label318.AutoSize = True
        Label318.Location = New System.Drawing.Point(45, 220)
        Label318.Name = "Label318"
        Label318.Size = New System.Drawing.Size(36, 15)
        Label318.TabIndex = 22
        Label318.Text = "File #"
        txtSurveyFileNum.Font = New System.Drawing.Font("Courier New", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        txtSurveyFileNum.Location = New System.Drawing.Point(91, 217)
        txtSurveyFileNum.Margin = New System.Windows.Forms.Padding(4)
        txtSurveyFileNum.Name = "txtSurveyFileNum"
        txtSurveyFileNum.Size = New System.Drawing.Size(151, 21)
        txtSurveyFileNum.TabIndex = 23
        Label307.AutoSize = True
        Label307.Location = New System.Drawing.Point(25, 109)
        Label307.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Label307.Name = "Label307"
        Label307.Size = New System.Drawing.Size(62, 15)
        Label307.TabIndex = 6
        Label307.Text = "Address2"
        Label308.AutoSize = True
        Label308.Location = New System.Drawing.Point(54, 49)
        Label308.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Label308.Name = "Label308"
        Label308.Size = New System.Drawing.Size(32, 15)
        Label308.TabIndex = 2
        Label308.Text = "Firm"
        txtSurveyEmail.Font = New System.Drawing.Font("Courier New", 9.0!)
        txtSurveyEmail.Location = New System.Drawing.Point(91, 190)
        txtSurveyEmail.Name = "txtSurveyEmail"
        txtSurveyEmail.Size = New System.Drawing.Size(322, 21)
        txtSurveyEmail.TabIndex = 21
        Label309.AutoSize = True
        Label309.Location = New System.Drawing.Point(49, 193)
        Label309.Name = "Label309"
        Label309.Size = New System.Drawing.Size(38, 15)
        Label309.TabIndex = 20
        Label309.Text = "Email"
        txtSurveyZip.Font = New System.Drawing.Font("Courier New", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        txtSurveyZip.Location = New System.Drawing.Point(356, 135)
        txtSurveyZip.Margin = New System.Windows.Forms.Padding(4)
        txtSurveyZip.Name = "txtSurveyZip"
        txtSurveyZip.Size = New System.Drawing.Size(82, 21)
        txtSurveyZip.TabIndex = 13
        Label312.AutoSize = True
        Label312.Location = New System.Drawing.Point(328, 138)
        Label312.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Label312.Name = "Label312"
        Label312.Size = New System.Drawing.Size(24, 15)
        Label312.TabIndex = 12
        Label312.Text = "Zip"
        txtSurveyState.CharacterCasing = System.Windows.Forms.CharacterCasing.Upper
        txtSurveyState.Font = New System.Drawing.Font("Courier New", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        txtSurveyState.Location = New System.Drawing.Point(284, 135)
        txtSurveyState.Margin = New System.Windows.Forms.Padding(4)
        txtSurveyState.MaxLength = 2
        txtSurveyState.Name = "txtSurveyState"
        txtSurveyState.Size = New System.Drawing.Size(34, 21)
        txtSurveyState.TabIndex = 11
        Label313.AutoSize = True
        Label313.Location = New System.Drawing.Point(244, 138)
        Label313.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Label313.Name = "Label313"
        Label313.Size = New System.Drawing.Size(37, 15)
        Label313.TabIndex = 10
        Label313.Text = "State"
        txtSurveyCity.Font = New System.Drawing.Font("Courier New", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        txtSurveyCity.Location = New System.Drawing.Point(91, 135)
        txtSurveyCity.Margin = New System.Windows.Forms.Padding(4)
        txtSurveyCity.Name = "txtSurveyCity"
        txtSurveyCity.Size = New System.Drawing.Size(151, 21)
        txtSurveyCity.TabIndex = 9
        Label314.AutoSize = True
        Label314.Location = New System.Drawing.Point(59, 138)
        Label314.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Label314.Name = "Label314"
        Label314.Size = New System.Drawing.Size(28, 15)
        Label314.TabIndex = 8
        Label314.Text = "City"
        txtSurveyAdd2.Font = New System.Drawing.Font("Courier New", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        txtSurveyAdd2.Location = New System.Drawing.Point(91, 106)
        txtSurveyAdd2.Margin = New System.Windows.Forms.Padding(4)
        txtSurveyAdd2.Name = "txtSurveyAdd2"
        txtSurveyAdd2.Size = New System.Drawing.Size(347, 21)
        txtSurveyAdd2.TabIndex = 7
        txtSurveyAdd1.Font = New System.Drawing.Font("Courier New", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        txtSurveyAdd1.Location = New System.Drawing.Point(91, 75)
        txtSurveyAdd1.Margin = New System.Windows.Forms.Padding(4)
        txtSurveyAdd1.Name = "txtSurveyAdd1"
        txtSurveyAdd1.Size = New System.Drawing.Size(347, 21)
        txtSurveyAdd1.TabIndex = 5
        Label315.AutoSize = True
        Label315.Location = New System.Drawing.Point(26, 78)
        Label315.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Label315.Name = "Label315"
        Label315.Size = New System.Drawing.Size(62, 15)
        Label315.TabIndex = 4
        Label315.Text = "Address1"
        txtSurveyFirmName.Font = New System.Drawing.Font("Courier New", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        txtSurveyFirmName.Location = New System.Drawing.Point(91, 46)
        txtSurveyFirmName.Margin = New System.Windows.Forms.Padding(4)
        txtSurveyFirmName.Name = "txtSurveyFirmName"
        txtSurveyFirmName.Size = New System.Drawing.Size(347, 21)
        txtSurveyFirmName.TabIndex = 3
        txtSurveyName.Font = New System.Drawing.Font("Courier New", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        txtSurveyName.Location = New System.Drawing.Point(91, 17)
        txtSurveyName.Margin = New System.Windows.Forms.Padding(4)
        txtSurveyName.Name = "txtSurveyName"
        txtSurveyName.Size = New System.Drawing.Size(347, 21)
        txtSurveyName.TabIndex = 1
        Label316.AutoSize = True
        Label316.Location = New System.Drawing.Point(2, 20)
        Label316.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Label316.Name = "Label316"
        Label316.Size = New System.Drawing.Size(87, 15)
        Label316.TabIndex = 0
        Label316.Text = "Contact Name"
        GroupBox11.Controls.Add(Me.chkNewConstruction)
        GroupBox11.Controls.Add(Me.Label75)
        GroupBox11.Controls.Add(Me.uceAssessedValue)
        GroupBox11.Controls.Add(Me.cboUseType)
        GroupBox11.Controls.Add(Me.Label34)
        GroupBox11.Controls.Add(Me.Label35)
        GroupBox11.Controls.Add(Me.txtCounty)
        GroupBox11.Controls.Add(Me.txtIDNO)
        GroupBox11.Controls.Add(Me.Label117)
        GroupBox11.Controls.Add(Me.Label116)
        GroupBox11.Controls.Add(Me.Label111)
        GroupBox11.Controls.Add(Me.txtPropZip)
        GroupBox11.Controls.Add(Me.Label112)
        GroupBox11.Controls.Add(Me.txtPropState)
        GroupBox11.Controls.Add(Me.Label113)
        GroupBox11.Controls.Add(Me.txtPropCity)
        GroupBox11.Controls.Add(Me.Label114)
        GroupBox11.Controls.Add(Me.txtPropAdd2)
        GroupBox11.Controls.Add(Me.txtPropAdd1)
        GroupBox11.Controls.Add(Me.Label115)
        GroupBox11.Controls.Add(Me.txtPropBlockValue)
        GroupBox11.Controls.Add(Me.txtPropLotValue)
        GroupBox11.Controls.Add(Me.Label36)
        GroupBox11.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        GroupBox11.Location = New System.Drawing.Point(7, 7)
        GroupBox11.Margin = New System.Windows.Forms.Padding(4)
        GroupBox11.Name = "GroupBox11"
        GroupBox11.Padding = New System.Windows.Forms.Padding(4)
        GroupBox11.Size = New System.Drawing.Size(506, 228)
        GroupBox11.TabIndex = 0
        GroupBox11.TabStop = False
        GroupBox11.Text = "Property"
        chkNewConstruction.AutoSize = True
        chkNewConstruction.CheckAlign = System.Drawing.ContentAlignment.MiddleRight
        chkNewConstruction.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        chkNewConstruction.Location = New System.Drawing.Point(239, 198)
        chkNewConstruction.Name = "chkNewConstruction"
        chkNewConstruction.Size = New System.Drawing.Size(126, 17)
        chkNewConstruction.TabIndex = 22
        chkNewConstruction.Text = "New Construction"
        chkNewConstruction.UseVisualStyleBackColor = True
        Label75.AutoSize = True
        Label75.Location = New System.Drawing.Point(8, 198)
        Label75.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Label75.Name = "Label75"
        Label75.Size = New System.Drawing.Size(99, 15)
        Label75.TabIndex = 20
        Label75.Text = "Assessed Value"
        Appearance2.BackColor = System.Drawing.Color.Blue
        Appearance2.FontData.BoldAsString = "False"
        Appearance2.FontData.Name = "Courier New"
        Appearance2.ForeColor = System.Drawing.Color.White
        Me.uceAssessedValue.Appearance = Appearance2
        Me.uceAssessedValue.BackColor = System.Drawing.Color.Blue
        Me.uceAssessedValue.Font = New System.Drawing.Font("Courier New", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.uceAssessedValue.FormatString = "#,##0.00;-#,##0.00"
        Me.uceAssessedValue.Location = New System.Drawing.Point(116, 195)
        Me.uceAssessedValue.MaskInput = "-nnn,nnn,nnn.nn"
        Me.uceAssessedValue.Name = "uceAssessedValue"
        Me.uceAssessedValue.PromptChar = Global.Microsoft.VisualBasic.ChrW(32)
        Me.uceAssessedValue.Size = New System.Drawing.Size(112, 23)
        Me.uceAssessedValue.TabIndex = 21
        Me.uceAssessedValue.TabNavigation = Infragistics.Win.UltraWinMaskedEdit.MaskedEditTabNavigation.NextSection
        cboUseType.AutoCompleteMode = System.Windows.Forms.AutoCompleteMode.Suggest
        cboUseType.AutoCompleteSource = System.Windows.Forms.AutoCompleteSource.ListItems
        cboUseType.BackColor = System.Drawing.SystemColors.Window
        cboUseType.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        cboUseType.FormattingEnabled = True
        cboUseType.Location = New System.Drawing.Point(77, 168)
        cboUseType.Name = "cboUseType"
        cboUseType.Size = New System.Drawing.Size(360, 21)
        cboUseType.TabIndex = 19
        Label34.AutoSize = True
        Label34.Location = New System.Drawing.Point(23, 143)
        Label34.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Label34.Name = "Label34"
        Label34.Size = New System.Drawing.Size(46, 15)
        Label34.TabIndex = 14
        Label34.Text = "County"
        Label35.AutoSize = True
        Label35.Location = New System.Drawing.Point(236, 143)
        Label35.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Label35.Name = "Label35"
        Label35.Size = New System.Drawing.Size(70, 15)
        Label35.TabIndex = 16
        Label35.Text = "RE Tax ID #"
        txtCounty.Font = New System.Drawing.Font("Courier New", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        txtCounty.Location = New System.Drawing.Point(77, 140)
        txtCounty.Margin = New System.Windows.Forms.Padding(4)
        txtCounty.Name = "txtCounty"
        txtCounty.Size = New System.Drawing.Size(151, 21)
        txtCounty.TabIndex = 15
        txtIDNO.Font = New System.Drawing.Font("Courier New", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        txtIDNO.Location = New System.Drawing.Point(314, 140)
        txtIDNO.Margin = New System.Windows.Forms.Padding(4)
        txtIDNO.Name = "txtIDNO"
        txtIDNO.Size = New System.Drawing.Size(123, 21)
        txtIDNO.TabIndex = 17
        Label117.AutoSize = True
        Label117.Location = New System.Drawing.Point(30, 114)
        Label117.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Label117.Name = "Label117"
        Label117.Size = New System.Drawing.Size(39, 15)
        Label117.TabIndex = 10
        Label117.Text = "Block"
        Label116.AutoSize = True
        Label116.Location = New System.Drawing.Point(248, 114)
        Label116.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Label116.Name = "Label116"
        Label116.Size = New System.Drawing.Size(25, 15)
        Label116.TabIndex = 12
        Label116.Text = "Lot"
        Label111.AutoSize = True
        Label111.Location = New System.Drawing.Point(7, 56)
        Label111.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Label111.Name = "Label111"
        Label111.Size = New System.Drawing.Size(62, 15)
        Label111.TabIndex = 2
        Label111.Text = "Address2"
        txtPropZip.Font = New System.Drawing.Font("Courier New", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        txtPropZip.Location = New System.Drawing.Point(355, 82)
        txtPropZip.Margin = New System.Windows.Forms.Padding(4)
        txtPropZip.MaxLength = 10
        txtPropZip.Name = "txtPropZip"
        txtPropZip.Size = New System.Drawing.Size(82, 21)
        txtPropZip.TabIndex = 9
        Label112.AutoSize = True
        Label112.Location = New System.Drawing.Point(323, 85)
        Label112.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Label112.Name = "Label112"
        Label112.Size = New System.Drawing.Size(24, 15)
        Label112.TabIndex = 8
        Label112.Text = "Zip"
        txtPropState.CharacterCasing = System.Windows.Forms.CharacterCasing.Upper
        txtPropState.Font = New System.Drawing.Font("Courier New", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        txtPropState.Location = New System.Drawing.Point(281, 82)
        txtPropState.Margin = New System.Windows.Forms.Padding(4)
        txtPropState.MaxLength = 2
        txtPropState.Name = "txtPropState"
        txtPropState.Size = New System.Drawing.Size(34, 21)
        txtPropState.TabIndex = 7
        Label113.AutoSize = True
        Label113.Location = New System.Drawing.Point(236, 85)
        Label113.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Label113.Name = "Label113"
        Label113.Size = New System.Drawing.Size(37, 15)
        Label113.TabIndex = 6
        Label113.Text = "State"
        txtPropCity.Font = New System.Drawing.Font("Courier New", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        txtPropCity.Location = New System.Drawing.Point(77, 82)
        txtPropCity.Margin = New System.Windows.Forms.Padding(4)
        txtPropCity.MaxLength = 23
        txtPropCity.Name = "txtPropCity"
        txtPropCity.Size = New System.Drawing.Size(151, 21)
        txtPropCity.TabIndex = 5
        Label114.AutoSize = True
        Label114.Location = New System.Drawing.Point(41, 85)
        Label114.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Label114.Name = "Label114"
        Label114.Size = New System.Drawing.Size(28, 15)
        Label114.TabIndex = 4
        Label114.Text = "City"
        txtPropAdd2.Font = New System.Drawing.Font("Courier New", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        txtPropAdd2.Location = New System.Drawing.Point(77, 53)
        txtPropAdd2.Margin = New System.Windows.Forms.Padding(4)
        txtPropAdd2.MaxLength = 33
        txtPropAdd2.Name = "txtPropAdd2"
        txtPropAdd2.Size = New System.Drawing.Size(360, 21)
        txtPropAdd2.TabIndex = 3
        txtPropAdd1.Font = New System.Drawing.Font("Courier New", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        txtPropAdd1.Location = New System.Drawing.Point(77, 22)
        txtPropAdd1.Margin = New System.Windows.Forms.Padding(4)
        txtPropAdd1.MaxLength = 33
        txtPropAdd1.Name = "txtPropAdd1"
        txtPropAdd1.Size = New System.Drawing.Size(360, 21)
        txtPropAdd1.TabIndex = 1
        Label115.AutoSize = True
        Label115.Location = New System.Drawing.Point(7, 25)
        Label115.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Label115.Name = "Label115"
        Label115.Size = New System.Drawing.Size(62, 15)
        Label115.TabIndex = 0
        Label115.Text = "Address1"
        txtPropBlockValue.Font = New System.Drawing.Font("Courier New", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        txtPropBlockValue.Location = New System.Drawing.Point(77, 111)
        txtPropBlockValue.Margin = New System.Windows.Forms.Padding(4)
        txtPropBlockValue.MaxLength = 27
        txtPropBlockValue.Name = "txtPropBlockValue"
        txtPropBlockValue.Size = New System.Drawing.Size(151, 21)
        txtPropBlockValue.TabIndex = 11
        txtPropLotValue.Font = New System.Drawing.Font("Courier New", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        txtPropLotValue.Location = New System.Drawing.Point(281, 111)
        txtPropLotValue.Margin = New System.Windows.Forms.Padding(4)
        txtPropLotValue.MaxLength = 29
        txtPropLotValue.Name = "txtPropLotValue"
        txtPropLotValue.Size = New System.Drawing.Size(156, 21)
        txtPropLotValue.TabIndex = 13
        Label36.AutoSize = True
        Label36.Location = New System.Drawing.Point(6, 170)
        Label36.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Label36.Name = "Label36"
        Label36.Size = New System.Drawing.Size(73, 15)
        Label36.TabIndex = 18
        Label36.Text = "Type of Use"
        tbPayment_.AutoScroll = True
        tbPayment_.Controls.Add(Me.txtMtgPayOffNotes)
        tbPayment_.Controls.Add(Me.Label297)
        tbPayment_.Controls.Add(Me.GroupBox9)
        tbPayment_.Controls.Add(Me.GroupBox7)
        tbPayment_.Location = New System.Drawing.Point(4, 40)
        tbPayment_.Name = "tbPayment_"
        tbPayment_.Padding = New System.Windows.Forms.Padding(3)
        tbPayment_.Size = New System.Drawing.Size(692, 782)
        tbPayment_.TabIndex = 4
        tbPayment_.Text = "Mtg Payoff"
        tbPayment_.UseVisualStyleBackColor = True
        txtMtgPayOffNotes.Font = New System.Drawing.Font("Courier New", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        txtMtgPayOffNotes.Location = New System.Drawing.Point(6, 925)
        txtMtgPayOffNotes.Multiline = True
        txtMtgPayOffNotes.Name = "txtMtgPayOffNotes"
        txtMtgPayOffNotes.ScrollBars = System.Windows.Forms.ScrollBars.Vertical
        txtMtgPayOffNotes.Size = New System.Drawing.Size(645, 78)
        txtMtgPayOffNotes.TabIndex = 3
        Label297.AutoSize = True
        Label297.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Label297.Location = New System.Drawing.Point(7, 906)
        Label297.Name = "Label297"
        Label297.Size = New System.Drawing.Size(46, 15)
        Label297.TabIndex = 2
        Label297.Text = "Notes :"
        GroupBox9.Controls.Add(Me.Label104)
        GroupBox9.Controls.Add(Me.Label105)
        GroupBox9.Controls.Add(Me.Label349)
        GroupBox9.Controls.Add(Me.txtMort2Cell)
        GroupBox9.Controls.Add(Me.txtMort2Fax)
        GroupBox9.Controls.Add(Me.txtMort2Phone)
        GroupBox9.Controls.Add(Me.btnPay2List)
        GroupBox9.Controls.Add(Me.grpMortPayoff2)
        GroupBox9.Controls.Add(Me.Label98)
        GroupBox9.Controls.Add(Me.uceMort2Act1Amt)
        GroupBox9.Controls.Add(Me.txtMort2Act1Num)
        GroupBox9.Controls.Add(Me.Label101)
        GroupBox9.Controls.Add(Me.Label102)
        GroupBox9.Controls.Add(Me.txtMort2Email)
        GroupBox9.Controls.Add(Me.Label103)
        GroupBox9.Controls.Add(Me.txtMort2Zip)
        GroupBox9.Controls.Add(Me.Label106)
        GroupBox9.Controls.Add(Me.txtMort2State)
        GroupBox9.Controls.Add(Me.Label107)
        GroupBox9.Controls.Add(Me.txtMort2City)
        GroupBox9.Controls.Add(Me.Label108)
        GroupBox9.Controls.Add(Me.txtMort2Add2)
        GroupBox9.Controls.Add(Me.txtMort2Add1)
        GroupBox9.Controls.Add(Me.Label109)
        GroupBox9.Controls.Add(Me.txtMort2ContactName)
        GroupBox9.Controls.Add(Me.Label306)
        GroupBox9.Controls.Add(Me.txtMort2Name)
        GroupBox9.Controls.Add(Me.Label110)
        GroupBox9.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        GroupBox9.Location = New System.Drawing.Point(7, 452)
        GroupBox9.Margin = New System.Windows.Forms.Padding(4)
        GroupBox9.Name = "GroupBox9"
    End Sub

End Class
