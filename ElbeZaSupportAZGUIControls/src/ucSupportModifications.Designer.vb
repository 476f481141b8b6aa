<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class ucSupportModifications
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
        Dim Appearance1 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim Appearance2 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Me.grpPastCareAndSupport = New System.Windows.Forms.GroupBox
        Me.cboCounty = New System.Windows.Forms.ComboBox
        Me.dtCSOrder = New System.Windows.Forms.DateTimePicker
        Me.Label7 = New System.Windows.Forms.Label
        Me.txtCaseNumber = New System.Windows.Forms.TextBox
        Me.txtEnteredby = New System.Windows.Forms.TextBox
        Me.cboCSObligor = New System.Windows.Forms.ComboBox
        Me.Label2 = New System.Windows.Forms.Label
        Me.Label33 = New System.Windows.Forms.Label
        Me.Label34 = New System.Windows.Forms.Label
        Me.Label1 = New System.Windows.Forms.Label
        Me.grpArrears = New System.Windows.Forms.GroupBox
        Me.chkVision_NE = New System.Windows.Forms.CheckBox
        Me.chkVision_FA = New System.Windows.Forms.CheckBox
        Me.chkDental_NE = New System.Windows.Forms.CheckBox
        Me.chkDental_FA = New System.Windows.Forms.CheckBox
        Me.chkMedical_NE = New System.Windows.Forms.CheckBox
        Me.chkMedical_FA = New System.Windows.Forms.CheckBox
        Me.Label24 = New System.Windows.Forms.Label
        Me.Label18 = New System.Windows.Forms.Label
        Me.Label23 = New System.Windows.Forms.Label
        Me.Label19 = New System.Windows.Forms.Label
        Me.Label22 = New System.Windows.Forms.Label
        Me.Label21 = New System.Windows.Forms.Label
        Me.chkVision_MO = New System.Windows.Forms.CheckBox
        Me.chkDental_MO = New System.Windows.Forms.CheckBox
        Me.chkMedical_MO = New System.Windows.Forms.CheckBox
        Me.Label17 = New System.Windows.Forms.Label
        Me.Label16 = New System.Windows.Forms.Label
        Me.Label15 = New System.Windows.Forms.Label
        Me.cboOther = New System.Windows.Forms.ComboBox
        Me.cboSS_ArresInt = New System.Windows.Forms.ComboBox
        Me.cboCS_ArreInt = New System.Windows.Forms.ComboBox
        Me.cboSM = New System.Windows.Forms.ComboBox
        Me.cboSupAmtPayPeriod = New System.Windows.Forms.ComboBox
        Me.txtSupAmtPayDay = New System.Windows.Forms.TextBox
        Me.Label25 = New System.Windows.Forms.Label
        Me.Label20 = New System.Windows.Forms.Label
        Me.Label14 = New System.Windows.Forms.Label
        Me.Label9 = New System.Windows.Forms.Label
        Me.Label6 = New System.Windows.Forms.Label
        Me.Label5 = New System.Windows.Forms.Label
        Me.Label4 = New System.Windows.Forms.Label
        Me.Label13 = New System.Windows.Forms.Label
        Me.Label12 = New System.Windows.Forms.Label
        Me.Label11 = New System.Windows.Forms.Label
        Me.Label10 = New System.Windows.Forms.Label
        Me.Label3 = New System.Windows.Forms.Label
        Me.Label8 = New System.Windows.Forms.Label
        Me.GroupBox1 = New System.Windows.Forms.GroupBox
        Me.lblDiffereceWarning = New System.Windows.Forms.Label
        Me.unePerChange = New Infragistics.Win.UltraWinEditors.UltraCurrencyEditor
        Me.uceUninsuredShared_P = New Infragistics.Win.UltraWinEditors.UltraCurrencyEditor
        Me.uceUninsuredShared_R = New Infragistics.Win.UltraWinEditors.UltraCurrencyEditor
        Me.Label42 = New System.Windows.Forms.Label
        Me.Label43 = New System.Windows.Forms.Label
        Me.Label46 = New System.Windows.Forms.Label
        Me.cboDES = New System.Windows.Forms.ComboBox
        Me.Label44 = New System.Windows.Forms.Label
        Me.Label45 = New System.Windows.Forms.Label
        Me.cboIns_2 = New System.Windows.Forms.ComboBox
        Me.chkVision_2 = New System.Windows.Forms.CheckBox
        Me.chkDental_2 = New System.Windows.Forms.CheckBox
        Me.chkMedical_2 = New System.Windows.Forms.CheckBox
        Me.Label31 = New System.Windows.Forms.Label
        Me.chkIns_2 = New System.Windows.Forms.CheckBox
        Me.Label32 = New System.Windows.Forms.Label
        Me.Label35 = New System.Windows.Forms.Label
        Me.Label37 = New System.Windows.Forms.Label
        Me.cboIns_1 = New System.Windows.Forms.ComboBox
        Me.chkVision_1 = New System.Windows.Forms.CheckBox
        Me.chkDental_1 = New System.Windows.Forms.CheckBox
        Me.chkMedical_1 = New System.Windows.Forms.CheckBox
        Me.Label38 = New System.Windows.Forms.Label
        Me.chkIns_1 = New System.Windows.Forms.CheckBox
        Me.Label39 = New System.Windows.Forms.Label
        Me.Label40 = New System.Windows.Forms.Label
        Me.Label41 = New System.Windows.Forms.Label
        Me.Label28 = New System.Windows.Forms.Label
        Me.uneChildSuppAmtDif = New Infragistics.Win.UltraWinEditors.UltraNumericEditor
        Me.Label27 = New System.Windows.Forms.Label
        Me.Label36 = New System.Windows.Forms.Label
        Me.Label26 = New System.Windows.Forms.Label
        Me.cboNewCSObligor = New System.Windows.Forms.ComboBox
        Me.Label30 = New System.Windows.Forms.Label
        Me.Label47 = New System.Windows.Forms.Label
        Me.Label29 = New System.Windows.Forms.Label
        Me.Label55 = New System.Windows.Forms.Label
        Me.txtNotes = New System.Windows.Forms.TextBox
        Me.Label48 = New System.Windows.Forms.Label
        Me.cboCasePetitioner = New System.Windows.Forms.ComboBox
        Me.Label49 = New System.Windows.Forms.Label
        Me.GroupBox2 = New System.Windows.Forms.GroupBox
        Me.Label50 = New System.Windows.Forms.Label
        Me.uccNewSupportAmt = New ElbeZa.SupportAZ.CalcAmountCtl.ucCalcAmount
        Me.uccOther = New ElbeZa.SupportAZ.CalcAmountCtl.ucCalcAmount
        Me.uccSS_ArresInt = New ElbeZa.SupportAZ.CalcAmountCtl.ucCalcAmount
        Me.ucCS_ArreInt = New ElbeZa.SupportAZ.CalcAmountCtl.ucCalcAmount
        Me.uccSM = New ElbeZa.SupportAZ.CalcAmountCtl.ucCalcAmount
        Me.uccSupportAmt = New ElbeZa.SupportAZ.CalcAmountCtl.ucCalcAmount
        Me.Label51 = New System.Windows.Forms.Label
        Me.grpPastCareAndSupport.SuspendLayout()
        Me.grpArrears.SuspendLayout()
        Me.GroupBox1.SuspendLayout()
        CType(Me.unePerChange, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.uceUninsuredShared_P, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.uceUninsuredShared_R, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.uneChildSuppAmtDif, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.GroupBox2.SuspendLayout()
        Me.SuspendLayout()
        '
        'grpPastCareAndSupport
        '
        Me.grpPastCareAndSupport.Controls.Add(Me.cboCounty)
        Me.grpPastCareAndSupport.Controls.Add(Me.dtCSOrder)
        Me.grpPastCareAndSupport.Controls.Add(Me.Label7)
        Me.grpPastCareAndSupport.Controls.Add(Me.txtCaseNumber)
        Me.grpPastCareAndSupport.Controls.Add(Me.txtEnteredby)
        Me.grpPastCareAndSupport.Controls.Add(Me.cboCSObligor)
        Me.grpPastCareAndSupport.Controls.Add(Me.Label2)
        Me.grpPastCareAndSupport.Controls.Add(Me.Label33)
        Me.grpPastCareAndSupport.Controls.Add(Me.Label34)
        Me.grpPastCareAndSupport.Controls.Add(Me.Label1)
        Me.grpPastCareAndSupport.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.grpPastCareAndSupport.Location = New System.Drawing.Point(6, 15)
        Me.grpPastCareAndSupport.Name = "grpPastCareAndSupport"
        Me.grpPastCareAndSupport.Size = New System.Drawing.Size(765, 156)
        Me.grpPastCareAndSupport.TabIndex = 2
        Me.grpPastCareAndSupport.TabStop = False
        '
        'cboCounty
        '
        Me.cboCounty.Font = New System.Drawing.Font("Courier New", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cboCounty.FormattingEnabled = True
        Me.cboCounty.Location = New System.Drawing.Point(253, 96)
        Me.cboCounty.Name = "cboCounty"
        Me.cboCounty.Size = New System.Drawing.Size(191, 23)
        Me.cboCounty.TabIndex = 3
        '
        'dtCSOrder
        '
        Me.dtCSOrder.Font = New System.Drawing.Font("Courier New", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.dtCSOrder.Format = System.Windows.Forms.DateTimePickerFormat.[Short]
        Me.dtCSOrder.Location = New System.Drawing.Point(253, 43)
        Me.dtCSOrder.Name = "dtCSOrder"
        Me.dtCSOrder.ShowCheckBox = True
        Me.dtCSOrder.Size = New System.Drawing.Size(113, 21)
        Me.dtCSOrder.TabIndex = 1
        '
        'Label7
        '
        Me.Label7.AutoSize = True
        Me.Label7.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label7.Location = New System.Drawing.Point(175, 46)
        Me.Label7.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label7.Name = "Label7"
        Me.Label7.Size = New System.Drawing.Size(72, 15)
        Me.Label7.TabIndex = 6
        Me.Label7.Text = "Order Date:"
        '
        'txtCaseNumber
        '
        Me.txtCaseNumber.Font = New System.Drawing.Font("Courier New", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtCaseNumber.Location = New System.Drawing.Point(253, 126)
        Me.txtCaseNumber.Margin = New System.Windows.Forms.Padding(4)
        Me.txtCaseNumber.MaxLength = 20
        Me.txtCaseNumber.Name = "txtCaseNumber"
        Me.txtCaseNumber.Size = New System.Drawing.Size(313, 21)
        Me.txtCaseNumber.TabIndex = 4
        '
        'txtEnteredby
        '
        Me.txtEnteredby.Font = New System.Drawing.Font("Courier New", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtEnteredby.Location = New System.Drawing.Point(253, 69)
        Me.txtEnteredby.Margin = New System.Windows.Forms.Padding(4)
        Me.txtEnteredby.MaxLength = 20
        Me.txtEnteredby.Name = "txtEnteredby"
        Me.txtEnteredby.Size = New System.Drawing.Size(248, 21)
        Me.txtEnteredby.TabIndex = 2
        '
        'cboCSObligor
        '
        Me.cboCSObligor.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cboCSObligor.Font = New System.Drawing.Font("Courier New", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cboCSObligor.FormattingEnabled = True
        Me.cboCSObligor.Location = New System.Drawing.Point(253, 16)
        Me.cboCSObligor.Name = "cboCSObligor"
        Me.cboCSObligor.Size = New System.Drawing.Size(153, 23)
        Me.cboCSObligor.TabIndex = 0
        '
        'Label2
        '
        Me.Label2.AutoSize = True
        Me.Label2.Location = New System.Drawing.Point(136, 99)
        Me.Label2.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(111, 15)
        Me.Label2.TabIndex = 5
        Me.Label2.Text = "Located in County:"
        '
        'Label33
        '
        Me.Label33.AutoSize = True
        Me.Label33.Location = New System.Drawing.Point(113, 129)
        Me.Label33.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label33.Name = "Label33"
        Me.Label33.Size = New System.Drawing.Size(134, 15)
        Me.Label33.TabIndex = 5
        Me.Label33.Text = "Original Case Number:"
        '
        'Label34
        '
        Me.Label34.AutoSize = True
        Me.Label34.Location = New System.Drawing.Point(85, 71)
        Me.Label34.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label34.Name = "Label34"
        Me.Label34.Size = New System.Drawing.Size(162, 15)
        Me.Label34.TabIndex = 5
        Me.Label34.Text = "Entered by (Name of Court):"
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.Location = New System.Drawing.Point(104, 19)
        Me.Label1.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(143, 15)
        Me.Label1.TabIndex = 5
        Me.Label1.Text = "Child Support Obligor is "
        '
        'grpArrears
        '
        Me.grpArrears.Controls.Add(Me.chkVision_NE)
        Me.grpArrears.Controls.Add(Me.chkVision_FA)
        Me.grpArrears.Controls.Add(Me.chkDental_NE)
        Me.grpArrears.Controls.Add(Me.chkDental_FA)
        Me.grpArrears.Controls.Add(Me.chkMedical_NE)
        Me.grpArrears.Controls.Add(Me.chkMedical_FA)
        Me.grpArrears.Controls.Add(Me.Label24)
        Me.grpArrears.Controls.Add(Me.Label18)
        Me.grpArrears.Controls.Add(Me.Label23)
        Me.grpArrears.Controls.Add(Me.Label19)
        Me.grpArrears.Controls.Add(Me.Label22)
        Me.grpArrears.Controls.Add(Me.Label21)
        Me.grpArrears.Controls.Add(Me.chkVision_MO)
        Me.grpArrears.Controls.Add(Me.chkDental_MO)
        Me.grpArrears.Controls.Add(Me.chkMedical_MO)
        Me.grpArrears.Controls.Add(Me.Label17)
        Me.grpArrears.Controls.Add(Me.Label16)
        Me.grpArrears.Controls.Add(Me.Label15)
        Me.grpArrears.Controls.Add(Me.cboOther)
        Me.grpArrears.Controls.Add(Me.cboSS_ArresInt)
        Me.grpArrears.Controls.Add(Me.cboCS_ArreInt)
        Me.grpArrears.Controls.Add(Me.cboSM)
        Me.grpArrears.Controls.Add(Me.cboSupAmtPayPeriod)
        Me.grpArrears.Controls.Add(Me.txtSupAmtPayDay)
        Me.grpArrears.Controls.Add(Me.uccOther)
        Me.grpArrears.Controls.Add(Me.uccSS_ArresInt)
        Me.grpArrears.Controls.Add(Me.Label25)
        Me.grpArrears.Controls.Add(Me.Label20)
        Me.grpArrears.Controls.Add(Me.Label14)
        Me.grpArrears.Controls.Add(Me.Label9)
        Me.grpArrears.Controls.Add(Me.ucCS_ArreInt)
        Me.grpArrears.Controls.Add(Me.Label6)
        Me.grpArrears.Controls.Add(Me.uccSM)
        Me.grpArrears.Controls.Add(Me.Label5)
        Me.grpArrears.Controls.Add(Me.uccSupportAmt)
        Me.grpArrears.Controls.Add(Me.Label4)
        Me.grpArrears.Controls.Add(Me.Label13)
        Me.grpArrears.Controls.Add(Me.Label51)
        Me.grpArrears.Controls.Add(Me.Label12)
        Me.grpArrears.Controls.Add(Me.Label11)
        Me.grpArrears.Controls.Add(Me.Label50)
        Me.grpArrears.Controls.Add(Me.Label10)
        Me.grpArrears.Controls.Add(Me.Label3)
        Me.grpArrears.Controls.Add(Me.Label8)
        Me.grpArrears.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.grpArrears.Location = New System.Drawing.Point(6, 176)
        Me.grpArrears.Name = "grpArrears"
        Me.grpArrears.Size = New System.Drawing.Size(765, 252)
        Me.grpArrears.TabIndex = 0
        Me.grpArrears.TabStop = False
        Me.grpArrears.Text = "Payments"
        '
        'chkVision_NE
        '
        Me.chkVision_NE.AutoSize = True
        Me.chkVision_NE.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.chkVision_NE.Location = New System.Drawing.Point(384, 227)
        Me.chkVision_NE.Name = "chkVision_NE"
        Me.chkVision_NE.Size = New System.Drawing.Size(15, 14)
        Me.chkVision_NE.TabIndex = 23
        Me.chkVision_NE.TabStop = False
        Me.chkVision_NE.UseVisualStyleBackColor = True
        '
        'chkVision_FA
        '
        Me.chkVision_FA.AutoSize = True
        Me.chkVision_FA.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.chkVision_FA.Location = New System.Drawing.Point(384, 207)
        Me.chkVision_FA.Name = "chkVision_FA"
        Me.chkVision_FA.Size = New System.Drawing.Size(15, 14)
        Me.chkVision_FA.TabIndex = 19
        Me.chkVision_FA.TabStop = False
        Me.chkVision_FA.UseVisualStyleBackColor = True
        '
        'chkDental_NE
        '
        Me.chkDental_NE.AutoSize = True
        Me.chkDental_NE.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.chkDental_NE.Location = New System.Drawing.Point(322, 227)
        Me.chkDental_NE.Name = "chkDental_NE"
        Me.chkDental_NE.Size = New System.Drawing.Size(15, 14)
        Me.chkDental_NE.TabIndex = 22
        Me.chkDental_NE.TabStop = False
        Me.chkDental_NE.UseVisualStyleBackColor = True
        '
        'chkDental_FA
        '
        Me.chkDental_FA.AutoSize = True
        Me.chkDental_FA.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.chkDental_FA.Location = New System.Drawing.Point(322, 207)
        Me.chkDental_FA.Name = "chkDental_FA"
        Me.chkDental_FA.Size = New System.Drawing.Size(15, 14)
        Me.chkDental_FA.TabIndex = 18
        Me.chkDental_FA.TabStop = False
        Me.chkDental_FA.UseVisualStyleBackColor = True
        '
        'chkMedical_NE
        '
        Me.chkMedical_NE.AutoSize = True
        Me.chkMedical_NE.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.chkMedical_NE.Location = New System.Drawing.Point(253, 227)
        Me.chkMedical_NE.Name = "chkMedical_NE"
        Me.chkMedical_NE.Size = New System.Drawing.Size(15, 14)
        Me.chkMedical_NE.TabIndex = 21
        Me.chkMedical_NE.TabStop = False
        Me.chkMedical_NE.UseVisualStyleBackColor = True
        '
        'chkMedical_FA
        '
        Me.chkMedical_FA.AutoSize = True
        Me.chkMedical_FA.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.chkMedical_FA.Location = New System.Drawing.Point(253, 207)
        Me.chkMedical_FA.Name = "chkMedical_FA"
        Me.chkMedical_FA.Size = New System.Drawing.Size(15, 14)
        Me.chkMedical_FA.TabIndex = 17
        Me.chkMedical_FA.TabStop = False
        Me.chkMedical_FA.UseVisualStyleBackColor = True
        '
        'Label24
        '
        Me.Label24.AutoSize = True
        Me.Label24.Location = New System.Drawing.Point(401, 227)
        Me.Label24.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label24.Name = "Label24"
        Me.Label24.Size = New System.Drawing.Size(197, 15)
        Me.Label24.TabIndex = 111
        Me.Label24.Text = "vision insurance for the child(ren)"
        '
        'Label18
        '
        Me.Label18.AutoSize = True
        Me.Label18.Location = New System.Drawing.Point(401, 207)
        Me.Label18.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label18.Name = "Label18"
        Me.Label18.Size = New System.Drawing.Size(197, 15)
        Me.Label18.TabIndex = 111
        Me.Label18.Text = "vision insurance for the child(ren)"
        '
        'Label23
        '
        Me.Label23.AutoSize = True
        Me.Label23.Location = New System.Drawing.Point(340, 227)
        Me.Label23.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label23.Name = "Label23"
        Me.Label23.Size = New System.Drawing.Size(42, 15)
        Me.Label23.TabIndex = 112
        Me.Label23.Text = "dental"
        '
        'Label19
        '
        Me.Label19.AutoSize = True
        Me.Label19.Location = New System.Drawing.Point(340, 207)
        Me.Label19.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label19.Name = "Label19"
        Me.Label19.Size = New System.Drawing.Size(42, 15)
        Me.Label19.TabIndex = 112
        Me.Label19.Text = "dental"
        '
        'Label22
        '
        Me.Label22.AutoSize = True
        Me.Label22.Location = New System.Drawing.Point(270, 227)
        Me.Label22.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label22.Name = "Label22"
        Me.Label22.Size = New System.Drawing.Size(52, 15)
        Me.Label22.TabIndex = 110
        Me.Label22.Text = "medical"
        '
        'Label21
        '
        Me.Label21.AutoSize = True
        Me.Label21.Location = New System.Drawing.Point(270, 207)
        Me.Label21.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label21.Name = "Label21"
        Me.Label21.Size = New System.Drawing.Size(52, 15)
        Me.Label21.TabIndex = 110
        Me.Label21.Text = "medical"
        '
        'chkVision_MO
        '
        Me.chkVision_MO.AutoSize = True
        Me.chkVision_MO.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.chkVision_MO.Location = New System.Drawing.Point(384, 184)
        Me.chkVision_MO.Name = "chkVision_MO"
        Me.chkVision_MO.Size = New System.Drawing.Size(15, 14)
        Me.chkVision_MO.TabIndex = 15
        Me.chkVision_MO.TabStop = False
        Me.chkVision_MO.UseVisualStyleBackColor = True
        '
        'chkDental_MO
        '
        Me.chkDental_MO.AutoSize = True
        Me.chkDental_MO.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.chkDental_MO.Location = New System.Drawing.Point(322, 184)
        Me.chkDental_MO.Name = "chkDental_MO"
        Me.chkDental_MO.Size = New System.Drawing.Size(15, 14)
        Me.chkDental_MO.TabIndex = 14
        Me.chkDental_MO.TabStop = False
        Me.chkDental_MO.UseVisualStyleBackColor = True
        '
        'chkMedical_MO
        '
        Me.chkMedical_MO.AutoSize = True
        Me.chkMedical_MO.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.chkMedical_MO.Location = New System.Drawing.Point(253, 184)
        Me.chkMedical_MO.Name = "chkMedical_MO"
        Me.chkMedical_MO.Size = New System.Drawing.Size(15, 14)
        Me.chkMedical_MO.TabIndex = 13
        Me.chkMedical_MO.TabStop = False
        Me.chkMedical_MO.UseVisualStyleBackColor = True
        '
        'Label17
        '
        Me.Label17.AutoSize = True
        Me.Label17.Location = New System.Drawing.Point(401, 184)
        Me.Label17.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label17.Name = "Label17"
        Me.Label17.Size = New System.Drawing.Size(197, 15)
        Me.Label17.TabIndex = 105
        Me.Label17.Text = "vision insurance for the child(ren)"
        '
        'Label16
        '
        Me.Label16.AutoSize = True
        Me.Label16.Location = New System.Drawing.Point(340, 184)
        Me.Label16.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label16.Name = "Label16"
        Me.Label16.Size = New System.Drawing.Size(42, 15)
        Me.Label16.TabIndex = 106
        Me.Label16.Text = "dental"
        '
        'Label15
        '
        Me.Label15.AutoSize = True
        Me.Label15.Location = New System.Drawing.Point(270, 184)
        Me.Label15.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label15.Name = "Label15"
        Me.Label15.Size = New System.Drawing.Size(52, 15)
        Me.Label15.TabIndex = 104
        Me.Label15.Text = "medical"
        '
        'cboOther
        '
        Me.cboOther.Font = New System.Drawing.Font("Courier New", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cboOther.FormattingEnabled = True
        Me.cboOther.Location = New System.Drawing.Point(403, 157)
        Me.cboOther.Name = "cboOther"
        Me.cboOther.Size = New System.Drawing.Size(137, 23)
        Me.cboOther.TabIndex = 11
        '
        'cboSS_ArresInt
        '
        Me.cboSS_ArresInt.Font = New System.Drawing.Font("Courier New", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cboSS_ArresInt.FormattingEnabled = True
        Me.cboSS_ArresInt.Location = New System.Drawing.Point(403, 130)
        Me.cboSS_ArresInt.Name = "cboSS_ArresInt"
        Me.cboSS_ArresInt.Size = New System.Drawing.Size(137, 23)
        Me.cboSS_ArresInt.TabIndex = 9
        '
        'cboCS_ArreInt
        '
        Me.cboCS_ArreInt.Font = New System.Drawing.Font("Courier New", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cboCS_ArreInt.FormattingEnabled = True
        Me.cboCS_ArreInt.Location = New System.Drawing.Point(403, 101)
        Me.cboCS_ArreInt.Name = "cboCS_ArreInt"
        Me.cboCS_ArreInt.Size = New System.Drawing.Size(137, 23)
        Me.cboCS_ArreInt.TabIndex = 7
        '
        'cboSM
        '
        Me.cboSM.Font = New System.Drawing.Font("Courier New", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cboSM.FormattingEnabled = True
        Me.cboSM.Location = New System.Drawing.Point(403, 74)
        Me.cboSM.Name = "cboSM"
        Me.cboSM.Size = New System.Drawing.Size(137, 23)
        Me.cboSM.TabIndex = 5
        '
        'cboSupAmtPayPeriod
        '
        Me.cboSupAmtPayPeriod.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cboSupAmtPayPeriod.Font = New System.Drawing.Font("Courier New", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cboSupAmtPayPeriod.FormattingEnabled = True
        Me.cboSupAmtPayPeriod.Location = New System.Drawing.Point(403, 15)
        Me.cboSupAmtPayPeriod.Name = "cboSupAmtPayPeriod"
        Me.cboSupAmtPayPeriod.Size = New System.Drawing.Size(137, 23)
        Me.cboSupAmtPayPeriod.TabIndex = 2
        '
        'txtSupAmtPayDay
        '
        Me.txtSupAmtPayDay.Font = New System.Drawing.Font("Courier New", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtSupAmtPayDay.Location = New System.Drawing.Point(247, 45)
        Me.txtSupAmtPayDay.Margin = New System.Windows.Forms.Padding(4)
        Me.txtSupAmtPayDay.MaxLength = 4
        Me.txtSupAmtPayDay.Name = "txtSupAmtPayDay"
        Me.txtSupAmtPayDay.Size = New System.Drawing.Size(50, 21)
        Me.txtSupAmtPayDay.TabIndex = 3
        '
        'Label25
        '
        Me.Label25.AutoSize = True
        Me.Label25.Location = New System.Drawing.Point(56, 226)
        Me.Label25.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label25.Name = "Label25"
        Me.Label25.Size = New System.Drawing.Size(185, 15)
        Me.Label25.TabIndex = 20
        Me.Label25.Text = "Neither was ordered to provide "
        '
        'Label20
        '
        Me.Label20.AutoSize = True
        Me.Label20.Location = New System.Drawing.Point(109, 206)
        Me.Label20.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label20.Name = "Label20"
        Me.Label20.Size = New System.Drawing.Size(132, 15)
        Me.Label20.TabIndex = 16
        Me.Label20.Text = "Father responsible for"
        '
        'Label14
        '
        Me.Label14.AutoSize = True
        Me.Label14.Location = New System.Drawing.Point(105, 183)
        Me.Label14.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label14.Name = "Label14"
        Me.Label14.Size = New System.Drawing.Size(136, 15)
        Me.Label14.TabIndex = 12
        Me.Label14.Text = "Mother responsible for"
        '
        'Label9
        '
        Me.Label9.AutoSize = True
        Me.Label9.Location = New System.Drawing.Point(202, 160)
        Me.Label9.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label9.Name = "Label9"
        Me.Label9.Size = New System.Drawing.Size(39, 15)
        Me.Label9.TabIndex = 5
        Me.Label9.Text = "Other"
        '
        'Label6
        '
        Me.Label6.AutoSize = True
        Me.Label6.Location = New System.Drawing.Point(25, 133)
        Me.Label6.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label6.Name = "Label6"
        Me.Label6.Size = New System.Drawing.Size(216, 15)
        Me.Label6.TabIndex = 5
        Me.Label6.Text = "Spousal Support Arrearages/Interest"
        '
        'Label5
        '
        Me.Label5.AutoSize = True
        Me.Label5.Location = New System.Drawing.Point(43, 104)
        Me.Label5.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label5.Name = "Label5"
        Me.Label5.Size = New System.Drawing.Size(198, 15)
        Me.Label5.TabIndex = 5
        Me.Label5.Text = "Child Support Arrearages/Interest"
        '
        'Label4
        '
        Me.Label4.AutoSize = True
        Me.Label4.Location = New System.Drawing.Point(112, 77)
        Me.Label4.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(129, 15)
        Me.Label4.TabIndex = 5
        Me.Label4.Text = "Spousal Maintenance"
        '
        'Label13
        '
        Me.Label13.AutoSize = True
        Me.Label13.Location = New System.Drawing.Point(373, 160)
        Me.Label13.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label13.Name = "Label13"
        Me.Label13.Size = New System.Drawing.Size(26, 15)
        Me.Label13.TabIndex = 5
        Me.Label13.Text = "per"
        '
        'Label12
        '
        Me.Label12.AutoSize = True
        Me.Label12.Location = New System.Drawing.Point(373, 133)
        Me.Label12.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label12.Name = "Label12"
        Me.Label12.Size = New System.Drawing.Size(26, 15)
        Me.Label12.TabIndex = 5
        Me.Label12.Text = "per"
        '
        'Label11
        '
        Me.Label11.AutoSize = True
        Me.Label11.Location = New System.Drawing.Point(375, 104)
        Me.Label11.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label11.Name = "Label11"
        Me.Label11.Size = New System.Drawing.Size(26, 15)
        Me.Label11.TabIndex = 5
        Me.Label11.Text = "per"
        '
        'Label10
        '
        Me.Label10.AutoSize = True
        Me.Label10.Location = New System.Drawing.Point(375, 77)
        Me.Label10.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label10.Name = "Label10"
        Me.Label10.Size = New System.Drawing.Size(26, 15)
        Me.Label10.TabIndex = 5
        Me.Label10.Text = "per"
        '
        'Label3
        '
        Me.Label3.AutoSize = True
        Me.Label3.Location = New System.Drawing.Point(166, 45)
        Me.Label3.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(75, 15)
        Me.Label3.TabIndex = 5
        Me.Label3.Text = "Payable day"
        '
        'Label8
        '
        Me.Label8.AutoSize = True
        Me.Label8.Location = New System.Drawing.Point(139, 18)
        Me.Label8.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label8.Name = "Label8"
        Me.Label8.Size = New System.Drawing.Size(102, 15)
        Me.Label8.TabIndex = 0
        Me.Label8.Text = "Support Amount "
        '
        'GroupBox1
        '
        Me.GroupBox1.Controls.Add(Me.lblDiffereceWarning)
        Me.GroupBox1.Controls.Add(Me.unePerChange)
        Me.GroupBox1.Controls.Add(Me.uceUninsuredShared_P)
        Me.GroupBox1.Controls.Add(Me.uceUninsuredShared_R)
        Me.GroupBox1.Controls.Add(Me.Label42)
        Me.GroupBox1.Controls.Add(Me.Label43)
        Me.GroupBox1.Controls.Add(Me.Label46)
        Me.GroupBox1.Controls.Add(Me.cboDES)
        Me.GroupBox1.Controls.Add(Me.Label44)
        Me.GroupBox1.Controls.Add(Me.Label45)
        Me.GroupBox1.Controls.Add(Me.cboIns_2)
        Me.GroupBox1.Controls.Add(Me.chkVision_2)
        Me.GroupBox1.Controls.Add(Me.chkDental_2)
        Me.GroupBox1.Controls.Add(Me.chkMedical_2)
        Me.GroupBox1.Controls.Add(Me.Label31)
        Me.GroupBox1.Controls.Add(Me.chkIns_2)
        Me.GroupBox1.Controls.Add(Me.Label32)
        Me.GroupBox1.Controls.Add(Me.Label35)
        Me.GroupBox1.Controls.Add(Me.Label37)
        Me.GroupBox1.Controls.Add(Me.cboIns_1)
        Me.GroupBox1.Controls.Add(Me.chkVision_1)
        Me.GroupBox1.Controls.Add(Me.chkDental_1)
        Me.GroupBox1.Controls.Add(Me.chkMedical_1)
        Me.GroupBox1.Controls.Add(Me.Label38)
        Me.GroupBox1.Controls.Add(Me.chkIns_1)
        Me.GroupBox1.Controls.Add(Me.Label39)
        Me.GroupBox1.Controls.Add(Me.Label40)
        Me.GroupBox1.Controls.Add(Me.Label41)
        Me.GroupBox1.Controls.Add(Me.Label28)
        Me.GroupBox1.Controls.Add(Me.uneChildSuppAmtDif)
        Me.GroupBox1.Controls.Add(Me.Label27)
        Me.GroupBox1.Controls.Add(Me.Label36)
        Me.GroupBox1.Controls.Add(Me.uccNewSupportAmt)
        Me.GroupBox1.Controls.Add(Me.Label26)
        Me.GroupBox1.Controls.Add(Me.cboNewCSObligor)
        Me.GroupBox1.Controls.Add(Me.Label30)
        Me.GroupBox1.Controls.Add(Me.Label47)
        Me.GroupBox1.Controls.Add(Me.Label29)
        Me.GroupBox1.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.GroupBox1.Location = New System.Drawing.Point(3, 483)
        Me.GroupBox1.Name = "GroupBox1"
        Me.GroupBox1.Size = New System.Drawing.Size(765, 258)
        Me.GroupBox1.TabIndex = 4
        Me.GroupBox1.TabStop = False
        Me.GroupBox1.Text = "New Support Request"
        '
        'lblDiffereceWarning
        '
        Me.lblDiffereceWarning.AutoSize = True
        Me.lblDiffereceWarning.ForeColor = System.Drawing.Color.Red
        Me.lblDiffereceWarning.Location = New System.Drawing.Point(354, 112)
        Me.lblDiffereceWarning.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.lblDiffereceWarning.Name = "lblDiffereceWarning"
        Me.lblDiffereceWarning.Size = New System.Drawing.Size(0, 15)
        Me.lblDiffereceWarning.TabIndex = 128
        '
        'unePerChange
        '
        Appearance1.BackColor = System.Drawing.Color.Red
        Appearance1.BackColorDisabled = System.Drawing.Color.Red
        Appearance1.FontData.BoldAsString = "False"
        Appearance1.FontData.Name = "Courier New"
        Appearance1.ForeColorDisabled = System.Drawing.Color.White
        Me.unePerChange.Appearance = Appearance1
        Me.unePerChange.BackColor = System.Drawing.Color.Red
        Me.unePerChange.Enabled = False
        Me.unePerChange.Font = New System.Drawing.Font("Courier New", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.unePerChange.FormatString = "#,##0.00;-#,##0.00"
        Me.unePerChange.Location = New System.Drawing.Point(254, 104)
        Me.unePerChange.MaskInput = "-nnn,nnn,nnn.nn"
        Me.unePerChange.Name = "unePerChange"
        Me.unePerChange.PromptChar = Global.Microsoft.VisualBasic.ChrW(32)
        Me.unePerChange.Size = New System.Drawing.Size(80, 23)
        Me.unePerChange.TabIndex = 127
        Me.unePerChange.TabNavigation = Infragistics.Win.UltraWinMaskedEdit.MaskedEditTabNavigation.NextControl
        Me.unePerChange.TabStop = False
        '
        'uceUninsuredShared_P
        '
        Me.uceUninsuredShared_P.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.uceUninsuredShared_P.FormatString = "#,##0.00;-#,##0.00"
        Me.uceUninsuredShared_P.Location = New System.Drawing.Point(406, 188)
        Me.uceUninsuredShared_P.MaskInput = "nnn.nn"
        Me.uceUninsuredShared_P.MaxValue = New Decimal(New Integer() {100, 0, 0, 0})
        Me.uceUninsuredShared_P.MinValue = New Decimal(New Integer() {0, 0, 0, 0})
        Me.uceUninsuredShared_P.Name = "uceUninsuredShared_P"
        Me.uceUninsuredShared_P.PromptChar = Global.Microsoft.VisualBasic.ChrW(32)
        Me.uceUninsuredShared_P.Size = New System.Drawing.Size(81, 22)
        Me.uceUninsuredShared_P.TabIndex = 14
        '
        'uceUninsuredShared_R
        '
        Me.uceUninsuredShared_R.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.uceUninsuredShared_R.FormatString = "#,##0.00;-#,##0.00"
        Me.uceUninsuredShared_R.Location = New System.Drawing.Point(582, 188)
        Me.uceUninsuredShared_R.MaskInput = "nnn.nn"
        Me.uceUninsuredShared_R.MaxValue = New Decimal(New Integer() {100, 0, 0, 0})
        Me.uceUninsuredShared_R.MinValue = New Decimal(New Integer() {0, 0, 0, 0})
        Me.uceUninsuredShared_R.Name = "uceUninsuredShared_R"
        Me.uceUninsuredShared_R.PromptChar = Global.Microsoft.VisualBasic.ChrW(32)
        Me.uceUninsuredShared_R.Size = New System.Drawing.Size(81, 22)
        Me.uceUninsuredShared_R.TabIndex = 16
        '
        'Label42
        '
        Me.Label42.AutoSize = True
        Me.Label42.Location = New System.Drawing.Point(666, 191)
        Me.Label42.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label42.Name = "Label42"
        Me.Label42.Size = New System.Drawing.Size(16, 15)
        Me.Label42.TabIndex = 126
        Me.Label42.Text = "%"
        '
        'Label43
        '
        Me.Label43.AutoSize = True
        Me.Label43.Location = New System.Drawing.Point(490, 191)
        Me.Label43.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label43.Name = "Label43"
        Me.Label43.Size = New System.Drawing.Size(16, 15)
        Me.Label43.TabIndex = 15
        Me.Label43.Text = "%"
        '
        'Label46
        '
        Me.Label46.Location = New System.Drawing.Point(7, 217)
        Me.Label46.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label46.Name = "Label46"
        Me.Label46.Size = New System.Drawing.Size(543, 35)
        Me.Label46.TabIndex = 17
        Me.Label46.Text = "Is Department of Economic Security (DES) providing child support enforcement serv" & _
            "ices for at least one of the parties?"
        '
        'cboDES
        '
        Me.cboDES.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cboDES.Font = New System.Drawing.Font("Courier New", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cboDES.FormattingEnabled = True
        Me.cboDES.Location = New System.Drawing.Point(557, 217)
        Me.cboDES.Name = "cboDES"
        Me.cboDES.Size = New System.Drawing.Size(89, 23)
        Me.cboDES.TabIndex = 18
        '
        'Label44
        '
        Me.Label44.AutoSize = True
        Me.Label44.Location = New System.Drawing.Point(7, 192)
        Me.Label44.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label44.Name = "Label44"
        Me.Label44.Size = New System.Drawing.Size(401, 15)
        Me.Label44.TabIndex = 13
        Me.Label44.Text = "Uninsured medical/dental/vision expenses to be shared as: Petitioner "
        '
        'Label45
        '
        Me.Label45.AutoSize = True
        Me.Label45.Location = New System.Drawing.Point(507, 192)
        Me.Label45.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label45.Name = "Label45"
        Me.Label45.Size = New System.Drawing.Size(75, 15)
        Me.Label45.TabIndex = 125
        Me.Label45.Text = "Respondent"
        '
        'cboIns_2
        '
        Me.cboIns_2.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cboIns_2.Font = New System.Drawing.Font("Courier New", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cboIns_2.FormattingEnabled = True
        Me.cboIns_2.Location = New System.Drawing.Point(34, 166)
        Me.cboIns_2.Name = "cboIns_2"
        Me.cboIns_2.Size = New System.Drawing.Size(153, 23)
        Me.cboIns_2.TabIndex = 9
        '
        'chkVision_2
        '
        Me.chkVision_2.AutoSize = True
        Me.chkVision_2.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.chkVision_2.Location = New System.Drawing.Point(383, 170)
        Me.chkVision_2.Name = "chkVision_2"
        Me.chkVision_2.Size = New System.Drawing.Size(15, 14)
        Me.chkVision_2.TabIndex = 12
        Me.chkVision_2.TabStop = False
        Me.chkVision_2.UseVisualStyleBackColor = True
        '
        'chkDental_2
        '
        Me.chkDental_2.AutoSize = True
        Me.chkDental_2.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.chkDental_2.Location = New System.Drawing.Point(321, 170)
        Me.chkDental_2.Name = "chkDental_2"
        Me.chkDental_2.Size = New System.Drawing.Size(15, 14)
        Me.chkDental_2.TabIndex = 11
        Me.chkDental_2.TabStop = False
        Me.chkDental_2.UseVisualStyleBackColor = True
        '
        'chkMedical_2
        '
        Me.chkMedical_2.AutoSize = True
        Me.chkMedical_2.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.chkMedical_2.Location = New System.Drawing.Point(252, 170)
        Me.chkMedical_2.Name = "chkMedical_2"
        Me.chkMedical_2.Size = New System.Drawing.Size(15, 14)
        Me.chkMedical_2.TabIndex = 10
        Me.chkMedical_2.TabStop = False
        Me.chkMedical_2.UseVisualStyleBackColor = True
        '
        'Label31
        '
        Me.Label31.AutoSize = True
        Me.Label31.Location = New System.Drawing.Point(400, 170)
        Me.Label31.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label31.Name = "Label31"
        Me.Label31.Size = New System.Drawing.Size(197, 15)
        Me.Label31.TabIndex = 120
        Me.Label31.Text = "vision insurance for the child(ren)"
        '
        'chkIns_2
        '
        Me.chkIns_2.AutoSize = True
        Me.chkIns_2.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.chkIns_2.Location = New System.Drawing.Point(14, 170)
        Me.chkIns_2.Name = "chkIns_2"
        Me.chkIns_2.Size = New System.Drawing.Size(15, 14)
        Me.chkIns_2.TabIndex = 8
        Me.chkIns_2.TabStop = False
        Me.chkIns_2.UseVisualStyleBackColor = True
        '
        'Label32
        '
        Me.Label32.AutoSize = True
        Me.Label32.Location = New System.Drawing.Point(339, 170)
        Me.Label32.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label32.Name = "Label32"
        Me.Label32.Size = New System.Drawing.Size(42, 15)
        Me.Label32.TabIndex = 121
        Me.Label32.Text = "dental"
        '
        'Label35
        '
        Me.Label35.AutoSize = True
        Me.Label35.Location = New System.Drawing.Point(269, 170)
        Me.Label35.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label35.Name = "Label35"
        Me.Label35.Size = New System.Drawing.Size(52, 15)
        Me.Label35.TabIndex = 118
        Me.Label35.Text = "medical"
        '
        'Label37
        '
        Me.Label37.AutoSize = True
        Me.Label37.Location = New System.Drawing.Point(190, 170)
        Me.Label37.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label37.Name = "Label37"
        Me.Label37.Size = New System.Drawing.Size(63, 15)
        Me.Label37.TabIndex = 119
        Me.Label37.Text = "to provide"
        '
        'cboIns_1
        '
        Me.cboIns_1.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cboIns_1.Font = New System.Drawing.Font("Courier New", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cboIns_1.FormattingEnabled = True
        Me.cboIns_1.Location = New System.Drawing.Point(34, 137)
        Me.cboIns_1.Name = "cboIns_1"
        Me.cboIns_1.Size = New System.Drawing.Size(153, 23)
        Me.cboIns_1.TabIndex = 4
        '
        'chkVision_1
        '
        Me.chkVision_1.AutoSize = True
        Me.chkVision_1.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.chkVision_1.Location = New System.Drawing.Point(383, 141)
        Me.chkVision_1.Name = "chkVision_1"
        Me.chkVision_1.Size = New System.Drawing.Size(15, 14)
        Me.chkVision_1.TabIndex = 7
        Me.chkVision_1.TabStop = False
        Me.chkVision_1.UseVisualStyleBackColor = True
        '
        'chkDental_1
        '
        Me.chkDental_1.AutoSize = True
        Me.chkDental_1.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.chkDental_1.Location = New System.Drawing.Point(321, 141)
        Me.chkDental_1.Name = "chkDental_1"
        Me.chkDental_1.Size = New System.Drawing.Size(15, 14)
        Me.chkDental_1.TabIndex = 6
        Me.chkDental_1.TabStop = False
        Me.chkDental_1.UseVisualStyleBackColor = True
        '
        'chkMedical_1
        '
        Me.chkMedical_1.AutoSize = True
        Me.chkMedical_1.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.chkMedical_1.Location = New System.Drawing.Point(252, 141)
        Me.chkMedical_1.Name = "chkMedical_1"
        Me.chkMedical_1.Size = New System.Drawing.Size(15, 14)
        Me.chkMedical_1.TabIndex = 5
        Me.chkMedical_1.TabStop = False
        Me.chkMedical_1.UseVisualStyleBackColor = True
        '
        'Label38
        '
        Me.Label38.AutoSize = True
        Me.Label38.Location = New System.Drawing.Point(400, 141)
        Me.Label38.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label38.Name = "Label38"
        Me.Label38.Size = New System.Drawing.Size(197, 15)
        Me.Label38.TabIndex = 113
        Me.Label38.Text = "vision insurance for the child(ren)"
        '
        'chkIns_1
        '
        Me.chkIns_1.AutoSize = True
        Me.chkIns_1.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.chkIns_1.Location = New System.Drawing.Point(14, 141)
        Me.chkIns_1.Name = "chkIns_1"
        Me.chkIns_1.Size = New System.Drawing.Size(15, 14)
        Me.chkIns_1.TabIndex = 3
        Me.chkIns_1.TabStop = False
        Me.chkIns_1.UseVisualStyleBackColor = True
        '
        'Label39
        '
        Me.Label39.AutoSize = True
        Me.Label39.Location = New System.Drawing.Point(339, 141)
        Me.Label39.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label39.Name = "Label39"
        Me.Label39.Size = New System.Drawing.Size(42, 15)
        Me.Label39.TabIndex = 110
        Me.Label39.Text = "dental"
        '
        'Label40
        '
        Me.Label40.AutoSize = True
        Me.Label40.Location = New System.Drawing.Point(269, 141)
        Me.Label40.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label40.Name = "Label40"
        Me.Label40.Size = New System.Drawing.Size(52, 15)
        Me.Label40.TabIndex = 111
        Me.Label40.Text = "medical"
        '
        'Label41
        '
        Me.Label41.AutoSize = True
        Me.Label41.Location = New System.Drawing.Point(190, 141)
        Me.Label41.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label41.Name = "Label41"
        Me.Label41.Size = New System.Drawing.Size(63, 15)
        Me.Label41.TabIndex = 109
        Me.Label41.Text = "to provide"
        '
        'Label28
        '
        Me.Label28.AutoSize = True
        Me.Label28.Location = New System.Drawing.Point(340, 112)
        Me.Label28.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label28.Name = "Label28"
        Me.Label28.Size = New System.Drawing.Size(16, 15)
        Me.Label28.TabIndex = 102
        Me.Label28.Text = "%"
        '
        'uneChildSuppAmtDif
        '
        Appearance2.BackColor = System.Drawing.Color.Red
        Appearance2.BackColorDisabled = System.Drawing.Color.Red
        Appearance2.FontData.BoldAsString = "False"
        Appearance2.FontData.Name = "Courier New"
        Appearance2.ForeColorDisabled = System.Drawing.Color.White
        Me.uneChildSuppAmtDif.Appearance = Appearance2
        Me.uneChildSuppAmtDif.BackColor = System.Drawing.Color.Red
        Me.uneChildSuppAmtDif.Enabled = False
        Me.uneChildSuppAmtDif.Font = New System.Drawing.Font("Courier New", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.uneChildSuppAmtDif.FormatString = "#,##0;-#,##0"
        Me.uneChildSuppAmtDif.Location = New System.Drawing.Point(255, 75)
        Me.uneChildSuppAmtDif.MaskInput = "-nnn,nnn,nnn"
        Me.uneChildSuppAmtDif.Name = "uneChildSuppAmtDif"
        Me.uneChildSuppAmtDif.Nullable = True
        Me.uneChildSuppAmtDif.PromptChar = Global.Microsoft.VisualBasic.ChrW(32)
        Me.uneChildSuppAmtDif.Size = New System.Drawing.Size(81, 23)
        Me.uneChildSuppAmtDif.SpinButtonAlignment = Infragistics.Win.ButtonAlignment.Right
        Me.uneChildSuppAmtDif.TabIndex = 2
        Me.uneChildSuppAmtDif.TabNavigation = Infragistics.Win.UltraWinMaskedEdit.MaskedEditTabNavigation.NextControl
        Me.uneChildSuppAmtDif.Value = Nothing
        '
        'Label27
        '
        Me.Label27.AutoSize = True
        Me.Label27.Location = New System.Drawing.Point(185, 106)
        Me.Label27.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label27.Name = "Label27"
        Me.Label27.Size = New System.Drawing.Size(62, 15)
        Me.Label27.TabIndex = 49
        Me.Label27.Text = "% Change"
        '
        'Label36
        '
        Me.Label36.AutoSize = True
        Me.Label36.Location = New System.Drawing.Point(181, 83)
        Me.Label36.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label36.Name = "Label36"
        Me.Label36.Size = New System.Drawing.Size(66, 15)
        Me.Label36.TabIndex = 49
        Me.Label36.Text = "Difference"
        '
        'Label26
        '
        Me.Label26.AutoSize = True
        Me.Label26.Location = New System.Drawing.Point(86, 51)
        Me.Label26.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label26.Name = "Label26"
        Me.Label26.Size = New System.Drawing.Size(161, 15)
        Me.Label26.TabIndex = 10
        Me.Label26.Text = "New Child Support Amount "
        '
        'cboNewCSObligor
        '
        Me.cboNewCSObligor.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cboNewCSObligor.Font = New System.Drawing.Font("Courier New", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cboNewCSObligor.FormattingEnabled = True
        Me.cboNewCSObligor.Location = New System.Drawing.Point(253, 16)
        Me.cboNewCSObligor.Name = "cboNewCSObligor"
        Me.cboNewCSObligor.Size = New System.Drawing.Size(153, 23)
        Me.cboNewCSObligor.TabIndex = 0
        '
        'Label30
        '
        Me.Label30.AutoSize = True
        Me.Label30.Location = New System.Drawing.Point(90, 19)
        Me.Label30.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label30.Name = "Label30"
        Me.Label30.Size = New System.Drawing.Size(157, 15)
        Me.Label30.TabIndex = 5
        Me.Label30.Text = "New Support Paying Party "
        '
        'Label47
        '
        Me.Label47.AutoSize = True
        Me.Label47.Location = New System.Drawing.Point(339, 81)
        Me.Label47.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label47.Name = "Label47"
        Me.Label47.Size = New System.Drawing.Size(59, 15)
        Me.Label47.TabIndex = 5
        Me.Label47.Text = "(Monthly)"
        '
        'Label29
        '
        Me.Label29.AutoSize = True
        Me.Label29.Location = New System.Drawing.Point(379, 48)
        Me.Label29.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label29.Name = "Label29"
        Me.Label29.Size = New System.Drawing.Size(59, 15)
        Me.Label29.TabIndex = 5
        Me.Label29.Text = "(Monthly)"
        '
        'Label55
        '
        Me.Label55.AutoSize = True
        Me.Label55.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label55.Location = New System.Drawing.Point(6, 752)
        Me.Label55.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label55.Name = "Label55"
        Me.Label55.Size = New System.Drawing.Size(360, 15)
        Me.Label55.TabIndex = 20
        Me.Label55.Text = "Notes (for internal use only - will not be printed with Finances) :"
        Me.Label55.TextAlign = System.Drawing.ContentAlignment.TopCenter
        '
        'txtNotes
        '
        Me.txtNotes.Font = New System.Drawing.Font("Courier New", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtNotes.Location = New System.Drawing.Point(3, 768)
        Me.txtNotes.Multiline = True
        Me.txtNotes.Name = "txtNotes"
        Me.txtNotes.ScrollBars = System.Windows.Forms.ScrollBars.Vertical
        Me.txtNotes.Size = New System.Drawing.Size(752, 87)
        Me.txtNotes.TabIndex = 5
        '
        'Label48
        '
        Me.Label48.AutoSize = True
        Me.Label48.Location = New System.Drawing.Point(20, 24)
        Me.Label48.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label48.Name = "Label48"
        Me.Label48.Size = New System.Drawing.Size(346, 15)
        Me.Label48.TabIndex = 5
        Me.Label48.Text = "Current Case Petitioner was also ""Original Case Petitioner"":"
        '
        'cboCasePetitioner
        '
        Me.cboCasePetitioner.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cboCasePetitioner.Font = New System.Drawing.Font("Courier New", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cboCasePetitioner.FormattingEnabled = True
        Me.cboCasePetitioner.Location = New System.Drawing.Point(370, 21)
        Me.cboCasePetitioner.Name = "cboCasePetitioner"
        Me.cboCasePetitioner.Size = New System.Drawing.Size(67, 23)
        Me.cboCasePetitioner.TabIndex = 0
        '
        'Label49
        '
        Me.Label49.AutoSize = True
        Me.Label49.ForeColor = System.Drawing.Color.Red
        Me.Label49.Location = New System.Drawing.Point(6, 0)
        Me.Label49.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label49.Name = "Label49"
        Me.Label49.Size = New System.Drawing.Size(604, 15)
        Me.Label49.TabIndex = 5
        Me.Label49.Text = "NOTE: Petitioner/Respondent refers to parties status in this modification case a" & _
            "nd not of the original case."
        '
        'GroupBox2
        '
        Me.GroupBox2.Controls.Add(Me.grpArrears)
        Me.GroupBox2.Controls.Add(Me.grpPastCareAndSupport)
        Me.GroupBox2.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.GroupBox2.Location = New System.Drawing.Point(5, 42)
        Me.GroupBox2.Name = "GroupBox2"
        Me.GroupBox2.Size = New System.Drawing.Size(763, 435)
        Me.GroupBox2.TabIndex = 3
        Me.GroupBox2.TabStop = False
        Me.GroupBox2.Text = "Existing Support Order"
        '
        'Label50
        '
        Me.Label50.AutoSize = True
        Me.Label50.Location = New System.Drawing.Point(371, 19)
        Me.Label50.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label50.Name = "Label50"
        Me.Label50.Size = New System.Drawing.Size(26, 15)
        Me.Label50.TabIndex = 5
        Me.Label50.Text = "per"
        '
        'uccNewSupportAmt
        '
        Me.uccNewSupportAmt.BackColor = System.Drawing.Color.Transparent
        Me.uccNewSupportAmt.Location = New System.Drawing.Point(253, 43)
        Me.uccNewSupportAmt.Name = "uccNewSupportAmt"
        Me.uccNewSupportAmt.ShowCalc = True
        Me.uccNewSupportAmt.ShowHelp = True
        Me.uccNewSupportAmt.Size = New System.Drawing.Size(128, 27)
        Me.uccNewSupportAmt.TabIndex = 1
        '
        'uccOther
        '
        Me.uccOther.BackColor = System.Drawing.Color.Transparent
        Me.uccOther.Location = New System.Drawing.Point(247, 153)
        Me.uccOther.Name = "uccOther"
        Me.uccOther.ShowCalc = True
        Me.uccOther.ShowHelp = True
        Me.uccOther.Size = New System.Drawing.Size(128, 27)
        Me.uccOther.TabIndex = 10
        '
        'uccSS_ArresInt
        '
        Me.uccSS_ArresInt.BackColor = System.Drawing.Color.Transparent
        Me.uccSS_ArresInt.Location = New System.Drawing.Point(247, 126)
        Me.uccSS_ArresInt.Name = "uccSS_ArresInt"
        Me.uccSS_ArresInt.ShowCalc = True
        Me.uccSS_ArresInt.ShowHelp = True
        Me.uccSS_ArresInt.Size = New System.Drawing.Size(128, 27)
        Me.uccSS_ArresInt.TabIndex = 8
        '
        'ucCS_ArreInt
        '
        Me.ucCS_ArreInt.BackColor = System.Drawing.Color.Transparent
        Me.ucCS_ArreInt.Location = New System.Drawing.Point(247, 97)
        Me.ucCS_ArreInt.Name = "ucCS_ArreInt"
        Me.ucCS_ArreInt.ShowCalc = True
        Me.ucCS_ArreInt.ShowHelp = True
        Me.ucCS_ArreInt.Size = New System.Drawing.Size(128, 27)
        Me.ucCS_ArreInt.TabIndex = 6
        '
        'uccSM
        '
        Me.uccSM.BackColor = System.Drawing.Color.Transparent
        Me.uccSM.Location = New System.Drawing.Point(247, 70)
        Me.uccSM.Name = "uccSM"
        Me.uccSM.ShowCalc = True
        Me.uccSM.ShowHelp = True
        Me.uccSM.Size = New System.Drawing.Size(128, 27)
        Me.uccSM.TabIndex = 4
        '
        'uccSupportAmt
        '
        Me.uccSupportAmt.BackColor = System.Drawing.Color.Transparent
        Me.uccSupportAmt.Location = New System.Drawing.Point(247, 11)
        Me.uccSupportAmt.Name = "uccSupportAmt"
        Me.uccSupportAmt.ShowCalc = True
        Me.uccSupportAmt.ShowHelp = True
        Me.uccSupportAmt.Size = New System.Drawing.Size(128, 27)
        Me.uccSupportAmt.TabIndex = 1
        '
        'Label51
        '
        Me.Label51.AutoSize = True
        Me.Label51.Location = New System.Drawing.Point(301, 48)
        Me.Label51.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label51.Name = "Label51"
        Me.Label51.Size = New System.Drawing.Size(78, 15)
        Me.Label51.TabIndex = 5
        Me.Label51.Text = "of the month"
        '
        'ucSupportModifications
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(96.0!, 96.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Dpi
        Me.AutoScroll = True
        Me.BackColor = System.Drawing.Color.Transparent
        Me.Controls.Add(Me.Label55)
        Me.Controls.Add(Me.txtNotes)
        Me.Controls.Add(Me.GroupBox1)
        Me.Controls.Add(Me.GroupBox2)
        Me.Controls.Add(Me.cboCasePetitioner)
        Me.Controls.Add(Me.Label49)
        Me.Controls.Add(Me.Label48)
        Me.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Bold)
        Me.Margin = New System.Windows.Forms.Padding(2, 3, 2, 3)
        Me.Name = "ucSupportModifications"
        Me.Size = New System.Drawing.Size(780, 862)
        Me.grpPastCareAndSupport.ResumeLayout(False)
        Me.grpPastCareAndSupport.PerformLayout()
        Me.grpArrears.ResumeLayout(False)
        Me.grpArrears.PerformLayout()
        Me.GroupBox1.ResumeLayout(False)
        Me.GroupBox1.PerformLayout()
        CType(Me.unePerChange, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.uceUninsuredShared_P, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.uceUninsuredShared_R, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.uneChildSuppAmtDif, System.ComponentModel.ISupportInitialize).EndInit()
        Me.GroupBox2.ResumeLayout(False)
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents grpPastCareAndSupport As System.Windows.Forms.GroupBox
    Friend WithEvents txtCaseNumber As System.Windows.Forms.TextBox
    Friend WithEvents txtEnteredby As System.Windows.Forms.TextBox
    Friend WithEvents cboCSObligor As System.Windows.Forms.ComboBox
    Friend WithEvents Label33 As System.Windows.Forms.Label
    Friend WithEvents Label34 As System.Windows.Forms.Label
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents dtCSOrder As System.Windows.Forms.DateTimePicker
    Friend WithEvents Label7 As System.Windows.Forms.Label
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents cboCounty As System.Windows.Forms.ComboBox
    Friend WithEvents grpArrears As System.Windows.Forms.GroupBox
    Friend WithEvents uccSupportAmt As ElbeZa.SupportAZ.CalcAmountCtl.ucCalcAmount
    Friend WithEvents Label8 As System.Windows.Forms.Label
    Friend WithEvents cboSupAmtPayPeriod As System.Windows.Forms.ComboBox
    Friend WithEvents txtSupAmtPayDay As System.Windows.Forms.TextBox
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents cboOther As System.Windows.Forms.ComboBox
    Friend WithEvents cboSS_ArresInt As System.Windows.Forms.ComboBox
    Friend WithEvents cboCS_ArreInt As System.Windows.Forms.ComboBox
    Friend WithEvents cboSM As System.Windows.Forms.ComboBox
    Friend WithEvents uccOther As ElbeZa.SupportAZ.CalcAmountCtl.ucCalcAmount
    Friend WithEvents uccSS_ArresInt As ElbeZa.SupportAZ.CalcAmountCtl.ucCalcAmount
    Friend WithEvents Label9 As System.Windows.Forms.Label
    Friend WithEvents ucCS_ArreInt As ElbeZa.SupportAZ.CalcAmountCtl.ucCalcAmount
    Friend WithEvents Label6 As System.Windows.Forms.Label
    Friend WithEvents uccSM As ElbeZa.SupportAZ.CalcAmountCtl.ucCalcAmount
    Friend WithEvents Label5 As System.Windows.Forms.Label
    Friend WithEvents Label4 As System.Windows.Forms.Label
    Friend WithEvents Label10 As System.Windows.Forms.Label
    Friend WithEvents Label13 As System.Windows.Forms.Label
    Friend WithEvents Label12 As System.Windows.Forms.Label
    Friend WithEvents Label11 As System.Windows.Forms.Label
    Friend WithEvents chkVision_NE As System.Windows.Forms.CheckBox
    Friend WithEvents chkVision_FA As System.Windows.Forms.CheckBox
    Friend WithEvents chkDental_NE As System.Windows.Forms.CheckBox
    Friend WithEvents chkDental_FA As System.Windows.Forms.CheckBox
    Friend WithEvents chkMedical_NE As System.Windows.Forms.CheckBox
    Friend WithEvents chkMedical_FA As System.Windows.Forms.CheckBox
    Friend WithEvents Label24 As System.Windows.Forms.Label
    Friend WithEvents Label18 As System.Windows.Forms.Label
    Friend WithEvents Label23 As System.Windows.Forms.Label
    Friend WithEvents Label19 As System.Windows.Forms.Label
    Friend WithEvents Label22 As System.Windows.Forms.Label
    Friend WithEvents Label21 As System.Windows.Forms.Label
    Friend WithEvents chkVision_MO As System.Windows.Forms.CheckBox
    Friend WithEvents chkDental_MO As System.Windows.Forms.CheckBox
    Friend WithEvents chkMedical_MO As System.Windows.Forms.CheckBox
    Friend WithEvents Label17 As System.Windows.Forms.Label
    Friend WithEvents Label16 As System.Windows.Forms.Label
    Friend WithEvents Label15 As System.Windows.Forms.Label
    Friend WithEvents Label25 As System.Windows.Forms.Label
    Friend WithEvents Label20 As System.Windows.Forms.Label
    Friend WithEvents Label14 As System.Windows.Forms.Label
    Friend WithEvents GroupBox1 As System.Windows.Forms.GroupBox
    Friend WithEvents cboNewCSObligor As System.Windows.Forms.ComboBox
    Friend WithEvents Label30 As System.Windows.Forms.Label
    Friend WithEvents uccNewSupportAmt As ElbeZa.SupportAZ.CalcAmountCtl.ucCalcAmount
    Friend WithEvents Label26 As System.Windows.Forms.Label
    Friend WithEvents Label29 As System.Windows.Forms.Label
    Private WithEvents uneChildSuppAmtDif As Infragistics.Win.UltraWinEditors.UltraNumericEditor
    Friend WithEvents Label27 As System.Windows.Forms.Label
    Friend WithEvents Label36 As System.Windows.Forms.Label
    Friend WithEvents Label28 As System.Windows.Forms.Label
    Friend WithEvents cboIns_2 As System.Windows.Forms.ComboBox
    Friend WithEvents chkVision_2 As System.Windows.Forms.CheckBox
    Friend WithEvents chkDental_2 As System.Windows.Forms.CheckBox
    Friend WithEvents chkMedical_2 As System.Windows.Forms.CheckBox
    Friend WithEvents Label31 As System.Windows.Forms.Label
    Friend WithEvents chkIns_2 As System.Windows.Forms.CheckBox
    Friend WithEvents Label32 As System.Windows.Forms.Label
    Friend WithEvents Label35 As System.Windows.Forms.Label
    Friend WithEvents Label37 As System.Windows.Forms.Label
    Friend WithEvents cboIns_1 As System.Windows.Forms.ComboBox
    Friend WithEvents chkVision_1 As System.Windows.Forms.CheckBox
    Friend WithEvents chkDental_1 As System.Windows.Forms.CheckBox
    Friend WithEvents chkMedical_1 As System.Windows.Forms.CheckBox
    Friend WithEvents Label38 As System.Windows.Forms.Label
    Friend WithEvents chkIns_1 As System.Windows.Forms.CheckBox
    Friend WithEvents Label39 As System.Windows.Forms.Label
    Friend WithEvents Label40 As System.Windows.Forms.Label
    Friend WithEvents Label41 As System.Windows.Forms.Label
    Friend WithEvents uceUninsuredShared_P As Infragistics.Win.UltraWinEditors.UltraCurrencyEditor
    Friend WithEvents uceUninsuredShared_R As Infragistics.Win.UltraWinEditors.UltraCurrencyEditor
    Friend WithEvents Label42 As System.Windows.Forms.Label
    Friend WithEvents Label43 As System.Windows.Forms.Label
    Friend WithEvents Label46 As System.Windows.Forms.Label
    Friend WithEvents cboDES As System.Windows.Forms.ComboBox
    Friend WithEvents Label44 As System.Windows.Forms.Label
    Friend WithEvents Label45 As System.Windows.Forms.Label
    Friend WithEvents Label47 As System.Windows.Forms.Label
    Friend WithEvents Label55 As System.Windows.Forms.Label
    Friend WithEvents txtNotes As System.Windows.Forms.TextBox
    Friend WithEvents Label48 As System.Windows.Forms.Label
    Friend WithEvents cboCasePetitioner As System.Windows.Forms.ComboBox
    Friend WithEvents Label49 As System.Windows.Forms.Label
    Friend WithEvents unePerChange As Infragistics.Win.UltraWinEditors.UltraCurrencyEditor
    Friend WithEvents lblDiffereceWarning As System.Windows.Forms.Label
    Friend WithEvents GroupBox2 As System.Windows.Forms.GroupBox
    Friend WithEvents Label50 As System.Windows.Forms.Label
    Friend WithEvents Label51 As System.Windows.Forms.Label

End Class
