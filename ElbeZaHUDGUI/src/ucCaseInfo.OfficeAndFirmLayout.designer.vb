Partial Class ucCaseInfo
    Inherits System.Windows.Forms.UserControl

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponentPart9()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(ucCaseInfo))
        Dim Appearance1 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim Appearance2 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim Appearance3 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim Appearance4 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim Appearance5 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim Appearance6 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim Appearance7 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim Appearance8 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        uceTaxOffice_Amt4.Location = New System.Drawing.Point(99, 268)
        uceTaxOffice_Amt4.MaskInput = "-nnn,nnn,nnn.nn"
        uceTaxOffice_Amt4.Name = "uceTaxOffice_Amt4"
        uceTaxOffice_Amt4.PromptChar = Global.Microsoft.VisualBasic.ChrW(32)
        uceTaxOffice_Amt4.Size = New System.Drawing.Size(112, 23)
        uceTaxOffice_Amt4.TabIndex = 33
        uceTaxOffice_Amt4.TabNavigation = Infragistics.Win.UltraWinMaskedEdit.MaskedEditTabNavigation.NextControl
        Appearance1.FontData.BoldAsString = "False"
        Appearance1.FontData.Name = "Courier New"
        uceTaxOffice_Amt3.Appearance = Appearance1
        uceTaxOffice_Amt3.Font = New System.Drawing.Font("Courier New", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        uceTaxOffice_Amt3.FormatString = "#,##0.00;-#,##0.00"
        uceTaxOffice_Amt3.Location = New System.Drawing.Point(99, 241)
        uceTaxOffice_Amt3.MaskInput = "-nnn,nnn,nnn.nn"
        uceTaxOffice_Amt3.Name = "uceTaxOffice_Amt3"
        uceTaxOffice_Amt3.PromptChar = Global.Microsoft.VisualBasic.ChrW(32)
        uceTaxOffice_Amt3.Size = New System.Drawing.Size(112, 23)
        uceTaxOffice_Amt3.TabIndex = 29
        uceTaxOffice_Amt3.TabNavigation = Infragistics.Win.UltraWinMaskedEdit.MaskedEditTabNavigation.NextControl
        Appearance2.FontData.BoldAsString = "False"
        Appearance2.FontData.Name = "Courier New"
        uceTaxOffice_Amt2.Appearance = Appearance2
        uceTaxOffice_Amt2.Font = New System.Drawing.Font("Courier New", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        uceTaxOffice_Amt2.FormatString = "#,##0.00;-#,##0.00"
        uceTaxOffice_Amt2.Location = New System.Drawing.Point(99, 214)
        uceTaxOffice_Amt2.MaskInput = "-nnn,nnn,nnn.nn"
        uceTaxOffice_Amt2.Name = "uceTaxOffice_Amt2"
        uceTaxOffice_Amt2.PromptChar = Global.Microsoft.VisualBasic.ChrW(32)
        uceTaxOffice_Amt2.Size = New System.Drawing.Size(112, 23)
        uceTaxOffice_Amt2.TabIndex = 25
        uceTaxOffice_Amt2.TabNavigation = Infragistics.Win.UltraWinMaskedEdit.MaskedEditTabNavigation.NextControl
        Appearance3.FontData.BoldAsString = "False"
        Appearance3.FontData.Name = "Courier New"
        uceTaxOffice_Amt1.Appearance = Appearance3
        uceTaxOffice_Amt1.Font = New System.Drawing.Font("Courier New", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        uceTaxOffice_Amt1.FormatString = "#,##0.00;-#,##0.00"
        uceTaxOffice_Amt1.Location = New System.Drawing.Point(99, 187)
        uceTaxOffice_Amt1.MaskInput = "-nnn,nnn,nnn.nn"
        uceTaxOffice_Amt1.Name = "uceTaxOffice_Amt1"
        uceTaxOffice_Amt1.PromptChar = Global.Microsoft.VisualBasic.ChrW(32)
        uceTaxOffice_Amt1.Size = New System.Drawing.Size(112, 23)
        uceTaxOffice_Amt1.TabIndex = 21
        uceTaxOffice_Amt1.TabNavigation = Infragistics.Win.UltraWinMaskedEdit.MaskedEditTabNavigation.NextControl
        Label379.AutoSize = True
        Label379.Location = New System.Drawing.Point(29, 79)
        Label379.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Label379.Name = "Label379"
        Label379.Size = New System.Drawing.Size(62, 15)
        Label379.TabIndex = 4
        Label379.Text = "Address2"
        txtTaxOffice_Desc4.Font = New System.Drawing.Font("Courier New", 9.0!)
        txtTaxOffice_Desc4.Location = New System.Drawing.Point(303, 268)
        txtTaxOffice_Desc4.Name = "txtTaxOffice_Desc4"
        txtTaxOffice_Desc4.Size = New System.Drawing.Size(203, 21)
        txtTaxOffice_Desc4.TabIndex = 35
        Label380.AutoSize = True
        Label380.Location = New System.Drawing.Point(218, 271)
        Label380.Name = "Label380"
        Label380.Size = New System.Drawing.Size(82, 15)
        Label380.TabIndex = 34
        Label380.Text = "Description 4"
        txtTaxOffice_Desc3.Font = New System.Drawing.Font("Courier New", 9.0!)
        txtTaxOffice_Desc3.Location = New System.Drawing.Point(303, 241)
        txtTaxOffice_Desc3.Name = "txtTaxOffice_Desc3"
        txtTaxOffice_Desc3.Size = New System.Drawing.Size(203, 21)
        txtTaxOffice_Desc3.TabIndex = 31
        Label381.AutoSize = True
        Label381.Location = New System.Drawing.Point(218, 244)
        Label381.Name = "Label381"
        Label381.Size = New System.Drawing.Size(82, 15)
        Label381.TabIndex = 30
        Label381.Text = "Description 3"
        txtTaxOffice_Desc2.Font = New System.Drawing.Font("Courier New", 9.0!)
        txtTaxOffice_Desc2.Location = New System.Drawing.Point(303, 214)
        txtTaxOffice_Desc2.Name = "txtTaxOffice_Desc2"
        txtTaxOffice_Desc2.Size = New System.Drawing.Size(203, 21)
        txtTaxOffice_Desc2.TabIndex = 27
        Label382.AutoSize = True
        Label382.Location = New System.Drawing.Point(218, 217)
        Label382.Name = "Label382"
        Label382.Size = New System.Drawing.Size(82, 15)
        Label382.TabIndex = 26
        Label382.Text = "Description 2"
        txtTaxOffice_Desc1.Font = New System.Drawing.Font("Courier New", 9.0!)
        txtTaxOffice_Desc1.Location = New System.Drawing.Point(303, 187)
        txtTaxOffice_Desc1.Name = "txtTaxOffice_Desc1"
        txtTaxOffice_Desc1.Size = New System.Drawing.Size(203, 21)
        txtTaxOffice_Desc1.TabIndex = 23
        Label383.AutoSize = True
        Label383.Location = New System.Drawing.Point(218, 190)
        Label383.Name = "Label383"
        Label383.Size = New System.Drawing.Size(82, 15)
        Label383.TabIndex = 22
        Label383.Text = "Description 1"
        txtTaxOffice_Email.Font = New System.Drawing.Font("Courier New", 9.0!)
        txtTaxOffice_Email.Location = New System.Drawing.Point(99, 160)
        txtTaxOffice_Email.Name = "txtTaxOffice_Email"
        txtTaxOffice_Email.Size = New System.Drawing.Size(322, 21)
        txtTaxOffice_Email.TabIndex = 19
        Label384.AutoSize = True
        Label384.Location = New System.Drawing.Point(53, 163)
        Label384.Name = "Label384"
        Label384.Size = New System.Drawing.Size(38, 15)
        Label384.TabIndex = 18
        Label384.Text = "Email"
        txtTaxOffice_Zip.Font = New System.Drawing.Font("Courier New", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        txtTaxOffice_Zip.Location = New System.Drawing.Point(377, 105)
        txtTaxOffice_Zip.Margin = New System.Windows.Forms.Padding(4)
        txtTaxOffice_Zip.Name = "txtTaxOffice_Zip"
        txtTaxOffice_Zip.Size = New System.Drawing.Size(82, 21)
        txtTaxOffice_Zip.TabIndex = 11
        Label385.AutoSize = True
        Label385.Location = New System.Drawing.Point(349, 108)
        Label385.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Label385.Name = "Label385"
        Label385.Size = New System.Drawing.Size(24, 15)
        Label385.TabIndex = 10
        Label385.Text = "Zip"
        txtTaxOffice_State.CharacterCasing = System.Windows.Forms.CharacterCasing.Upper
        txtTaxOffice_State.Font = New System.Drawing.Font("Courier New", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        txtTaxOffice_State.Location = New System.Drawing.Point(303, 105)
        txtTaxOffice_State.Margin = New System.Windows.Forms.Padding(4)
        txtTaxOffice_State.MaxLength = 2
        txtTaxOffice_State.Name = "txtTaxOffice_State"
        txtTaxOffice_State.Size = New System.Drawing.Size(34, 21)
        txtTaxOffice_State.TabIndex = 9
        Label386.AutoSize = True
        Label386.Location = New System.Drawing.Point(262, 108)
        Label386.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Label386.Name = "Label386"
        Label386.Size = New System.Drawing.Size(37, 15)
        Label386.TabIndex = 8
        Label386.Text = "State"
        txtTaxOffice_City.Font = New System.Drawing.Font("Courier New", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        txtTaxOffice_City.Location = New System.Drawing.Point(99, 105)
        txtTaxOffice_City.Margin = New System.Windows.Forms.Padding(4)
        txtTaxOffice_City.Name = "txtTaxOffice_City"
        txtTaxOffice_City.Size = New System.Drawing.Size(151, 21)
        txtTaxOffice_City.TabIndex = 7
        Label387.AutoSize = True
        Label387.Location = New System.Drawing.Point(63, 108)
        Label387.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Label387.Name = "Label387"
        Label387.Size = New System.Drawing.Size(28, 15)
        Label387.TabIndex = 6
        Label387.Text = "City"
        txtTaxOffice_Add2.Font = New System.Drawing.Font("Courier New", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        txtTaxOffice_Add2.Location = New System.Drawing.Point(99, 76)
        txtTaxOffice_Add2.Margin = New System.Windows.Forms.Padding(4)
        txtTaxOffice_Add2.Name = "txtTaxOffice_Add2"
        txtTaxOffice_Add2.Size = New System.Drawing.Size(360, 21)
        txtTaxOffice_Add2.TabIndex = 5
        txtTaxOffice_Add1.Font = New System.Drawing.Font("Courier New", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        txtTaxOffice_Add1.Location = New System.Drawing.Point(99, 45)
        txtTaxOffice_Add1.Margin = New System.Windows.Forms.Padding(4)
        txtTaxOffice_Add1.Name = "txtTaxOffice_Add1"
        txtTaxOffice_Add1.Size = New System.Drawing.Size(360, 21)
        txtTaxOffice_Add1.TabIndex = 3
        Label388.AutoSize = True
        Label388.Location = New System.Drawing.Point(29, 48)
        Label388.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Label388.Name = "Label388"
        Label388.Size = New System.Drawing.Size(62, 15)
        Label388.TabIndex = 2
        Label388.Text = "Address1"
        txtTaxOffice_Name.Font = New System.Drawing.Font("Courier New", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        txtTaxOffice_Name.Location = New System.Drawing.Point(99, 17)
        txtTaxOffice_Name.Margin = New System.Windows.Forms.Padding(4)
        txtTaxOffice_Name.Name = "txtTaxOffice_Name"
        txtTaxOffice_Name.Size = New System.Drawing.Size(360, 21)
        txtTaxOffice_Name.TabIndex = 1
        Label389.AutoSize = True
        Label389.Location = New System.Drawing.Point(16, 20)
        Label389.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Label389.Name = "Label389"
        Label389.Size = New System.Drawing.Size(77, 15)
        Label389.TabIndex = 0
        Label389.Text = "Office Name"
        GroupBox18.Controls.Add(Me.btnRecOffice)
        GroupBox18.Controls.Add(Me.txtRecOfficeInstructions)
        GroupBox18.Controls.Add(Me.uceTotalRecAmount)
        GroupBox18.Controls.Add(Me.Label350)
        GroupBox18.Controls.Add(Me.Label351)
        GroupBox18.Controls.Add(Me.Label352)
        GroupBox18.Controls.Add(Me.txtRecOffice_Cell)
        GroupBox18.Controls.Add(Me.txtRecOffice_Fax)
        GroupBox18.Controls.Add(Me.txtRecOffice_Phone)
        GroupBox18.Controls.Add(Me.Label355)
        GroupBox18.Controls.Add(Me.Label378)
        GroupBox18.Controls.Add(Me.Label377)
        GroupBox18.Controls.Add(Me.Label369)
        GroupBox18.Controls.Add(Me.Label354)
        GroupBox18.Controls.Add(Me.Label365)
        GroupBox18.Controls.Add(Me.uceRecOffice_Amt4)
        GroupBox18.Controls.Add(Me.uceRecOffice_Amt3)
        GroupBox18.Controls.Add(Me.uceRecOffice_Amt2)
        GroupBox18.Controls.Add(Me.uceRecOffice_Amt1)
        GroupBox18.Controls.Add(Me.Label368)
        GroupBox18.Controls.Add(Me.txtRecOffice_Desc4)
        GroupBox18.Controls.Add(Me.Label376)
        GroupBox18.Controls.Add(Me.txtRecOffice_Desc3)
        GroupBox18.Controls.Add(Me.Label367)
        GroupBox18.Controls.Add(Me.txtRecOffice_Desc2)
        GroupBox18.Controls.Add(Me.Label353)
        GroupBox18.Controls.Add(Me.txtRecOffice_Desc1)
        GroupBox18.Controls.Add(Me.Label366)
        GroupBox18.Controls.Add(Me.txtRecOffice_Email)
        GroupBox18.Controls.Add(Me.Label370)
        GroupBox18.Controls.Add(Me.txtRecOffice_Zip)
        GroupBox18.Controls.Add(Me.Label371)
        GroupBox18.Controls.Add(Me.txtRecOffice_State)
        GroupBox18.Controls.Add(Me.Label372)
        GroupBox18.Controls.Add(Me.txtRecOffice_City)
        GroupBox18.Controls.Add(Me.Label373)
        GroupBox18.Controls.Add(Me.txtRecOffice_Add2)
        GroupBox18.Controls.Add(Me.txtRecOffice_Add1)
        GroupBox18.Controls.Add(Me.Label374)
        GroupBox18.Controls.Add(Me.txtRecOffice_Name)
        GroupBox18.Controls.Add(Me.Label375)
        GroupBox18.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        GroupBox18.Location = New System.Drawing.Point(7, 4)
        GroupBox18.Margin = New System.Windows.Forms.Padding(4)
        GroupBox18.Name = "GroupBox18"
        GroupBox18.Padding = New System.Windows.Forms.Padding(4)
        GroupBox18.Size = New System.Drawing.Size(518, 388)
        GroupBox18.TabIndex = 0
        GroupBox18.TabStop = False
        GroupBox18.Text = "Recording Office"
        btnRecOffice.Image = CType(resources.GetObject("btnRecOffice.Image"), System.Drawing.Image)
        btnRecOffice.Location = New System.Drawing.Point(472, 23)
        btnRecOffice.Margin = New System.Windows.Forms.Padding(4)
        btnRecOffice.Name = "btnRecOffice"
        btnRecOffice.Size = New System.Drawing.Size(34, 24)
        btnRecOffice.TabIndex = 40
        btnRecOffice.TabStop = False
        btnRecOffice.UseVisualStyleBackColor = True
        txtRecOfficeInstructions.Font = New System.Drawing.Font("Courier New", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        txtRecOfficeInstructions.Location = New System.Drawing.Point(99, 335)
        txtRecOfficeInstructions.Margin = New System.Windows.Forms.Padding(4)
        txtRecOfficeInstructions.Multiline = True
        txtRecOfficeInstructions.Name = "txtRecOfficeInstructions"
        txtRecOfficeInstructions.ScrollBars = System.Windows.Forms.ScrollBars.Vertical
        txtRecOfficeInstructions.Size = New System.Drawing.Size(407, 45)
        txtRecOfficeInstructions.TabIndex = 39
        Appearance4.BackColor = System.Drawing.Color.Red
        Appearance4.BackColorDisabled = System.Drawing.Color.Red
        Appearance4.FontData.BoldAsString = "False"
        Appearance4.FontData.Name = "Courier New"
        Appearance4.ForeColorDisabled = System.Drawing.Color.White
        uceTotalRecAmount.Appearance = Appearance4
        uceTotalRecAmount.BackColor = System.Drawing.Color.Red
        uceTotalRecAmount.Enabled = False
        uceTotalRecAmount.Font = New System.Drawing.Font("Courier New", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        uceTotalRecAmount.FormatString = "#,##0.00;-#,##0.00"
        uceTotalRecAmount.Location = New System.Drawing.Point(99, 305)
        uceTotalRecAmount.MaskInput = "-nnn,nnn,nnn.nn"
        uceTotalRecAmount.Name = "uceTotalRecAmount"
        uceTotalRecAmount.PromptChar = Global.Microsoft.VisualBasic.ChrW(32)
        uceTotalRecAmount.Size = New System.Drawing.Size(112, 23)
        uceTotalRecAmount.TabIndex = 37
        uceTotalRecAmount.TabNavigation = Infragistics.Win.UltraWinMaskedEdit.MaskedEditTabNavigation.NextControl
        uceTotalRecAmount.TabStop = False
        Label350.AutoSize = True
        Label350.Location = New System.Drawing.Point(364, 143)
        Label350.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Label350.Name = "Label350"
        Label350.Size = New System.Drawing.Size(28, 15)
        Label350.TabIndex = 16
        Label350.Text = "Cell"
        Label351.AutoSize = True
        Label351.Location = New System.Drawing.Point(217, 143)
        Label351.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Label351.Name = "Label351"
        Label351.Size = New System.Drawing.Size(27, 15)
        Label351.TabIndex = 14
        Label351.Text = "Fax"
        Label352.AutoSize = True
        Label352.Location = New System.Drawing.Point(49, 143)
        Label352.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Label352.Name = "Label352"
        Label352.Size = New System.Drawing.Size(43, 15)
        Label352.TabIndex = 12
        Label352.Text = "Phone"
        txtRecOffice_Cell.Font = New System.Drawing.Font("Courier New", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        txtRecOffice_Cell.Location = New System.Drawing.Point(395, 140)
        txtRecOffice_Cell.Margin = New System.Windows.Forms.Padding(4)
        txtRecOffice_Cell.MaxLength = 20
        txtRecOffice_Cell.Name = "txtRecOffice_Cell"
        txtRecOffice_Cell.Size = New System.Drawing.Size(111, 21)
        txtRecOffice_Cell.TabIndex = 17
        txtRecOffice_Fax.Font = New System.Drawing.Font("Courier New", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        txtRecOffice_Fax.Location = New System.Drawing.Point(248, 140)
        txtRecOffice_Fax.Margin = New System.Windows.Forms.Padding(4)
        txtRecOffice_Fax.MaxLength = 20
        txtRecOffice_Fax.Name = "txtRecOffice_Fax"
        txtRecOffice_Fax.Size = New System.Drawing.Size(111, 21)
        txtRecOffice_Fax.TabIndex = 15
        txtRecOffice_Phone.Font = New System.Drawing.Font("Courier New", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        txtRecOffice_Phone.Location = New System.Drawing.Point(99, 140)
        txtRecOffice_Phone.Margin = New System.Windows.Forms.Padding(4)
        txtRecOffice_Phone.MaxLength = 20
        txtRecOffice_Phone.Name = "txtRecOffice_Phone"
        txtRecOffice_Phone.Size = New System.Drawing.Size(111, 21)
        txtRecOffice_Phone.TabIndex = 13
        Label355.AutoSize = True
        Label355.Location = New System.Drawing.Point(21, 345)
        Label355.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Label355.Name = "Label355"
        Label355.Size = New System.Drawing.Size(75, 15)
        Label355.TabIndex = 38
        Label355.Text = "Instructions"
        Label378.AutoSize = True
        Label378.Location = New System.Drawing.Point(14, 308)
        Label378.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Label378.Name = "Label378"
        Label378.Size = New System.Drawing.Size(82, 15)
        Label378.TabIndex = 36
        Label378.Text = "Total Amount"
        Label377.AutoSize = True
        Label377.Location = New System.Drawing.Point(59, 279)
        Label377.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Label377.Name = "Label377"
        Label377.Size = New System.Drawing.Size(37, 15)
        Label377.TabIndex = 32
        Label377.Text = "Amt4"
        Label369.AutoSize = True
        Label369.Location = New System.Drawing.Point(59, 252)
        Label369.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Label369.Name = "Label369"
        Label369.Size = New System.Drawing.Size(37, 15)
        Label369.TabIndex = 28
        Label369.Text = "Amt3"
        Label354.AutoSize = True
        Label354.Location = New System.Drawing.Point(59, 225)
        Label354.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Label354.Name = "Label354"
        Label354.Size = New System.Drawing.Size(37, 15)
        Label354.TabIndex = 24
        Label354.Text = "Amt2"
        Label365.AutoSize = True
        Label365.Location = New System.Drawing.Point(59, 198)
        Label365.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Label365.Name = "Label365"
        Label365.Size = New System.Drawing.Size(37, 15)
        Label365.TabIndex = 20
        Label365.Text = "Amt1"
        Appearance5.FontData.BoldAsString = "False"
        Appearance5.FontData.Name = "Courier New"
        uceRecOffice_Amt4.Appearance = Appearance5
        uceRecOffice_Amt4.Font = New System.Drawing.Font("Courier New", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        uceRecOffice_Amt4.FormatString = "#,##0.00;-#,##0.00"
        uceRecOffice_Amt4.Location = New System.Drawing.Point(99, 276)
        uceRecOffice_Amt4.MaskInput = "-nnn,nnn,nnn.nn"
        uceRecOffice_Amt4.Name = "uceRecOffice_Amt4"
        uceRecOffice_Amt4.PromptChar = Global.Microsoft.VisualBasic.ChrW(32)
        uceRecOffice_Amt4.Size = New System.Drawing.Size(112, 23)
        uceRecOffice_Amt4.TabIndex = 33
        uceRecOffice_Amt4.TabNavigation = Infragistics.Win.UltraWinMaskedEdit.MaskedEditTabNavigation.NextControl
        Appearance6.FontData.BoldAsString = "False"
        Appearance6.FontData.Name = "Courier New"
        uceRecOffice_Amt3.Appearance = Appearance6
        uceRecOffice_Amt3.Font = New System.Drawing.Font("Courier New", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        uceRecOffice_Amt3.FormatString = "#,##0.00;-#,##0.00"
        uceRecOffice_Amt3.Location = New System.Drawing.Point(99, 249)
        uceRecOffice_Amt3.MaskInput = "-nnn,nnn,nnn.nn"
        uceRecOffice_Amt3.Name = "uceRecOffice_Amt3"
        uceRecOffice_Amt3.PromptChar = Global.Microsoft.VisualBasic.ChrW(32)
        uceRecOffice_Amt3.Size = New System.Drawing.Size(112, 23)
        uceRecOffice_Amt3.TabIndex = 29
        uceRecOffice_Amt3.TabNavigation = Infragistics.Win.UltraWinMaskedEdit.MaskedEditTabNavigation.NextControl
        Appearance7.FontData.BoldAsString = "False"
        Appearance7.FontData.Name = "Courier New"
        uceRecOffice_Amt2.Appearance = Appearance7
        uceRecOffice_Amt2.Font = New System.Drawing.Font("Courier New", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        uceRecOffice_Amt2.FormatString = "#,##0.00;-#,##0.00"
        uceRecOffice_Amt2.Location = New System.Drawing.Point(99, 222)
        uceRecOffice_Amt2.MaskInput = "-nnn,nnn,nnn.nn"
        uceRecOffice_Amt2.Name = "uceRecOffice_Amt2"
        uceRecOffice_Amt2.PromptChar = Global.Microsoft.VisualBasic.ChrW(32)
        uceRecOffice_Amt2.Size = New System.Drawing.Size(112, 23)
        uceRecOffice_Amt2.TabIndex = 25
        uceRecOffice_Amt2.TabNavigation = Infragistics.Win.UltraWinMaskedEdit.MaskedEditTabNavigation.NextControl
        Appearance8.FontData.BoldAsString = "False"
        Appearance8.FontData.Name = "Courier New"
        uceRecOffice_Amt1.Appearance = Appearance8
        uceRecOffice_Amt1.Font = New System.Drawing.Font("Courier New", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        uceRecOffice_Amt1.FormatString = "#,##0.00;-#,##0.00"
        uceRecOffice_Amt1.Location = New System.Drawing.Point(99, 195)
        uceRecOffice_Amt1.MaskInput = "-nnn,nnn,nnn.nn"
        uceRecOffice_Amt1.Name = "uceRecOffice_Amt1"
        uceRecOffice_Amt1.PromptChar = Global.Microsoft.VisualBasic.ChrW(32)
        uceRecOffice_Amt1.Size = New System.Drawing.Size(112, 23)
        uceRecOffice_Amt1.TabIndex = 21
        uceRecOffice_Amt1.TabNavigation = Infragistics.Win.UltraWinMaskedEdit.MaskedEditTabNavigation.NextControl
        Label368.AutoSize = True
        Label368.Location = New System.Drawing.Point(29, 87)
        Label368.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Label368.Name = "Label368"
        Label368.Size = New System.Drawing.Size(62, 15)
        Label368.TabIndex = 4
        Label368.Text = "Address2"
        txtRecOffice_Desc4.Font = New System.Drawing.Font("Courier New", 9.0!)
        txtRecOffice_Desc4.Location = New System.Drawing.Point(303, 276)
        txtRecOffice_Desc4.Name = "txtRecOffice_Desc4"
        txtRecOffice_Desc4.Size = New System.Drawing.Size(203, 21)
        txtRecOffice_Desc4.TabIndex = 35
        Label376.AutoSize = True
        Label376.Location = New System.Drawing.Point(218, 279)
        Label376.Name = "Label376"
        Label376.Size = New System.Drawing.Size(82, 15)
        Label376.TabIndex = 34
        Label376.Text = "Description 4"
        txtRecOffice_Desc3.Font = New System.Drawing.Font("Courier New", 9.0!)
        txtRecOffice_Desc3.Location = New System.Drawing.Point(303, 249)
        txtRecOffice_Desc3.Name = "txtRecOffice_Desc3"
        txtRecOffice_Desc3.Size = New System.Drawing.Size(203, 21)
        txtRecOffice_Desc3.TabIndex = 31
        Label367.AutoSize = True
        Label367.Location = New System.Drawing.Point(218, 252)
        Label367.Name = "Label367"
        Label367.Size = New System.Drawing.Size(82, 15)
        Label367.TabIndex = 30
        Label367.Text = "Description 3"
        txtRecOffice_Desc2.Font = New System.Drawing.Font("Courier New", 9.0!)
        txtRecOffice_Desc2.Location = New System.Drawing.Point(303, 222)
        txtRecOffice_Desc2.Name = "txtRecOffice_Desc2"
        txtRecOffice_Desc2.Size = New System.Drawing.Size(203, 21)
        txtRecOffice_Desc2.TabIndex = 27
        Label353.AutoSize = True
        Label353.Location = New System.Drawing.Point(218, 225)
        Label353.Name = "Label353"
        Label353.Size = New System.Drawing.Size(82, 15)
        Label353.TabIndex = 26
        Label353.Text = "Description 2"
        txtRecOffice_Desc1.Font = New System.Drawing.Font("Courier New", 9.0!)
        txtRecOffice_Desc1.Location = New System.Drawing.Point(303, 195)
        txtRecOffice_Desc1.Name = "txtRecOffice_Desc1"
        txtRecOffice_Desc1.Size = New System.Drawing.Size(203, 21)
        txtRecOffice_Desc1.TabIndex = 23
        Label366.AutoSize = True
        Label366.Location = New System.Drawing.Point(218, 198)
        Label366.Name = "Label366"
        Label366.Size = New System.Drawing.Size(82, 15)
        Label366.TabIndex = 22
        Label366.Text = "Description 1"
        txtRecOffice_Email.Font = New System.Drawing.Font("Courier New", 9.0!)
        txtRecOffice_Email.Location = New System.Drawing.Point(99, 168)
        txtRecOffice_Email.Name = "txtRecOffice_Email"
        txtRecOffice_Email.Size = New System.Drawing.Size(322, 21)
        txtRecOffice_Email.TabIndex = 19
        Label370.AutoSize = True
        Label370.Location = New System.Drawing.Point(53, 171)
        Label370.Name = "Label370"
        Label370.Size = New System.Drawing.Size(38, 15)
        Label370.TabIndex = 18
        Label370.Text = "Email"
        txtRecOffice_Zip.Font = New System.Drawing.Font("Courier New", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        txtRecOffice_Zip.Location = New System.Drawing.Point(377, 113)
        txtRecOffice_Zip.Margin = New System.Windows.Forms.Padding(4)
        txtRecOffice_Zip.Name = "txtRecOffice_Zip"
        txtRecOffice_Zip.Size = New System.Drawing.Size(82, 21)
        txtRecOffice_Zip.TabIndex = 11
        Label371.AutoSize = True
        Label371.Location = New System.Drawing.Point(349, 116)
        Label371.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Label371.Name = "Label371"
        Label371.Size = New System.Drawing.Size(24, 15)
        Label371.TabIndex = 10
        Label371.Text = "Zip"
        txtRecOffice_State.CharacterCasing = System.Windows.Forms.CharacterCasing.Upper
        txtRecOffice_State.Font = New System.Drawing.Font("Courier New", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        txtRecOffice_State.Location = New System.Drawing.Point(303, 113)
        txtRecOffice_State.Margin = New System.Windows.Forms.Padding(4)
        txtRecOffice_State.MaxLength = 2
        txtRecOffice_State.Name = "txtRecOffice_State"
        txtRecOffice_State.Size = New System.Drawing.Size(34, 21)
        txtRecOffice_State.TabIndex = 9
        Label372.AutoSize = True
        Label372.Location = New System.Drawing.Point(262, 116)
        Label372.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Label372.Name = "Label372"
        Label372.Size = New System.Drawing.Size(37, 15)
        Label372.TabIndex = 8
        Label372.Text = "State"
        txtRecOffice_City.Font = New System.Drawing.Font("Courier New", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        txtRecOffice_City.Location = New System.Drawing.Point(99, 113)
        txtRecOffice_City.Margin = New System.Windows.Forms.Padding(4)
        txtRecOffice_City.Name = "txtRecOffice_City"
        txtRecOffice_City.Size = New System.Drawing.Size(151, 21)
        txtRecOffice_City.TabIndex = 7
        Label373.AutoSize = True
        Label373.Location = New System.Drawing.Point(63, 116)
        Label373.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Label373.Name = "Label373"
        Label373.Size = New System.Drawing.Size(28, 15)
        Label373.TabIndex = 6
        Label373.Text = "City"
        txtRecOffice_Add2.Font = New System.Drawing.Font("Courier New", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        txtRecOffice_Add2.Location = New System.Drawing.Point(99, 84)
        txtRecOffice_Add2.Margin = New System.Windows.Forms.Padding(4)
        txtRecOffice_Add2.Name = "txtRecOffice_Add2"
        txtRecOffice_Add2.Size = New System.Drawing.Size(360, 21)
        txtRecOffice_Add2.TabIndex = 5
        txtRecOffice_Add1.Font = New System.Drawing.Font("Courier New", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        txtRecOffice_Add1.Location = New System.Drawing.Point(99, 53)
        txtRecOffice_Add1.Margin = New System.Windows.Forms.Padding(4)
        txtRecOffice_Add1.Name = "txtRecOffice_Add1"
        txtRecOffice_Add1.Size = New System.Drawing.Size(360, 21)
        txtRecOffice_Add1.TabIndex = 3
        Label374.AutoSize = True
        Label374.Location = New System.Drawing.Point(29, 56)
        Label374.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Label374.Name = "Label374"
        Label374.Size = New System.Drawing.Size(62, 15)
        Label374.TabIndex = 2
        Label374.Text = "Address1"
        txtRecOffice_Name.Font = New System.Drawing.Font("Courier New", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        txtRecOffice_Name.Location = New System.Drawing.Point(99, 25)
        txtRecOffice_Name.Margin = New System.Windows.Forms.Padding(4)
        txtRecOffice_Name.Name = "txtRecOffice_Name"
        txtRecOffice_Name.Size = New System.Drawing.Size(360, 21)
        txtRecOffice_Name.TabIndex = 1
        Label375.AutoSize = True
        Label375.Location = New System.Drawing.Point(16, 28)
        Label375.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Label375.Name = "Label375"
        Label375.Size = New System.Drawing.Size(77, 15)
        Label375.TabIndex = 0
        Label375.Text = "Office Name"
        tbFirm_.AutoScroll = True
        tbFirm_.Controls.Add(Me.txtYourFirmNotes)
        tbFirm_.Controls.Add(Me.Label302)
        tbFirm_.Controls.Add(Me.GroupBox22)
        tbFirm_.Location = New System.Drawing.Point(4, 40)
        tbFirm_.Name = "tbFirm_"
        tbFirm_.Padding = New System.Windows.Forms.Padding(3)
        tbFirm_.Size = New System.Drawing.Size(692, 782)
        tbFirm_.TabIndex = 9
        tbFirm_.Text = "Your Firm"
        tbFirm_.UseVisualStyleBackColor = True
        txtYourFirmNotes.Font = New System.Drawing.Font("Courier New", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        txtYourFirmNotes.Location = New System.Drawing.Point(6, 339)
        txtYourFirmNotes.Multiline = True
        txtYourFirmNotes.Name = "txtYourFirmNotes"
        txtYourFirmNotes.ScrollBars = System.Windows.Forms.ScrollBars.Vertical
        txtYourFirmNotes.Size = New System.Drawing.Size(680, 78)
        txtYourFirmNotes.TabIndex = 2
        Label302.AutoSize = True
        Label302.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Label302.Location = New System.Drawing.Point(7, 320)
        Label302.Name = "Label302"
        Label302.Size = New System.Drawing.Size(46, 15)
        Label302.TabIndex = 1
        Label302.Text = "Notes :"
        GroupBox22.Controls.Add(Me.Label226)
        GroupBox22.Controls.Add(Me.Label227)
        GroupBox22.Controls.Add(Me.Label345)
        GroupBox22.Controls.Add(Me.txtFirmCell)
        GroupBox22.Controls.Add(Me.txtFirmFax)
        GroupBox22.Controls.Add(Me.txtFirmPhone)
        GroupBox22.Controls.Add(Me.Label177)
        GroupBox22.Controls.Add(Me.txtFirmCounty)
        GroupBox22.Controls.Add(Me.txtSettleAgentTin)
        GroupBox22.Controls.Add(Me.Label165)
        GroupBox22.Controls.Add(Me.txtFirmParaName)
        GroupBox22.Controls.Add(Me.Label220)
        GroupBox22.Controls.Add(Me.Label221)
        GroupBox22.Controls.Add(Me.txtFirmWebSite)
        GroupBox22.Controls.Add(Me.Label222)
        GroupBox22.Controls.Add(Me.Label224)
        GroupBox22.Controls.Add(Me.txtFirmEmail)
        GroupBox22.Controls.Add(Me.Label225)
        GroupBox22.Controls.Add(Me.txtFirmZip)
        GroupBox22.Controls.Add(Me.Label228)
        GroupBox22.Controls.Add(Me.txtFirmState)
        GroupBox22.Controls.Add(Me.Label229)
        GroupBox22.Controls.Add(Me.txtFirmCity)
        GroupBox22.Controls.Add(Me.Label230)
        GroupBox22.Controls.Add(Me.txtFirmAdd2)
        GroupBox22.Controls.Add(Me.txtFirmAdd1)
        GroupBox22.Controls.Add(Me.Label231)
        GroupBox22.Controls.Add(Me.txtFirmName)
        GroupBox22.Controls.Add(Me.txtFirmAttName)
        GroupBox22.Controls.Add(Me.Label232)
        GroupBox22.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        GroupBox22.Location = New System.Drawing.Point(7, 7)
        GroupBox22.Margin = New System.Windows.Forms.Padding(4)
        GroupBox22.Name = "GroupBox22"
        GroupBox22.Padding = New System.Windows.Forms.Padding(4)
        GroupBox22.Size = New System.Drawing.Size(515, 309)
        GroupBox22.TabIndex = 0
        GroupBox22.TabStop = False
        GroupBox22.Text = "Firm"
        Label226.AutoSize = True
        Label226.Location = New System.Drawing.Point(364, 199)
        Label226.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Label226.Name = "Label226"
        Label226.Size = New System.Drawing.Size(28, 15)
        Label226.TabIndex = 22
        Label226.Text = "Cell"
        Label227.AutoSize = True
        Label227.Location = New System.Drawing.Point(217, 199)
        Label227.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Label227.Name = "Label227"
        Label227.Size = New System.Drawing.Size(27, 15)
        Label227.TabIndex = 20
        Label227.Text = "Fax"
        Label345.AutoSize = True
        Label345.Location = New System.Drawing.Point(49, 199)
        Label345.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Label345.Name = "Label345"
        Label345.Size = New System.Drawing.Size(43, 15)
        Label345.TabIndex = 18
        Label345.Text = "Phone"
        txtFirmCell.Font = New System.Drawing.Font("Courier New", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        txtFirmCell.Location = New System.Drawing.Point(395, 196)
        txtFirmCell.Margin = New System.Windows.Forms.Padding(4)
        txtFirmCell.MaxLength = 20
        txtFirmCell.Name = "txtFirmCell"
        txtFirmCell.Size = New System.Drawing.Size(111, 21)
        txtFirmCell.TabIndex = 23
        txtFirmFax.Font = New System.Drawing.Font("Courier New", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        txtFirmFax.Location = New System.Drawing.Point(248, 196)
        txtFirmFax.Margin = New System.Windows.Forms.Padding(4)
        txtFirmFax.MaxLength = 20
        txtFirmFax.Name = "txtFirmFax"
        txtFirmFax.Size = New System.Drawing.Size(111, 21)
        txtFirmFax.TabIndex = 21
        txtFirmPhone.Font = New System.Drawing.Font("Courier New", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        txtFirmPhone.Location = New System.Drawing.Point(99, 196)
        txtFirmPhone.Margin = New System.Windows.Forms.Padding(4)
        txtFirmPhone.MaxLength = 20
        txtFirmPhone.Name = "txtFirmPhone"
        txtFirmPhone.Size = New System.Drawing.Size(111, 21)
        txtFirmPhone.TabIndex = 19
        Label177.AutoSize = True
        Label177.Location = New System.Drawing.Point(45, 172)
        Label177.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Label177.Name = "Label177"
        Label177.Size = New System.Drawing.Size(46, 15)
        Label177.TabIndex = 16
        Label177.Text = "County"
        txtFirmCounty.Font = New System.Drawing.Font("Courier New", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        txtFirmCounty.Location = New System.Drawing.Point(99, 169)
        txtFirmCounty.Margin = New System.Windows.Forms.Padding(4)
        txtFirmCounty.Name = "txtFirmCounty"
        txtFirmCounty.Size = New System.Drawing.Size(199, 21)
        txtFirmCounty.TabIndex = 17
        txtSettleAgentTin.Font = New System.Drawing.Font("Courier New", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        txtSettleAgentTin.Location = New System.Drawing.Point(341, 22)
        txtSettleAgentTin.Margin = New System.Windows.Forms.Padding(4)
        txtSettleAgentTin.MaxLength = 11
        txtSettleAgentTin.Name = "txtSettleAgentTin"
        txtSettleAgentTin.Size = New System.Drawing.Size(118, 21)
        txtSettleAgentTin.TabIndex = 3
        Label165.AutoSize = True
        Label165.Location = New System.Drawing.Point(308, 25)
    End Sub

End Class
