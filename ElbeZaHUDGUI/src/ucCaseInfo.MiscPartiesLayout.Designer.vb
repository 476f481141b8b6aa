Partial Class ucCaseInfo
    Inherits System.Windows.Forms.UserControl

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponentPart10()

        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(ucCaseInfo))
        Dim Appearance57 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim Appearance61 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim Appearance64 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Me.Label165.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label165.Name = "Label165"
        Me.Label165.Size = New System.Drawing.Size(25, 15)
        Me.Label165.TabIndex = 2
        Me.Label165.Text = "TIN"
        Me.txtFirmParaName.Font = New System.Drawing.Font("Courier New", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtFirmParaName.Location = New System.Drawing.Point(134, 281)
        Me.txtFirmParaName.Margin = New System.Windows.Forms.Padding(4)
        Me.txtFirmParaName.Name = "txtFirmParaName"
        Me.txtFirmParaName.Size = New System.Drawing.Size(287, 21)
        Me.txtFirmParaName.TabIndex = 29
        Me.Label220.AutoSize = True
        Me.Label220.Location = New System.Drawing.Point(29, 284)
        Me.Label220.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label220.Name = "Label220"
        Me.Label220.Size = New System.Drawing.Size(97, 15)
        Me.Label220.TabIndex = 28
        Me.Label220.Text = "Paralegal Name"
        Me.Label221.AutoSize = True
        Me.Label221.Location = New System.Drawing.Point(34, 255)
        Me.Label221.Name = "Label221"
        Me.Label221.Size = New System.Drawing.Size(58, 15)
        Me.Label221.TabIndex = 26
        Me.Label221.Text = "Web Site"
        Me.txtFirmWebSite.Font = New System.Drawing.Font("Courier New", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtFirmWebSite.Location = New System.Drawing.Point(99, 252)
        Me.txtFirmWebSite.Margin = New System.Windows.Forms.Padding(4)
        Me.txtFirmWebSite.Name = "txtFirmWebSite"
        Me.txtFirmWebSite.Size = New System.Drawing.Size(322, 21)
        Me.txtFirmWebSite.TabIndex = 27
        Me.Label222.AutoSize = True
        Me.Label222.Location = New System.Drawing.Point(29, 114)
        Me.Label222.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label222.Name = "Label222"
        Me.Label222.Size = New System.Drawing.Size(62, 15)
        Me.Label222.TabIndex = 8
        Me.Label222.Text = "Address2"
        Me.Label224.AutoSize = True
        Me.Label224.Location = New System.Drawing.Point(60, 54)
        Me.Label224.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label224.Name = "Label224"
        Me.Label224.Size = New System.Drawing.Size(32, 15)
        Me.Label224.TabIndex = 4
        Me.Label224.Text = "Firm"
        Me.txtFirmEmail.Font = New System.Drawing.Font("Courier New", 9.0!)
        Me.txtFirmEmail.Location = New System.Drawing.Point(99, 224)
        Me.txtFirmEmail.Name = "txtFirmEmail"
        Me.txtFirmEmail.Size = New System.Drawing.Size(322, 21)
        Me.txtFirmEmail.TabIndex = 25
        Me.Label225.AutoSize = True
        Me.Label225.Location = New System.Drawing.Point(53, 227)
        Me.Label225.Name = "Label225"
        Me.Label225.Size = New System.Drawing.Size(38, 15)
        Me.Label225.TabIndex = 24
        Me.Label225.Text = "Email"
        Me.txtFirmZip.Font = New System.Drawing.Font("Courier New", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtFirmZip.Location = New System.Drawing.Point(377, 140)
        Me.txtFirmZip.Margin = New System.Windows.Forms.Padding(4)
        Me.txtFirmZip.MaxLength = 10
        Me.txtFirmZip.Name = "txtFirmZip"
        Me.txtFirmZip.Size = New System.Drawing.Size(82, 21)
        Me.txtFirmZip.TabIndex = 15
        Me.Label228.AutoSize = True
        Me.Label228.Location = New System.Drawing.Point(345, 143)
        Me.Label228.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label228.Name = "Label228"
        Me.Label228.Size = New System.Drawing.Size(24, 15)
        Me.Label228.TabIndex = 14
        Me.Label228.Text = "Zip"
        Me.txtFirmState.CharacterCasing = System.Windows.Forms.CharacterCasing.Upper
        Me.txtFirmState.Font = New System.Drawing.Font("Courier New", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtFirmState.Location = New System.Drawing.Point(303, 140)
        Me.txtFirmState.Margin = New System.Windows.Forms.Padding(4)
        Me.txtFirmState.MaxLength = 2
        Me.txtFirmState.Name = "txtFirmState"
        Me.txtFirmState.Size = New System.Drawing.Size(34, 21)
        Me.txtFirmState.TabIndex = 13
        Me.Label229.AutoSize = True
        Me.Label229.Location = New System.Drawing.Point(258, 143)
        Me.Label229.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label229.Name = "Label229"
        Me.Label229.Size = New System.Drawing.Size(37, 15)
        Me.Label229.TabIndex = 12
        Me.Label229.Text = "State"
        Me.txtFirmCity.Font = New System.Drawing.Font("Courier New", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtFirmCity.Location = New System.Drawing.Point(99, 140)
        Me.txtFirmCity.Margin = New System.Windows.Forms.Padding(4)
        Me.txtFirmCity.Name = "txtFirmCity"
        Me.txtFirmCity.Size = New System.Drawing.Size(151, 21)
        Me.txtFirmCity.TabIndex = 11
        Me.Label230.AutoSize = True
        Me.Label230.Location = New System.Drawing.Point(63, 143)
        Me.Label230.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label230.Name = "Label230"
        Me.Label230.Size = New System.Drawing.Size(28, 15)
        Me.Label230.TabIndex = 10
        Me.Label230.Text = "City"
        Me.txtFirmAdd2.Font = New System.Drawing.Font("Courier New", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtFirmAdd2.Location = New System.Drawing.Point(99, 111)
        Me.txtFirmAdd2.Margin = New System.Windows.Forms.Padding(4)
        Me.txtFirmAdd2.Name = "txtFirmAdd2"
        Me.txtFirmAdd2.Size = New System.Drawing.Size(360, 21)
        Me.txtFirmAdd2.TabIndex = 9
        Me.txtFirmAdd1.Font = New System.Drawing.Font("Courier New", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtFirmAdd1.Location = New System.Drawing.Point(99, 80)
        Me.txtFirmAdd1.Margin = New System.Windows.Forms.Padding(4)
        Me.txtFirmAdd1.Name = "txtFirmAdd1"
        Me.txtFirmAdd1.Size = New System.Drawing.Size(360, 21)
        Me.txtFirmAdd1.TabIndex = 7
        Me.Label231.AutoSize = True
        Me.Label231.Location = New System.Drawing.Point(29, 83)
        Me.Label231.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label231.Name = "Label231"
        Me.Label231.Size = New System.Drawing.Size(62, 15)
        Me.Label231.TabIndex = 6
        Me.Label231.Text = "Address1"
        Me.txtFirmName.Font = New System.Drawing.Font("Courier New", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtFirmName.Location = New System.Drawing.Point(99, 51)
        Me.txtFirmName.Margin = New System.Windows.Forms.Padding(4)
        Me.txtFirmName.Name = "txtFirmName"
        Me.txtFirmName.Size = New System.Drawing.Size(360, 21)
        Me.txtFirmName.TabIndex = 5
        Me.txtFirmAttName.Font = New System.Drawing.Font("Courier New", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtFirmAttName.Location = New System.Drawing.Point(99, 22)
        Me.txtFirmAttName.Margin = New System.Windows.Forms.Padding(4)
        Me.txtFirmAttName.Name = "txtFirmAttName"
        Me.txtFirmAttName.Size = New System.Drawing.Size(201, 21)
        Me.txtFirmAttName.TabIndex = 1
        Me.Label232.AutoSize = True
        Me.Label232.Location = New System.Drawing.Point(9, 25)
        Me.Label232.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label232.Name = "Label232"
        Me.Label232.Size = New System.Drawing.Size(87, 15)
        Me.Label232.TabIndex = 0
        Me.Label232.Text = "Contact Name"
        Me.tbMiscParties_.AutoScroll = True
        Me.tbMiscParties_.Controls.Add(Me.txtMiscPartiesNotes)
        Me.tbMiscParties_.Controls.Add(Me.Label303)
        Me.tbMiscParties_.Controls.Add(Me.GroupBox25)
        Me.tbMiscParties_.Controls.Add(Me.GroupBox24)
        Me.tbMiscParties_.Controls.Add(Me.GroupBox23)
        Me.tbMiscParties_.Location = New System.Drawing.Point(4, 40)
        Me.tbMiscParties_.Name = "tbMiscParties_"
        Me.tbMiscParties_.Padding = New System.Windows.Forms.Padding(3)
        Me.tbMiscParties_.Size = New System.Drawing.Size(692, 782)
        Me.tbMiscParties_.TabIndex = 10
        Me.tbMiscParties_.Text = "Misc Parties"
        Me.tbMiscParties_.UseVisualStyleBackColor = True
        Me.txtMiscPartiesNotes.Font = New System.Drawing.Font("Courier New", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtMiscPartiesNotes.Location = New System.Drawing.Point(6, 865)
        Me.txtMiscPartiesNotes.Multiline = True
        Me.txtMiscPartiesNotes.Name = "txtMiscPartiesNotes"
        Me.txtMiscPartiesNotes.ScrollBars = System.Windows.Forms.ScrollBars.Vertical
        Me.txtMiscPartiesNotes.Size = New System.Drawing.Size(664, 78)
        Me.txtMiscPartiesNotes.TabIndex = 4
        Me.Label303.AutoSize = True
        Me.Label303.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label303.Location = New System.Drawing.Point(6, 848)
        Me.Label303.Name = "Label303"
        Me.Label303.Size = New System.Drawing.Size(46, 15)
        Me.Label303.TabIndex = 3
        Me.Label303.Text = "Notes :"
        Me.GroupBox25.Controls.Add(Me.Label92)
        Me.GroupBox25.Controls.Add(Me.Label259)
        Me.GroupBox25.Controls.Add(Me.uceMisc3InvoiceAmt)
        Me.GroupBox25.Controls.Add(Me.Label260)
        Me.GroupBox25.Controls.Add(Me.Label348)
        Me.GroupBox25.Controls.Add(Me.txtMisc3Cell)
        Me.GroupBox25.Controls.Add(Me.txtMisc3Fax)
        Me.GroupBox25.Controls.Add(Me.txtMisc3Phone)
        Me.GroupBox25.Controls.Add(Me.btnMisc3List)
        Me.GroupBox25.Controls.Add(Me.Label255)
        Me.GroupBox25.Controls.Add(Me.txtMisc3FileNum)
        Me.GroupBox25.Controls.Add(Me.Label256)
        Me.GroupBox25.Controls.Add(Me.Label257)
        Me.GroupBox25.Controls.Add(Me.txtMisc3Email)
        Me.GroupBox25.Controls.Add(Me.Label258)
        Me.GroupBox25.Controls.Add(Me.txtMisc3Zip)
        Me.GroupBox25.Controls.Add(Me.Label261)
        Me.GroupBox25.Controls.Add(Me.txtMisc3State)
        Me.GroupBox25.Controls.Add(Me.Label262)
        Me.GroupBox25.Controls.Add(Me.txtMisc3City)
        Me.GroupBox25.Controls.Add(Me.Label263)
        Me.GroupBox25.Controls.Add(Me.txtMisc3Add2)
        Me.GroupBox25.Controls.Add(Me.txtMisc3Add1)
        Me.GroupBox25.Controls.Add(Me.Label264)
        Me.GroupBox25.Controls.Add(Me.txtMisc3Firm)
        Me.GroupBox25.Controls.Add(Me.txtMisc3Name)
        Me.GroupBox25.Controls.Add(Me.Label265)
        Me.GroupBox25.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.GroupBox25.Location = New System.Drawing.Point(6, 568)
        Me.GroupBox25.Margin = New System.Windows.Forms.Padding(4)
        Me.GroupBox25.Name = "GroupBox25"
        Me.GroupBox25.Padding = New System.Windows.Forms.Padding(4)
        Me.GroupBox25.Size = New System.Drawing.Size(514, 278)
        Me.GroupBox25.TabIndex = 2
        Me.GroupBox25.TabStop = False
        Me.GroupBox25.Text = "Misc3 Party"
        Me.Label92.AutoSize = True
        Me.Label92.Location = New System.Drawing.Point(22, 249)
        Me.Label92.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label92.Name = "Label92"
        Me.Label92.Size = New System.Drawing.Size(73, 15)
        Me.Label92.TabIndex = 26
        Me.Label92.Text = "Invoice Amt"
        Me.Label259.AutoSize = True
        Me.Label259.Location = New System.Drawing.Point(362, 166)
        Me.Label259.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label259.Name = "Label259"
        Me.Label259.Size = New System.Drawing.Size(28, 15)
        Me.Label259.TabIndex = 18
        Me.Label259.Text = "Cell"
        Appearance57.FontData.BoldAsString = "False"
        Appearance57.FontData.Name = "Courier New"
        Me.uceMisc3InvoiceAmt.Appearance = Appearance57
        Me.uceMisc3InvoiceAmt.Font = New System.Drawing.Font("Courier New", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.uceMisc3InvoiceAmt.FormatString = "#,##0.00;-#,##0.00"
        Me.uceMisc3InvoiceAmt.Location = New System.Drawing.Point(98, 246)
        Me.uceMisc3InvoiceAmt.MaskInput = "-nnn,nnn,nnn.nn"
        Me.uceMisc3InvoiceAmt.Name = "uceMisc3InvoiceAmt"
        Me.uceMisc3InvoiceAmt.PromptChar = Global.Microsoft.VisualBasic.ChrW(32)
        Me.uceMisc3InvoiceAmt.Size = New System.Drawing.Size(112, 23)
        Me.uceMisc3InvoiceAmt.TabIndex = 27
        Me.uceMisc3InvoiceAmt.TabNavigation = Infragistics.Win.UltraWinMaskedEdit.MaskedEditTabNavigation.NextControl
        Me.Label260.AutoSize = True
        Me.Label260.Location = New System.Drawing.Point(215, 166)
        Me.Label260.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label260.Name = "Label260"
        Me.Label260.Size = New System.Drawing.Size(27, 15)
        Me.Label260.TabIndex = 16
        Me.Label260.Text = "Fax"
        Me.Label348.AutoSize = True
        Me.Label348.Location = New System.Drawing.Point(47, 166)
        Me.Label348.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label348.Name = "Label348"
        Me.Label348.Size = New System.Drawing.Size(43, 15)
        Me.Label348.TabIndex = 14
        Me.Label348.Text = "Phone"
        Me.txtMisc3Cell.Font = New System.Drawing.Font("Courier New", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtMisc3Cell.Location = New System.Drawing.Point(393, 163)
        Me.txtMisc3Cell.Margin = New System.Windows.Forms.Padding(4)
        Me.txtMisc3Cell.MaxLength = 20
        Me.txtMisc3Cell.Name = "txtMisc3Cell"
        Me.txtMisc3Cell.Size = New System.Drawing.Size(111, 21)
        Me.txtMisc3Cell.TabIndex = 19
        Me.txtMisc3Fax.Font = New System.Drawing.Font("Courier New", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtMisc3Fax.Location = New System.Drawing.Point(246, 163)
        Me.txtMisc3Fax.Margin = New System.Windows.Forms.Padding(4)
        Me.txtMisc3Fax.MaxLength = 20
        Me.txtMisc3Fax.Name = "txtMisc3Fax"
        Me.txtMisc3Fax.Size = New System.Drawing.Size(111, 21)
        Me.txtMisc3Fax.TabIndex = 17
        Me.txtMisc3Phone.Font = New System.Drawing.Font("Courier New", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtMisc3Phone.Location = New System.Drawing.Point(97, 163)
        Me.txtMisc3Phone.Margin = New System.Windows.Forms.Padding(4)
        Me.txtMisc3Phone.MaxLength = 20
        Me.txtMisc3Phone.Name = "txtMisc3Phone"
        Me.txtMisc3Phone.Size = New System.Drawing.Size(111, 21)
        Me.txtMisc3Phone.TabIndex = 15
        Me.btnMisc3List.Image = CType(resources.GetObject("btnMisc3List.Image"), System.Drawing.Image)
        Me.btnMisc3List.Location = New System.Drawing.Point(470, 15)
        Me.btnMisc3List.Margin = New System.Windows.Forms.Padding(4)
        Me.btnMisc3List.Name = "btnMisc3List"
        Me.btnMisc3List.Size = New System.Drawing.Size(34, 24)
        Me.btnMisc3List.TabIndex = 24
        Me.btnMisc3List.TabStop = False
        Me.btnMisc3List.UseVisualStyleBackColor = True
        Me.Label255.AutoSize = True
        Me.Label255.Location = New System.Drawing.Point(54, 222)
        Me.Label255.Name = "Label255"
        Me.Label255.Size = New System.Drawing.Size(36, 15)
        Me.Label255.TabIndex = 22
        Me.Label255.Text = "File #"
        Me.txtMisc3FileNum.Font = New System.Drawing.Font("Courier New", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtMisc3FileNum.Location = New System.Drawing.Point(97, 219)
        Me.txtMisc3FileNum.Margin = New System.Windows.Forms.Padding(4)
        Me.txtMisc3FileNum.Name = "txtMisc3FileNum"
        Me.txtMisc3FileNum.Size = New System.Drawing.Size(151, 21)
        Me.txtMisc3FileNum.TabIndex = 23
        Me.Label256.AutoSize = True
        Me.Label256.Location = New System.Drawing.Point(27, 110)
        Me.Label256.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label256.Name = "Label256"
        Me.Label256.Size = New System.Drawing.Size(62, 15)
        Me.Label256.TabIndex = 6
        Me.Label256.Text = "Address2"
        Me.Label257.AutoSize = True
        Me.Label257.Location = New System.Drawing.Point(57, 50)
        Me.Label257.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label257.Name = "Label257"
        Me.Label257.Size = New System.Drawing.Size(32, 15)
        Me.Label257.TabIndex = 2
        Me.Label257.Text = "Firm"
        Me.txtMisc3Email.Font = New System.Drawing.Font("Courier New", 9.0!)
        Me.txtMisc3Email.Location = New System.Drawing.Point(97, 191)
        Me.txtMisc3Email.Name = "txtMisc3Email"
        Me.txtMisc3Email.Size = New System.Drawing.Size(322, 21)
        Me.txtMisc3Email.TabIndex = 21
        Me.Label258.AutoSize = True
        Me.Label258.Location = New System.Drawing.Point(51, 194)
        Me.Label258.Name = "Label258"
        Me.Label258.Size = New System.Drawing.Size(38, 15)
        Me.Label258.TabIndex = 20
        Me.Label258.Text = "Email"
        Me.txtMisc3Zip.Font = New System.Drawing.Font("Courier New", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtMisc3Zip.Location = New System.Drawing.Point(375, 136)
        Me.txtMisc3Zip.Margin = New System.Windows.Forms.Padding(4)
        Me.txtMisc3Zip.Name = "txtMisc3Zip"
        Me.txtMisc3Zip.Size = New System.Drawing.Size(82, 21)
        Me.txtMisc3Zip.TabIndex = 13
        Me.Label261.AutoSize = True
        Me.Label261.Location = New System.Drawing.Point(348, 139)
        Me.Label261.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label261.Name = "Label261"
        Me.Label261.Size = New System.Drawing.Size(24, 15)
        Me.Label261.TabIndex = 12
        Me.Label261.Text = "Zip"
        Me.txtMisc3State.CharacterCasing = System.Windows.Forms.CharacterCasing.Upper
        Me.txtMisc3State.Font = New System.Drawing.Font("Courier New", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtMisc3State.Location = New System.Drawing.Point(301, 136)
        Me.txtMisc3State.Margin = New System.Windows.Forms.Padding(4)
        Me.txtMisc3State.MaxLength = 2
        Me.txtMisc3State.Name = "txtMisc3State"
        Me.txtMisc3State.Size = New System.Drawing.Size(34, 21)
        Me.txtMisc3State.TabIndex = 11
        Me.Label262.AutoSize = True
        Me.Label262.Location = New System.Drawing.Point(261, 139)
        Me.Label262.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label262.Name = "Label262"
        Me.Label262.Size = New System.Drawing.Size(37, 15)
        Me.Label262.TabIndex = 10
        Me.Label262.Text = "State"
        Me.txtMisc3City.Font = New System.Drawing.Font("Courier New", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtMisc3City.Location = New System.Drawing.Point(97, 136)
        Me.txtMisc3City.Margin = New System.Windows.Forms.Padding(4)
        Me.txtMisc3City.Name = "txtMisc3City"
        Me.txtMisc3City.Size = New System.Drawing.Size(151, 21)
        Me.txtMisc3City.TabIndex = 9
        Me.Label263.AutoSize = True
        Me.Label263.Location = New System.Drawing.Point(61, 139)
        Me.Label263.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label263.Name = "Label263"
        Me.Label263.Size = New System.Drawing.Size(28, 15)
        Me.Label263.TabIndex = 8
        Me.Label263.Text = "City"
        Me.txtMisc3Add2.Font = New System.Drawing.Font("Courier New", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtMisc3Add2.Location = New System.Drawing.Point(97, 107)
        Me.txtMisc3Add2.Margin = New System.Windows.Forms.Padding(4)
        Me.txtMisc3Add2.Name = "txtMisc3Add2"
        Me.txtMisc3Add2.Size = New System.Drawing.Size(360, 21)
        Me.txtMisc3Add2.TabIndex = 7
        Me.txtMisc3Add1.Font = New System.Drawing.Font("Courier New", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtMisc3Add1.Location = New System.Drawing.Point(97, 76)
        Me.txtMisc3Add1.Margin = New System.Windows.Forms.Padding(4)
        Me.txtMisc3Add1.Name = "txtMisc3Add1"
        Me.txtMisc3Add1.Size = New System.Drawing.Size(360, 21)
        Me.txtMisc3Add1.TabIndex = 5
        Me.Label264.AutoSize = True
        Me.Label264.Location = New System.Drawing.Point(27, 79)
        Me.Label264.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label264.Name = "Label264"
        Me.Label264.Size = New System.Drawing.Size(62, 15)
        Me.Label264.TabIndex = 4
        Me.Label264.Text = "Address1"
        Me.txtMisc3Firm.Font = New System.Drawing.Font("Courier New", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtMisc3Firm.Location = New System.Drawing.Point(97, 47)
        Me.txtMisc3Firm.Margin = New System.Windows.Forms.Padding(4)
        Me.txtMisc3Firm.Name = "txtMisc3Firm"
        Me.txtMisc3Firm.Size = New System.Drawing.Size(360, 21)
        Me.txtMisc3Firm.TabIndex = 3
        Me.txtMisc3Name.Font = New System.Drawing.Font("Courier New", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtMisc3Name.Location = New System.Drawing.Point(97, 18)
        Me.txtMisc3Name.Margin = New System.Windows.Forms.Padding(4)
        Me.txtMisc3Name.Name = "txtMisc3Name"
        Me.txtMisc3Name.Size = New System.Drawing.Size(360, 21)
        Me.txtMisc3Name.TabIndex = 1
        Me.Label265.AutoSize = True
        Me.Label265.Location = New System.Drawing.Point(8, 21)
        Me.Label265.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label265.Name = "Label265"
        Me.Label265.Size = New System.Drawing.Size(87, 15)
        Me.Label265.TabIndex = 0
        Me.Label265.Text = "Contact Name"
        Me.GroupBox24.Controls.Add(Me.Label80)
        Me.GroupBox24.Controls.Add(Me.uceMisc2InvoiceAmt)
        Me.GroupBox24.Controls.Add(Me.Label248)
        Me.GroupBox24.Controls.Add(Me.Label249)
        Me.GroupBox24.Controls.Add(Me.Label347)
        Me.GroupBox24.Controls.Add(Me.txtMisc2Cell)
        Me.GroupBox24.Controls.Add(Me.txtMisc2Fax)
        Me.GroupBox24.Controls.Add(Me.txtMisc2Phone)
        Me.GroupBox24.Controls.Add(Me.btnMisc2List)
        Me.GroupBox24.Controls.Add(Me.Label233)
        Me.GroupBox24.Controls.Add(Me.txtMisc2FileNum)
        Me.GroupBox24.Controls.Add(Me.Label245)
        Me.GroupBox24.Controls.Add(Me.Label246)
        Me.GroupBox24.Controls.Add(Me.txtMisc2Email)
        Me.GroupBox24.Controls.Add(Me.Label247)
        Me.GroupBox24.Controls.Add(Me.txtMisc2Zip)
        Me.GroupBox24.Controls.Add(Me.Label250)
        Me.GroupBox24.Controls.Add(Me.txtMisc2State)
        Me.GroupBox24.Controls.Add(Me.Label251)
        Me.GroupBox24.Controls.Add(Me.txtMisc2City)
        Me.GroupBox24.Controls.Add(Me.Label252)
        Me.GroupBox24.Controls.Add(Me.txtMisc2Add2)
        Me.GroupBox24.Controls.Add(Me.txtMisc2Add1)
        Me.GroupBox24.Controls.Add(Me.Label253)
        Me.GroupBox24.Controls.Add(Me.txtMisc2Firm)
        Me.GroupBox24.Controls.Add(Me.txtMisc2Name)
        Me.GroupBox24.Controls.Add(Me.Label254)
        Me.GroupBox24.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.GroupBox24.Location = New System.Drawing.Point(7, 287)
        Me.GroupBox24.Margin = New System.Windows.Forms.Padding(4)
        Me.GroupBox24.Name = "GroupBox24"
        Me.GroupBox24.Padding = New System.Windows.Forms.Padding(4)
        Me.GroupBox24.Size = New System.Drawing.Size(514, 278)
        Me.GroupBox24.TabIndex = 1
        Me.GroupBox24.TabStop = False
        Me.GroupBox24.Text = "Misc2 Party"
        Me.Label80.AutoSize = True
        Me.Label80.Location = New System.Drawing.Point(21, 252)
        Me.Label80.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label80.Name = "Label80"
        Me.Label80.Size = New System.Drawing.Size(73, 15)
        Me.Label80.TabIndex = 26
        Me.Label80.Text = "Invoice Amt"
        Appearance61.FontData.BoldAsString = "False"
        Appearance61.FontData.Name = "Courier New"
        Me.uceMisc2InvoiceAmt.Appearance = Appearance61
        Me.uceMisc2InvoiceAmt.Font = New System.Drawing.Font("Courier New", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.uceMisc2InvoiceAmt.FormatString = "#,##0.00;-#,##0.00"
        Me.uceMisc2InvoiceAmt.Location = New System.Drawing.Point(97, 248)
        Me.uceMisc2InvoiceAmt.MaskInput = "-nnn,nnn,nnn.nn"
        Me.uceMisc2InvoiceAmt.Name = "uceMisc2InvoiceAmt"
        Me.uceMisc2InvoiceAmt.PromptChar = Global.Microsoft.VisualBasic.ChrW(32)
        Me.uceMisc2InvoiceAmt.Size = New System.Drawing.Size(112, 23)
        Me.uceMisc2InvoiceAmt.TabIndex = 27
        Me.uceMisc2InvoiceAmt.TabNavigation = Infragistics.Win.UltraWinMaskedEdit.MaskedEditTabNavigation.NextControl
        Me.Label248.AutoSize = True
        Me.Label248.Location = New System.Drawing.Point(362, 167)
        Me.Label248.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label248.Name = "Label248"
        Me.Label248.Size = New System.Drawing.Size(28, 15)
        Me.Label248.TabIndex = 18
        Me.Label248.Text = "Cell"
        Me.Label249.AutoSize = True
        Me.Label249.Location = New System.Drawing.Point(215, 167)
        Me.Label249.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label249.Name = "Label249"
        Me.Label249.Size = New System.Drawing.Size(27, 15)
        Me.Label249.TabIndex = 16
        Me.Label249.Text = "Fax"
        Me.Label347.AutoSize = True
        Me.Label347.Location = New System.Drawing.Point(47, 167)
        Me.Label347.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label347.Name = "Label347"
        Me.Label347.Size = New System.Drawing.Size(43, 15)
        Me.Label347.TabIndex = 14
        Me.Label347.Text = "Phone"
        Me.txtMisc2Cell.Font = New System.Drawing.Font("Courier New", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtMisc2Cell.Location = New System.Drawing.Point(393, 164)
        Me.txtMisc2Cell.Margin = New System.Windows.Forms.Padding(4)
        Me.txtMisc2Cell.MaxLength = 20
        Me.txtMisc2Cell.Name = "txtMisc2Cell"
        Me.txtMisc2Cell.Size = New System.Drawing.Size(111, 21)
        Me.txtMisc2Cell.TabIndex = 19
        Me.txtMisc2Fax.Font = New System.Drawing.Font("Courier New", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtMisc2Fax.Location = New System.Drawing.Point(246, 164)
        Me.txtMisc2Fax.Margin = New System.Windows.Forms.Padding(4)
        Me.txtMisc2Fax.MaxLength = 20
        Me.txtMisc2Fax.Name = "txtMisc2Fax"
        Me.txtMisc2Fax.Size = New System.Drawing.Size(111, 21)
        Me.txtMisc2Fax.TabIndex = 17
        Me.txtMisc2Phone.Font = New System.Drawing.Font("Courier New", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtMisc2Phone.Location = New System.Drawing.Point(97, 164)
        Me.txtMisc2Phone.Margin = New System.Windows.Forms.Padding(4)
        Me.txtMisc2Phone.MaxLength = 20
        Me.txtMisc2Phone.Name = "txtMisc2Phone"
        Me.txtMisc2Phone.Size = New System.Drawing.Size(111, 21)
        Me.txtMisc2Phone.TabIndex = 15
        Me.btnMisc2List.Image = CType(resources.GetObject("btnMisc2List.Image"), System.Drawing.Image)
        Me.btnMisc2List.Location = New System.Drawing.Point(470, 16)
        Me.btnMisc2List.Margin = New System.Windows.Forms.Padding(4)
        Me.btnMisc2List.Name = "btnMisc2List"
        Me.btnMisc2List.Size = New System.Drawing.Size(34, 24)
        Me.btnMisc2List.TabIndex = 24
        Me.btnMisc2List.TabStop = False
        Me.btnMisc2List.UseVisualStyleBackColor = True
        Me.Label233.AutoSize = True
        Me.Label233.Location = New System.Drawing.Point(53, 223)
        Me.Label233.Name = "Label233"
        Me.Label233.Size = New System.Drawing.Size(36, 15)
        Me.Label233.TabIndex = 22
        Me.Label233.Text = "File #"
        Me.txtMisc2FileNum.Font = New System.Drawing.Font("Courier New", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtMisc2FileNum.Location = New System.Drawing.Point(97, 220)
        Me.txtMisc2FileNum.Margin = New System.Windows.Forms.Padding(4)
        Me.txtMisc2FileNum.Name = "txtMisc2FileNum"
        Me.txtMisc2FileNum.Size = New System.Drawing.Size(151, 21)
        Me.txtMisc2FileNum.TabIndex = 23
        Me.Label245.AutoSize = True
        Me.Label245.Location = New System.Drawing.Point(27, 111)
        Me.Label245.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label245.Name = "Label245"
        Me.Label245.Size = New System.Drawing.Size(62, 15)
        Me.Label245.TabIndex = 6
        Me.Label245.Text = "Address2"
        Me.Label246.AutoSize = True
        Me.Label246.Location = New System.Drawing.Point(57, 51)
        Me.Label246.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label246.Name = "Label246"
        Me.Label246.Size = New System.Drawing.Size(32, 15)
        Me.Label246.TabIndex = 2
        Me.Label246.Text = "Firm"
        Me.txtMisc2Email.Font = New System.Drawing.Font("Courier New", 9.0!)
        Me.txtMisc2Email.Location = New System.Drawing.Point(97, 192)
        Me.txtMisc2Email.Name = "txtMisc2Email"
        Me.txtMisc2Email.Size = New System.Drawing.Size(322, 21)
        Me.txtMisc2Email.TabIndex = 21
        Me.Label247.AutoSize = True
        Me.Label247.Location = New System.Drawing.Point(51, 195)
        Me.Label247.Name = "Label247"
        Me.Label247.Size = New System.Drawing.Size(38, 15)
        Me.Label247.TabIndex = 20
        Me.Label247.Text = "Email"
        Me.txtMisc2Zip.Font = New System.Drawing.Font("Courier New", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtMisc2Zip.Location = New System.Drawing.Point(375, 137)
        Me.txtMisc2Zip.Margin = New System.Windows.Forms.Padding(4)
        Me.txtMisc2Zip.Name = "txtMisc2Zip"
        Me.txtMisc2Zip.Size = New System.Drawing.Size(82, 21)
        Me.txtMisc2Zip.TabIndex = 13
        Me.Label250.AutoSize = True
        Me.Label250.Location = New System.Drawing.Point(343, 140)
        Me.Label250.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label250.Name = "Label250"
        Me.Label250.Size = New System.Drawing.Size(24, 15)
        Me.Label250.TabIndex = 12
        Me.Label250.Text = "Zip"
        Me.txtMisc2State.CharacterCasing = System.Windows.Forms.CharacterCasing.Upper
        Me.txtMisc2State.Font = New System.Drawing.Font("Courier New", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtMisc2State.Location = New System.Drawing.Point(301, 137)
        Me.txtMisc2State.Margin = New System.Windows.Forms.Padding(4)
        Me.txtMisc2State.MaxLength = 2
        Me.txtMisc2State.Name = "txtMisc2State"
        Me.txtMisc2State.Size = New System.Drawing.Size(34, 21)
        Me.txtMisc2State.TabIndex = 11
        Me.Label251.AutoSize = True
        Me.Label251.Location = New System.Drawing.Point(256, 140)
        Me.Label251.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label251.Name = "Label251"
        Me.Label251.Size = New System.Drawing.Size(37, 15)
        Me.Label251.TabIndex = 10
        Me.Label251.Text = "State"
        Me.txtMisc2City.Font = New System.Drawing.Font("Courier New", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtMisc2City.Location = New System.Drawing.Point(97, 137)
        Me.txtMisc2City.Margin = New System.Windows.Forms.Padding(4)
        Me.txtMisc2City.Name = "txtMisc2City"
        Me.txtMisc2City.Size = New System.Drawing.Size(151, 21)
        Me.txtMisc2City.TabIndex = 9
        Me.Label252.AutoSize = True
        Me.Label252.Location = New System.Drawing.Point(61, 140)
        Me.Label252.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label252.Name = "Label252"
        Me.Label252.Size = New System.Drawing.Size(28, 15)
        Me.Label252.TabIndex = 8
        Me.Label252.Text = "City"
        Me.txtMisc2Add2.Font = New System.Drawing.Font("Courier New", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtMisc2Add2.Location = New System.Drawing.Point(97, 108)
        Me.txtMisc2Add2.Margin = New System.Windows.Forms.Padding(4)
        Me.txtMisc2Add2.Name = "txtMisc2Add2"
        Me.txtMisc2Add2.Size = New System.Drawing.Size(360, 21)
        Me.txtMisc2Add2.TabIndex = 7
        Me.txtMisc2Add1.Font = New System.Drawing.Font("Courier New", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtMisc2Add1.Location = New System.Drawing.Point(97, 77)
        Me.txtMisc2Add1.Margin = New System.Windows.Forms.Padding(4)
        Me.txtMisc2Add1.Name = "txtMisc2Add1"
        Me.txtMisc2Add1.Size = New System.Drawing.Size(360, 21)
        Me.txtMisc2Add1.TabIndex = 5
        Me.Label253.AutoSize = True
        Me.Label253.Location = New System.Drawing.Point(27, 80)
        Me.Label253.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label253.Name = "Label253"
        Me.Label253.Size = New System.Drawing.Size(62, 15)
        Me.Label253.TabIndex = 4
        Me.Label253.Text = "Address1"
        Me.txtMisc2Firm.Font = New System.Drawing.Font("Courier New", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtMisc2Firm.Location = New System.Drawing.Point(97, 48)
        Me.txtMisc2Firm.Margin = New System.Windows.Forms.Padding(4)
        Me.txtMisc2Firm.Name = "txtMisc2Firm"
        Me.txtMisc2Firm.Size = New System.Drawing.Size(360, 21)
        Me.txtMisc2Firm.TabIndex = 3
        Me.txtMisc2Name.Font = New System.Drawing.Font("Courier New", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtMisc2Name.Location = New System.Drawing.Point(97, 19)
        Me.txtMisc2Name.Margin = New System.Windows.Forms.Padding(4)
        Me.txtMisc2Name.Name = "txtMisc2Name"
        Me.txtMisc2Name.Size = New System.Drawing.Size(360, 21)
        Me.txtMisc2Name.TabIndex = 1
        Me.Label254.AutoSize = True
        Me.Label254.Location = New System.Drawing.Point(8, 22)
        Me.Label254.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label254.Name = "Label254"
        Me.Label254.Size = New System.Drawing.Size(87, 15)
        Me.Label254.TabIndex = 0
        Me.Label254.Text = "Contact Name"
        Me.GroupBox23.Controls.Add(Me.Label97)
        Me.GroupBox23.Controls.Add(Me.Label238)
        Me.GroupBox23.Controls.Add(Me.uceMisc1InvoiceAmt)
        Me.GroupBox23.Controls.Add(Me.Label239)
        Me.GroupBox23.Controls.Add(Me.Label346)
        Me.GroupBox23.Controls.Add(Me.txtMisc1Cell)
        Me.GroupBox23.Controls.Add(Me.txtMisc1Fax)
        Me.GroupBox23.Controls.Add(Me.txtMisc1Phone)
        Me.GroupBox23.Controls.Add(Me.btnMisc1List)
        Me.GroupBox23.Controls.Add(Me.Label234)
        Me.GroupBox23.Controls.Add(Me.txtMisc1FileNum)
        Me.GroupBox23.Controls.Add(Me.Label235)
        Me.GroupBox23.Controls.Add(Me.Label236)
        Me.GroupBox23.Controls.Add(Me.txtMisc1Email)
        Me.GroupBox23.Controls.Add(Me.Label237)
        Me.GroupBox23.Controls.Add(Me.txtMisc1Zip)
        Me.GroupBox23.Controls.Add(Me.Label240)
        Me.GroupBox23.Controls.Add(Me.txtMisc1State)
        Me.GroupBox23.Controls.Add(Me.Label241)
        Me.GroupBox23.Controls.Add(Me.txtMisc1City)
        Me.GroupBox23.Controls.Add(Me.Label242)
        Me.GroupBox23.Controls.Add(Me.txtMisc1Add2)
        Me.GroupBox23.Controls.Add(Me.txtMisc1Add1)
        Me.GroupBox23.Controls.Add(Me.Label243)
        Me.GroupBox23.Controls.Add(Me.txtMisc1Firm)
        Me.GroupBox23.Controls.Add(Me.txtMisc1Name)
        Me.GroupBox23.Controls.Add(Me.Label244)
        Me.GroupBox23.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.GroupBox23.Location = New System.Drawing.Point(7, 5)
        Me.GroupBox23.Margin = New System.Windows.Forms.Padding(4)
        Me.GroupBox23.Name = "GroupBox23"
        Me.GroupBox23.Padding = New System.Windows.Forms.Padding(4)
        Me.GroupBox23.Size = New System.Drawing.Size(514, 278)
        Me.GroupBox23.TabIndex = 0
        Me.GroupBox23.TabStop = False
        Me.GroupBox23.Text = "Misc1 Party"
        Me.Label97.AutoSize = True
        Me.Label97.Location = New System.Drawing.Point(21, 251)
        Me.Label97.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label97.Name = "Label97"
        Me.Label97.Size = New System.Drawing.Size(73, 15)
        Me.Label97.TabIndex = 26
        Me.Label97.Text = "Invoice Amt"
        Me.Label238.AutoSize = True
        Me.Label238.Location = New System.Drawing.Point(362, 166)
        Me.Label238.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label238.Name = "Label238"
        Me.Label238.Size = New System.Drawing.Size(28, 15)
        Me.Label238.TabIndex = 18
        Me.Label238.Text = "Cell"
        Appearance64.FontData.BoldAsString = "False"
        Appearance64.FontData.Name = "Courier New"
        Me.uceMisc1InvoiceAmt.Appearance = Appearance64
        Me.uceMisc1InvoiceAmt.Font = New System.Drawing.Font("Courier New", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.uceMisc1InvoiceAmt.FormatString = "#,##0.00;-#,##0.00"
        Me.uceMisc1InvoiceAmt.Location = New System.Drawing.Point(97, 247)
        Me.uceMisc1InvoiceAmt.MaskInput = "-nnn,nnn,nnn.nn"
        Me.uceMisc1InvoiceAmt.Name = "uceMisc1InvoiceAmt"
        Me.uceMisc1InvoiceAmt.PromptChar = Global.Microsoft.VisualBasic.ChrW(32)
        Me.uceMisc1InvoiceAmt.Size = New System.Drawing.Size(112, 23)
        Me.uceMisc1InvoiceAmt.TabIndex = 27
        Me.uceMisc1InvoiceAmt.TabNavigation = Infragistics.Win.UltraWinMaskedEdit.MaskedEditTabNavigation.NextControl
        Me.Label239.AutoSize = True
        Me.Label239.Location = New System.Drawing.Point(215, 166)
        Me.Label239.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label239.Name = "Label239"
        Me.Label239.Size = New System.Drawing.Size(27, 15)
        Me.Label239.TabIndex = 16
        Me.Label239.Text = "Fax"
        Me.Label346.AutoSize = True
        Me.Label346.Location = New System.Drawing.Point(47, 166)
        Me.Label346.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label346.Name = "Label346"
        Me.Label346.Size = New System.Drawing.Size(43, 15)
        Me.Label346.TabIndex = 14
        Me.Label346.Text = "Phone"
        Me.txtMisc1Cell.Font = New System.Drawing.Font("Courier New", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtMisc1Cell.Location = New System.Drawing.Point(393, 163)
        Me.txtMisc1Cell.Margin = New System.Windows.Forms.Padding(4)
        Me.txtMisc1Cell.MaxLength = 20
        Me.txtMisc1Cell.Name = "txtMisc1Cell"
        Me.txtMisc1Cell.Size = New System.Drawing.Size(111, 21)
        Me.txtMisc1Cell.TabIndex = 19
        Me.txtMisc1Fax.Font = New System.Drawing.Font("Courier New", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
    End Sub
End Class
