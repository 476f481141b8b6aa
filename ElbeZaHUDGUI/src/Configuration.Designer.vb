<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class Configuration
    Inherits System.Windows.Forms.UserControl

    'UserControl overrides dispose to clean up the component list.
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        Try
            If disposing AndAlso components IsNot Nothing Then
                components.Dispose()
            End If
        Finally
            MyBase.Dispose(disposing)
        End Try
    End Sub

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.pnlMain_ = New System.Windows.Forms.Panel
        Me.txtStaticDescription = New System.Windows.Forms.TextBox
        Me.cboAutoCalc1101Opt = New System.Windows.Forms.ComboBox
        Me.Label12 = New System.Windows.Forms.Label
        Me.cboRefDisclosureOpt = New System.Windows.Forms.ComboBox
        Me.Label11 = New System.Windows.Forms.Label
        Me.cboTaxProExp = New System.Windows.Forms.ComboBox
        Me.Label2 = New System.Windows.Forms.Label
        Me.txtDescription = New System.Windows.Forms.TextBox
        Me.cboJurisdiction = New System.Windows.Forms.ComboBox
        Me.Label13 = New System.Windows.Forms.Label
        Me.cboPro901ToDate = New System.Windows.Forms.ComboBox
        Me.Label10 = New System.Windows.Forms.Label
        Me.btnTemplateLoc = New System.Windows.Forms.Button
        Me.txtTemplateLoc = New System.Windows.Forms.TextBox
        Me.Label9 = New System.Windows.Forms.Label
        Me.cboChkAddInfo = New System.Windows.Forms.ComboBox
        Me.Label8 = New System.Windows.Forms.Label
        Me.cboCheckType = New System.Windows.Forms.ComboBox
        Me.Label6 = New System.Windows.Forms.Label
        Me.btnREFTemplate = New System.Windows.Forms.Button
        Me.txtREFTemplate = New System.Windows.Forms.TextBox
        Me.Label5 = New System.Windows.Forms.Label
        Me.btnHUDTemplate = New System.Windows.Forms.Button
        Me.txtHUDTemplate = New System.Windows.Forms.TextBox
        Me.Label4 = New System.Windows.Forms.Label
        Me.cboDefaultFileType = New System.Windows.Forms.ComboBox
        Me.Label3 = New System.Windows.Forms.Label
        Me.btnDataFolder = New System.Windows.Forms.Button
        Me.txtFileLocation = New System.Windows.Forms.TextBox
        Me.Label1 = New System.Windows.Forms.Label
        Me.btnDBLoc = New System.Windows.Forms.Button
        Me.txtDBLoc = New System.Windows.Forms.TextBox
        Me.Label7 = New System.Windows.Forms.Label
        Me.Label14 = New System.Windows.Forms.Label
        Me.cboLedgerAuthSection = New System.Windows.Forms.ComboBox
        Me.pnlMain_.SuspendLayout()
        Me.SuspendLayout()
        '
        'pnlMain_
        '
        Me.pnlMain_.Controls.Add(Me.txtStaticDescription)
        Me.pnlMain_.Controls.Add(Me.cboAutoCalc1101Opt)
        Me.pnlMain_.Controls.Add(Me.Label12)
        Me.pnlMain_.Controls.Add(Me.cboRefDisclosureOpt)
        Me.pnlMain_.Controls.Add(Me.Label11)
        Me.pnlMain_.Controls.Add(Me.cboTaxProExp)
        Me.pnlMain_.Controls.Add(Me.Label2)
        Me.pnlMain_.Controls.Add(Me.txtDescription)
        Me.pnlMain_.Controls.Add(Me.cboJurisdiction)
        Me.pnlMain_.Controls.Add(Me.Label13)
        Me.pnlMain_.Controls.Add(Me.cboPro901ToDate)
        Me.pnlMain_.Controls.Add(Me.Label10)
        Me.pnlMain_.Controls.Add(Me.btnTemplateLoc)
        Me.pnlMain_.Controls.Add(Me.txtTemplateLoc)
        Me.pnlMain_.Controls.Add(Me.Label9)
        Me.pnlMain_.Controls.Add(Me.cboLedgerAuthSection)
        Me.pnlMain_.Controls.Add(Me.Label14)
        Me.pnlMain_.Controls.Add(Me.cboChkAddInfo)
        Me.pnlMain_.Controls.Add(Me.Label8)
        Me.pnlMain_.Controls.Add(Me.cboCheckType)
        Me.pnlMain_.Controls.Add(Me.Label6)
        Me.pnlMain_.Controls.Add(Me.btnREFTemplate)
        Me.pnlMain_.Controls.Add(Me.txtREFTemplate)
        Me.pnlMain_.Controls.Add(Me.Label5)
        Me.pnlMain_.Controls.Add(Me.btnHUDTemplate)
        Me.pnlMain_.Controls.Add(Me.txtHUDTemplate)
        Me.pnlMain_.Controls.Add(Me.Label4)
        Me.pnlMain_.Controls.Add(Me.cboDefaultFileType)
        Me.pnlMain_.Controls.Add(Me.Label3)
        Me.pnlMain_.Controls.Add(Me.btnDataFolder)
        Me.pnlMain_.Controls.Add(Me.txtFileLocation)
        Me.pnlMain_.Controls.Add(Me.Label1)
        Me.pnlMain_.Controls.Add(Me.btnDBLoc)
        Me.pnlMain_.Controls.Add(Me.txtDBLoc)
        Me.pnlMain_.Controls.Add(Me.Label7)
        Me.pnlMain_.Dock = System.Windows.Forms.DockStyle.Fill
        Me.pnlMain_.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Bold)
        Me.pnlMain_.Location = New System.Drawing.Point(0, 0)
        Me.pnlMain_.Name = "pnlMain_"
        Me.pnlMain_.Size = New System.Drawing.Size(515, 451)
        Me.pnlMain_.TabIndex = 0
        '
        'txtStaticDescription
        '
        Me.txtStaticDescription.BackColor = System.Drawing.SystemColors.Info
        Me.txtStaticDescription.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.txtStaticDescription.Dock = System.Windows.Forms.DockStyle.Bottom
        Me.txtStaticDescription.ForeColor = System.Drawing.Color.Blue
        Me.txtStaticDescription.Location = New System.Drawing.Point(0, 390)
        Me.txtStaticDescription.Multiline = True
        Me.txtStaticDescription.Name = "txtStaticDescription"
        Me.txtStaticDescription.ReadOnly = True
        Me.txtStaticDescription.Size = New System.Drawing.Size(515, 23)
        Me.txtStaticDescription.TabIndex = 32
        Me.txtStaticDescription.TabStop = False
        Me.txtStaticDescription.Text = "Provide default information and customize your settings."
        '
        'cboAutoCalc1101Opt
        '
        Me.cboAutoCalc1101Opt.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.cboAutoCalc1101Opt.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cboAutoCalc1101Opt.Font = New System.Drawing.Font("Courier New", 9.0!)
        Me.cboAutoCalc1101Opt.FormattingEnabled = True
        Me.cboAutoCalc1101Opt.Location = New System.Drawing.Point(219, 111)
        Me.cboAutoCalc1101Opt.Name = "cboAutoCalc1101Opt"
        Me.cboAutoCalc1101Opt.Size = New System.Drawing.Size(252, 23)
        Me.cboAutoCalc1101Opt.TabIndex = 11
        '
        'Label12
        '
        Me.Label12.AutoSize = True
        Me.Label12.BackColor = System.Drawing.Color.Transparent
        Me.Label12.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Bold)
        Me.Label12.Location = New System.Drawing.Point(3, 114)
        Me.Label12.Name = "Label12"
        Me.Label12.Size = New System.Drawing.Size(148, 15)
        Me.Label12.TabIndex = 10
        Me.Label12.Text = "Auto-Calculate Line 1101"
        '
        'cboRefDisclosureOpt
        '
        Me.cboRefDisclosureOpt.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.cboRefDisclosureOpt.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cboRefDisclosureOpt.Font = New System.Drawing.Font("Courier New", 9.0!)
        Me.cboRefDisclosureOpt.FormattingEnabled = True
        Me.cboRefDisclosureOpt.Location = New System.Drawing.Point(219, 361)
        Me.cboRefDisclosureOpt.Name = "cboRefDisclosureOpt"
        Me.cboRefDisclosureOpt.Size = New System.Drawing.Size(252, 23)
        Me.cboRefDisclosureOpt.TabIndex = 30
        '
        'Label11
        '
        Me.Label11.AutoSize = True
        Me.Label11.BackColor = System.Drawing.Color.Transparent
        Me.Label11.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Bold)
        Me.Label11.Location = New System.Drawing.Point(3, 364)
        Me.Label11.Name = "Label11"
        Me.Label11.Size = New System.Drawing.Size(133, 15)
        Me.Label11.TabIndex = 29
        Me.Label11.Text = "Ref. Disclosure Option"
        '
        'cboTaxProExp
        '
        Me.cboTaxProExp.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.cboTaxProExp.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cboTaxProExp.Font = New System.Drawing.Font("Courier New", 9.0!)
        Me.cboTaxProExp.FormattingEnabled = True
        Me.cboTaxProExp.Location = New System.Drawing.Point(227, 332)
        Me.cboTaxProExp.Name = "cboTaxProExp"
        Me.cboTaxProExp.Size = New System.Drawing.Size(244, 23)
        Me.cboTaxProExp.TabIndex = 28
        '
        'Label2
        '
        Me.Label2.AutoSize = True
        Me.Label2.BackColor = System.Drawing.Color.Transparent
        Me.Label2.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Bold)
        Me.Label2.Location = New System.Drawing.Point(3, 335)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(218, 15)
        Me.Label2.TabIndex = 27
        Me.Label2.Text = "Tax Proration: Seller bears expenses"
        '
        'txtDescription
        '
        Me.txtDescription.BackColor = System.Drawing.SystemColors.Info
        Me.txtDescription.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.txtDescription.Dock = System.Windows.Forms.DockStyle.Bottom
        Me.txtDescription.ForeColor = System.Drawing.Color.Blue
        Me.txtDescription.Location = New System.Drawing.Point(0, 413)
        Me.txtDescription.Multiline = True
        Me.txtDescription.Name = "txtDescription"
        Me.txtDescription.ReadOnly = True
        Me.txtDescription.Size = New System.Drawing.Size(515, 38)
        Me.txtDescription.TabIndex = 31
        Me.txtDescription.TabStop = False
        '
        'cboJurisdiction
        '
        Me.cboJurisdiction.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.cboJurisdiction.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cboJurisdiction.Font = New System.Drawing.Font("Courier New", 9.0!)
        Me.cboJurisdiction.FormattingEnabled = True
        Me.cboJurisdiction.Location = New System.Drawing.Point(219, 55)
        Me.cboJurisdiction.Name = "cboJurisdiction"
        Me.cboJurisdiction.Size = New System.Drawing.Size(252, 23)
        Me.cboJurisdiction.TabIndex = 7
        '
        'Label13
        '
        Me.Label13.AutoSize = True
        Me.Label13.BackColor = System.Drawing.Color.Transparent
        Me.Label13.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Bold)
        Me.Label13.Location = New System.Drawing.Point(3, 58)
        Me.Label13.Name = "Label13"
        Me.Label13.Size = New System.Drawing.Size(117, 15)
        Me.Label13.TabIndex = 6
        Me.Label13.Text = "Default Jurisdiction"
        '
        'cboPro901ToDate
        '
        Me.cboPro901ToDate.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.cboPro901ToDate.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cboPro901ToDate.Font = New System.Drawing.Font("Courier New", 9.0!)
        Me.cboPro901ToDate.FormattingEnabled = True
        Me.cboPro901ToDate.Location = New System.Drawing.Point(219, 82)
        Me.cboPro901ToDate.Name = "cboPro901ToDate"
        Me.cboPro901ToDate.Size = New System.Drawing.Size(252, 23)
        Me.cboPro901ToDate.TabIndex = 9
        '
        'Label10
        '
        Me.Label10.AutoSize = True
        Me.Label10.BackColor = System.Drawing.Color.Transparent
        Me.Label10.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Bold)
        Me.Label10.Location = New System.Drawing.Point(3, 85)
        Me.Label10.Name = "Label10"
        Me.Label10.Size = New System.Drawing.Size(130, 15)
        Me.Label10.TabIndex = 8
        Me.Label10.Text = "901 Proration To Date"
        '
        'btnTemplateLoc
        '
        Me.btnTemplateLoc.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.btnTemplateLoc.Location = New System.Drawing.Point(477, 138)
        Me.btnTemplateLoc.Name = "btnTemplateLoc"
        Me.btnTemplateLoc.Size = New System.Drawing.Size(26, 23)
        Me.btnTemplateLoc.TabIndex = 14
        Me.btnTemplateLoc.Text = "..."
        Me.btnTemplateLoc.UseVisualStyleBackColor = True
        '
        'txtTemplateLoc
        '
        Me.txtTemplateLoc.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.txtTemplateLoc.Font = New System.Drawing.Font("Courier New", 9.0!)
        Me.txtTemplateLoc.Location = New System.Drawing.Point(219, 140)
        Me.txtTemplateLoc.Name = "txtTemplateLoc"
        Me.txtTemplateLoc.Size = New System.Drawing.Size(252, 21)
        Me.txtTemplateLoc.TabIndex = 13
        '
        'Label9
        '
        Me.Label9.AutoSize = True
        Me.Label9.BackColor = System.Drawing.Color.Transparent
        Me.Label9.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Bold)
        Me.Label9.Location = New System.Drawing.Point(3, 143)
        Me.Label9.Name = "Label9"
        Me.Label9.Size = New System.Drawing.Size(155, 15)
        Me.Label9.TabIndex = 12
        Me.Label9.Text = "Default Template Location"
        '
        'cboChkAddInfo
        '
        Me.cboChkAddInfo.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.cboChkAddInfo.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cboChkAddInfo.Font = New System.Drawing.Font("Courier New", 9.0!)
        Me.cboChkAddInfo.FormattingEnabled = True
        Me.cboChkAddInfo.Location = New System.Drawing.Point(219, 273)
        Me.cboChkAddInfo.Name = "cboChkAddInfo"
        Me.cboChkAddInfo.Size = New System.Drawing.Size(252, 23)
        Me.cboChkAddInfo.TabIndex = 26
        '
        'Label8
        '
        Me.Label8.AutoSize = True
        Me.Label8.BackColor = System.Drawing.Color.Transparent
        Me.Label8.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Bold)
        Me.Label8.Location = New System.Drawing.Point(3, 276)
        Me.Label8.Name = "Label8"
        Me.Label8.Size = New System.Drawing.Size(210, 15)
        Me.Label8.TabIndex = 25
        Me.Label8.Text = "Checks: Print Additional Information"
        '
        'cboCheckType
        '
        Me.cboCheckType.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.cboCheckType.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cboCheckType.Font = New System.Drawing.Font("Courier New", 9.0!)
        Me.cboCheckType.FormattingEnabled = True
        Me.cboCheckType.Location = New System.Drawing.Point(219, 245)
        Me.cboCheckType.Name = "cboCheckType"
        Me.cboCheckType.Size = New System.Drawing.Size(252, 23)
        Me.cboCheckType.TabIndex = 24
        '
        'Label6
        '
        Me.Label6.AutoSize = True
        Me.Label6.BackColor = System.Drawing.Color.Transparent
        Me.Label6.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Bold)
        Me.Label6.Location = New System.Drawing.Point(3, 248)
        Me.Label6.Name = "Label6"
        Me.Label6.Size = New System.Drawing.Size(117, 15)
        Me.Label6.TabIndex = 23
        Me.Label6.Text = "Default Check Style"
        '
        'btnREFTemplate
        '
        Me.btnREFTemplate.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.btnREFTemplate.Location = New System.Drawing.Point(477, 190)
        Me.btnREFTemplate.Name = "btnREFTemplate"
        Me.btnREFTemplate.Size = New System.Drawing.Size(26, 23)
        Me.btnREFTemplate.TabIndex = 20
        Me.btnREFTemplate.Text = "..."
        Me.btnREFTemplate.UseVisualStyleBackColor = True
        '
        'txtREFTemplate
        '
        Me.txtREFTemplate.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.txtREFTemplate.Font = New System.Drawing.Font("Courier New", 9.0!)
        Me.txtREFTemplate.Location = New System.Drawing.Point(219, 192)
        Me.txtREFTemplate.Name = "txtREFTemplate"
        Me.txtREFTemplate.Size = New System.Drawing.Size(252, 21)
        Me.txtREFTemplate.TabIndex = 19
        '
        'Label5
        '
        Me.Label5.AutoSize = True
        Me.Label5.BackColor = System.Drawing.Color.Transparent
        Me.Label5.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Bold)
        Me.Label5.Location = New System.Drawing.Point(3, 195)
        Me.Label5.Name = "Label5"
        Me.Label5.Size = New System.Drawing.Size(163, 15)
        Me.Label5.TabIndex = 18
        Me.Label5.Text = "Default Refinance Template"
        '
        'btnHUDTemplate
        '
        Me.btnHUDTemplate.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.btnHUDTemplate.Location = New System.Drawing.Point(477, 164)
        Me.btnHUDTemplate.Name = "btnHUDTemplate"
        Me.btnHUDTemplate.Size = New System.Drawing.Size(26, 23)
        Me.btnHUDTemplate.TabIndex = 17
        Me.btnHUDTemplate.Text = "..."
        Me.btnHUDTemplate.UseVisualStyleBackColor = True
        '
        'txtHUDTemplate
        '
        Me.txtHUDTemplate.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.txtHUDTemplate.Font = New System.Drawing.Font("Courier New", 9.0!)
        Me.txtHUDTemplate.Location = New System.Drawing.Point(219, 166)
        Me.txtHUDTemplate.Name = "txtHUDTemplate"
        Me.txtHUDTemplate.Size = New System.Drawing.Size(252, 21)
        Me.txtHUDTemplate.TabIndex = 16
        '
        'Label4
        '
        Me.Label4.AutoSize = True
        Me.Label4.BackColor = System.Drawing.Color.Transparent
        Me.Label4.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Bold)
        Me.Label4.Location = New System.Drawing.Point(3, 169)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(161, 15)
        Me.Label4.TabIndex = 15
        Me.Label4.Text = "Default Purchase Template"
        '
        'cboDefaultFileType
        '
        Me.cboDefaultFileType.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.cboDefaultFileType.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cboDefaultFileType.Font = New System.Drawing.Font("Courier New", 9.0!)
        Me.cboDefaultFileType.FormattingEnabled = True
        Me.cboDefaultFileType.Location = New System.Drawing.Point(219, 218)
        Me.cboDefaultFileType.Name = "cboDefaultFileType"
        Me.cboDefaultFileType.Size = New System.Drawing.Size(252, 23)
        Me.cboDefaultFileType.TabIndex = 22
        '
        'Label3
        '
        Me.Label3.AutoSize = True
        Me.Label3.BackColor = System.Drawing.Color.Transparent
        Me.Label3.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Bold)
        Me.Label3.Location = New System.Drawing.Point(3, 221)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(113, 15)
        Me.Label3.TabIndex = 21
        Me.Label3.Text = "Default Application"
        '
        'btnDataFolder
        '
        Me.btnDataFolder.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.btnDataFolder.Location = New System.Drawing.Point(477, 27)
        Me.btnDataFolder.Name = "btnDataFolder"
        Me.btnDataFolder.Size = New System.Drawing.Size(26, 23)
        Me.btnDataFolder.TabIndex = 5
        Me.btnDataFolder.Text = "..."
        Me.btnDataFolder.UseVisualStyleBackColor = True
        '
        'txtFileLocation
        '
        Me.txtFileLocation.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.txtFileLocation.Font = New System.Drawing.Font("Courier New", 9.0!)
        Me.txtFileLocation.Location = New System.Drawing.Point(219, 29)
        Me.txtFileLocation.Name = "txtFileLocation"
        Me.txtFileLocation.Size = New System.Drawing.Size(252, 21)
        Me.txtFileLocation.TabIndex = 4
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.BackColor = System.Drawing.Color.Transparent
        Me.Label1.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Bold)
        Me.Label1.Location = New System.Drawing.Point(3, 32)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(152, 15)
        Me.Label1.TabIndex = 3
        Me.Label1.Text = "Default File Save Location"
        '
        'btnDBLoc
        '
        Me.btnDBLoc.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.btnDBLoc.Location = New System.Drawing.Point(477, 1)
        Me.btnDBLoc.Name = "btnDBLoc"
        Me.btnDBLoc.Size = New System.Drawing.Size(26, 23)
        Me.btnDBLoc.TabIndex = 2
        Me.btnDBLoc.Text = "..."
        Me.btnDBLoc.UseVisualStyleBackColor = True
        '
        'txtDBLoc
        '
        Me.txtDBLoc.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.txtDBLoc.Font = New System.Drawing.Font("Courier New", 9.0!)
        Me.txtDBLoc.Location = New System.Drawing.Point(219, 3)
        Me.txtDBLoc.Name = "txtDBLoc"
        Me.txtDBLoc.Size = New System.Drawing.Size(252, 21)
        Me.txtDBLoc.TabIndex = 1
        '
        'Label7
        '
        Me.Label7.AutoSize = True
        Me.Label7.BackColor = System.Drawing.Color.Transparent
        Me.Label7.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Bold)
        Me.Label7.Location = New System.Drawing.Point(3, 6)
        Me.Label7.Name = "Label7"
        Me.Label7.Size = New System.Drawing.Size(170, 15)
        Me.Label7.TabIndex = 0
        Me.Label7.Text = "Easy HUD Database Location"
        '
        'Label14
        '
        Me.Label14.AutoSize = True
        Me.Label14.BackColor = System.Drawing.Color.Transparent
        Me.Label14.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Bold)
        Me.Label14.Location = New System.Drawing.Point(3, 306)
        Me.Label14.Name = "Label14"
        Me.Label14.Size = New System.Drawing.Size(179, 15)
        Me.Label14.TabIndex = 25
        Me.Label14.Text = "Ledger authorization section? "
        '
        'cboLedgerAuthSection
        '
        Me.cboLedgerAuthSection.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.cboLedgerAuthSection.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cboLedgerAuthSection.Font = New System.Drawing.Font("Courier New", 9.0!)
        Me.cboLedgerAuthSection.FormattingEnabled = True
        Me.cboLedgerAuthSection.Location = New System.Drawing.Point(219, 303)
        Me.cboLedgerAuthSection.Name = "cboLedgerAuthSection"
        Me.cboLedgerAuthSection.Size = New System.Drawing.Size(252, 23)
        Me.cboLedgerAuthSection.TabIndex = 26
        '
        'Configuration
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(96.0!, 96.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Dpi
        Me.BackColor = System.Drawing.Color.White
        Me.Controls.Add(Me.pnlMain_)
        Me.Name = "Configuration"
        Me.Size = New System.Drawing.Size(515, 451)
        Me.pnlMain_.ResumeLayout(False)
        Me.pnlMain_.PerformLayout()
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents pnlMain_ As System.Windows.Forms.Panel
    Friend WithEvents cboJurisdiction As System.Windows.Forms.ComboBox
    Friend WithEvents Label13 As System.Windows.Forms.Label
    Friend WithEvents cboPro901ToDate As System.Windows.Forms.ComboBox
    Friend WithEvents Label10 As System.Windows.Forms.Label
    Friend WithEvents btnTemplateLoc As System.Windows.Forms.Button
    Friend WithEvents txtTemplateLoc As System.Windows.Forms.TextBox
    Friend WithEvents Label9 As System.Windows.Forms.Label
    Friend WithEvents cboChkAddInfo As System.Windows.Forms.ComboBox
    Friend WithEvents Label8 As System.Windows.Forms.Label
    Friend WithEvents cboCheckType As System.Windows.Forms.ComboBox
    Friend WithEvents Label6 As System.Windows.Forms.Label
    Friend WithEvents btnREFTemplate As System.Windows.Forms.Button
    Friend WithEvents txtREFTemplate As System.Windows.Forms.TextBox
    Friend WithEvents Label5 As System.Windows.Forms.Label
    Friend WithEvents btnHUDTemplate As System.Windows.Forms.Button
    Friend WithEvents txtHUDTemplate As System.Windows.Forms.TextBox
    Friend WithEvents Label4 As System.Windows.Forms.Label
    Friend WithEvents cboDefaultFileType As System.Windows.Forms.ComboBox
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents btnDataFolder As System.Windows.Forms.Button
    Friend WithEvents txtFileLocation As System.Windows.Forms.TextBox
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents btnDBLoc As System.Windows.Forms.Button
    Friend WithEvents txtDBLoc As System.Windows.Forms.TextBox
    Friend WithEvents Label7 As System.Windows.Forms.Label
    Friend WithEvents txtDescription As System.Windows.Forms.TextBox
    Friend WithEvents cboTaxProExp As System.Windows.Forms.ComboBox
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents cboRefDisclosureOpt As System.Windows.Forms.ComboBox
    Friend WithEvents Label11 As System.Windows.Forms.Label
    Friend WithEvents cboAutoCalc1101Opt As System.Windows.Forms.ComboBox
    Friend WithEvents Label12 As System.Windows.Forms.Label
    Friend WithEvents txtStaticDescription As System.Windows.Forms.TextBox
    Friend WithEvents cboLedgerAuthSection As System.Windows.Forms.ComboBox
    Friend WithEvents Label14 As System.Windows.Forms.Label
End Class
