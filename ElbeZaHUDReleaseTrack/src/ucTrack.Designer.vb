<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class ucTrack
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
        Dim Appearance1 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim Appearance3 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim Appearance2 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Me.Label4 = New System.Windows.Forms.Label()
        Me.txtConfirmationNum = New System.Windows.Forms.TextBox()
        Me.txtLienHolder = New System.Windows.Forms.TextBox()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.dtpLienDate = New System.Windows.Forms.DateTimePicker()
        Me.Label10 = New System.Windows.Forms.Label()
        Me.txtVolume = New System.Windows.Forms.TextBox()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.txtPage = New System.Windows.Forms.TextBox()
        Me.Label3 = New System.Windows.Forms.Label()
        Me.txtDocumentNum = New System.Windows.Forms.TextBox()
        Me.Label5 = New System.Windows.Forms.Label()
        Me.txtAssignInfo = New System.Windows.Forms.TextBox()
        Me.Label6 = New System.Windows.Forms.Label()
        Me.txtPayoffEntity = New System.Windows.Forms.TextBox()
        Me.Label7 = New System.Windows.Forms.Label()
        Me.dtpPayoffDate = New System.Windows.Forms.DateTimePicker()
        Me.Label8 = New System.Windows.Forms.Label()
        Me.Label9 = New System.Windows.Forms.Label()
        Me.txtLoanNum = New System.Windows.Forms.TextBox()
        Me.Label11 = New System.Windows.Forms.Label()
        Me.chkRecordMoneyToES = New System.Windows.Forms.CheckBox()
        Me.Label12 = New System.Windows.Forms.Label()
        Me.txtAddInfoNotes = New System.Windows.Forms.TextBox()
        Me.Label13 = New System.Windows.Forms.Label()
        Me.Label14 = New System.Windows.Forms.Label()
        Me.cboLenderFundDisburseType = New System.Windows.Forms.ComboBox()
        Me.ucePayoffAmt = New Infragistics.Win.UltraWinEditors.UltraCurrencyEditor()
        Me.uceRecordingAmt = New Infragistics.Win.UltraWinEditors.UltraCurrencyEditor()
        Me.chkSameAsLienHolder = New System.Windows.Forms.CheckBox()
        Me.grpSellerAddress = New Infragistics.Win.Misc.UltraGroupBox()
        Me.txtPayoffAddress2 = New System.Windows.Forms.TextBox()
        Me.Label19 = New System.Windows.Forms.Label()
        Me.txtPayoffAddress1 = New System.Windows.Forms.TextBox()
        Me.Label15 = New System.Windows.Forms.Label()
        Me.txtPayoffCity = New System.Windows.Forms.TextBox()
        Me.Label16 = New System.Windows.Forms.Label()
        Me.cboPayoffState = New System.Windows.Forms.ComboBox()
        Me.Label17 = New System.Windows.Forms.Label()
        Me.Label18 = New System.Windows.Forms.Label()
        Me.mskPayoffZip = New Infragistics.Win.UltraWinMaskedEdit.UltraMaskedEdit()
        Me.btnAssignHelp = New System.Windows.Forms.Button()
        Me.Label20 = New System.Windows.Forms.Label()
        CType(Me.ucePayoffAmt, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.uceRecordingAmt, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.grpSellerAddress, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.grpSellerAddress.SuspendLayout()
        Me.SuspendLayout()
        '
        'Label4
        '
        Me.Label4.AutoSize = True
        Me.Label4.BackColor = System.Drawing.Color.Transparent
        Me.Label4.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label4.Location = New System.Drawing.Point(16, 5)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(89, 13)
        Me.Label4.TabIndex = 0
        Me.Label4.Text = "Confirmation #"
        '
        'txtConfirmationNum
        '
        Me.txtConfirmationNum.Location = New System.Drawing.Point(111, 3)
        Me.txtConfirmationNum.Name = "txtConfirmationNum"
        Me.txtConfirmationNum.ReadOnly = True
        Me.txtConfirmationNum.Size = New System.Drawing.Size(181, 20)
        Me.txtConfirmationNum.TabIndex = 1
        '
        'txtLienHolder
        '
        Me.txtLienHolder.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtLienHolder.Location = New System.Drawing.Point(111, 243)
        Me.txtLienHolder.Name = "txtLienHolder"
        Me.txtLienHolder.Size = New System.Drawing.Size(219, 20)
        Me.txtLienHolder.TabIndex = 19
        '
        'Label1
        '
        Me.Label1.BackColor = System.Drawing.Color.Transparent
        Me.Label1.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label1.Location = New System.Drawing.Point(7, 242)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(97, 27)
        Me.Label1.TabIndex = 18
        Me.Label1.Text = "Org Lien Holder Entity"
        Me.Label1.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'dtpLienDate
        '
        Me.dtpLienDate.Font = New System.Drawing.Font("Courier New", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.dtpLienDate.Format = System.Windows.Forms.DateTimePickerFormat.[Short]
        Me.dtpLienDate.Location = New System.Drawing.Point(111, 190)
        Me.dtpLienDate.Name = "dtpLienDate"
        Me.dtpLienDate.ShowCheckBox = True
        Me.dtpLienDate.Size = New System.Drawing.Size(113, 21)
        Me.dtpLienDate.TabIndex = 9
        '
        'Label10
        '
        Me.Label10.AutoSize = True
        Me.Label10.BackColor = System.Drawing.Color.Transparent
        Me.Label10.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label10.Location = New System.Drawing.Point(19, 194)
        Me.Label10.Name = "Label10"
        Me.Label10.Size = New System.Drawing.Size(86, 13)
        Me.Label10.TabIndex = 8
        Me.Label10.Text = "Org Lien Date"
        '
        'txtVolume
        '
        Me.txtVolume.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtVolume.Location = New System.Drawing.Point(282, 191)
        Me.txtVolume.Name = "txtVolume"
        Me.txtVolume.Size = New System.Drawing.Size(97, 20)
        Me.txtVolume.TabIndex = 11
        '
        'Label2
        '
        Me.Label2.AutoSize = True
        Me.Label2.BackColor = System.Drawing.Color.Transparent
        Me.Label2.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label2.Location = New System.Drawing.Point(228, 194)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(48, 13)
        Me.Label2.TabIndex = 10
        Me.Label2.Text = "Volume"
        '
        'txtPage
        '
        Me.txtPage.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtPage.Location = New System.Drawing.Point(427, 191)
        Me.txtPage.Name = "txtPage"
        Me.txtPage.Size = New System.Drawing.Size(59, 20)
        Me.txtPage.TabIndex = 13
        '
        'Label3
        '
        Me.Label3.AutoSize = True
        Me.Label3.BackColor = System.Drawing.Color.Transparent
        Me.Label3.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label3.Location = New System.Drawing.Point(385, 194)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(36, 13)
        Me.Label3.TabIndex = 12
        Me.Label3.Text = "Page"
        '
        'txtDocumentNum
        '
        Me.txtDocumentNum.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtDocumentNum.Location = New System.Drawing.Point(111, 217)
        Me.txtDocumentNum.Name = "txtDocumentNum"
        Me.txtDocumentNum.Size = New System.Drawing.Size(113, 20)
        Me.txtDocumentNum.TabIndex = 15
        '
        'Label5
        '
        Me.Label5.AutoSize = True
        Me.Label5.BackColor = System.Drawing.Color.Transparent
        Me.Label5.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label5.Location = New System.Drawing.Point(29, 220)
        Me.Label5.Name = "Label5"
        Me.Label5.Size = New System.Drawing.Size(76, 13)
        Me.Label5.TabIndex = 14
        Me.Label5.Text = "Document #"
        '
        'txtAssignInfo
        '
        Me.txtAssignInfo.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtAssignInfo.Location = New System.Drawing.Point(111, 278)
        Me.txtAssignInfo.Multiline = True
        Me.txtAssignInfo.Name = "txtAssignInfo"
        Me.txtAssignInfo.ScrollBars = System.Windows.Forms.ScrollBars.Vertical
        Me.txtAssignInfo.Size = New System.Drawing.Size(561, 78)
        Me.txtAssignInfo.TabIndex = 22
        '
        'Label6
        '
        Me.Label6.AutoSize = True
        Me.Label6.BackColor = System.Drawing.Color.Transparent
        Me.Label6.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label6.Location = New System.Drawing.Point(8, 281)
        Me.Label6.Name = "Label6"
        Me.Label6.Size = New System.Drawing.Size(97, 13)
        Me.Label6.TabIndex = 21
        Me.Label6.Text = "Assignment Info"
        '
        'txtPayoffEntity
        '
        Me.txtPayoffEntity.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtPayoffEntity.Location = New System.Drawing.Point(111, 29)
        Me.txtPayoffEntity.Name = "txtPayoffEntity"
        Me.txtPayoffEntity.Size = New System.Drawing.Size(375, 20)
        Me.txtPayoffEntity.TabIndex = 2
        '
        'Label7
        '
        Me.Label7.AutoSize = True
        Me.Label7.BackColor = System.Drawing.Color.Transparent
        Me.Label7.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label7.Location = New System.Drawing.Point(26, 32)
        Me.Label7.Name = "Label7"
        Me.Label7.Size = New System.Drawing.Size(79, 13)
        Me.Label7.TabIndex = 2
        Me.Label7.Text = "Payoff Entity"
        '
        'dtpPayoffDate
        '
        Me.dtpPayoffDate.Font = New System.Drawing.Font("Courier New", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.dtpPayoffDate.Format = System.Windows.Forms.DateTimePickerFormat.[Short]
        Me.dtpPayoffDate.Location = New System.Drawing.Point(111, 163)
        Me.dtpPayoffDate.Name = "dtpPayoffDate"
        Me.dtpPayoffDate.ShowCheckBox = True
        Me.dtpPayoffDate.Size = New System.Drawing.Size(113, 21)
        Me.dtpPayoffDate.TabIndex = 5
        '
        'Label8
        '
        Me.Label8.AutoSize = True
        Me.Label8.BackColor = System.Drawing.Color.Transparent
        Me.Label8.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label8.Location = New System.Drawing.Point(31, 167)
        Me.Label8.Name = "Label8"
        Me.Label8.Size = New System.Drawing.Size(74, 13)
        Me.Label8.TabIndex = 4
        Me.Label8.Text = "Payoff Date"
        '
        'Label9
        '
        Me.Label9.AutoSize = True
        Me.Label9.BackColor = System.Drawing.Color.Transparent
        Me.Label9.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label9.Location = New System.Drawing.Point(232, 166)
        Me.Label9.Name = "Label9"
        Me.Label9.Size = New System.Drawing.Size(68, 13)
        Me.Label9.TabIndex = 6
        Me.Label9.Text = "Payoff Amt"
        '
        'txtLoanNum
        '
        Me.txtLoanNum.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtLoanNum.Location = New System.Drawing.Point(282, 217)
        Me.txtLoanNum.Name = "txtLoanNum"
        Me.txtLoanNum.Size = New System.Drawing.Size(204, 20)
        Me.txtLoanNum.TabIndex = 17
        '
        'Label11
        '
        Me.Label11.AutoSize = True
        Me.Label11.BackColor = System.Drawing.Color.Transparent
        Me.Label11.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label11.Location = New System.Drawing.Point(229, 220)
        Me.Label11.Name = "Label11"
        Me.Label11.Size = New System.Drawing.Size(47, 13)
        Me.Label11.TabIndex = 16
        Me.Label11.Text = "Loan #"
        '
        'chkRecordMoneyToES
        '
        Me.chkRecordMoneyToES.AutoSize = True
        Me.chkRecordMoneyToES.CheckAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.chkRecordMoneyToES.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.chkRecordMoneyToES.Location = New System.Drawing.Point(15, 366)
        Me.chkRecordMoneyToES.Name = "chkRecordMoneyToES"
        Me.chkRecordMoneyToES.Size = New System.Drawing.Size(232, 17)
        Me.chkRecordMoneyToES.TabIndex = 23
        Me.chkRecordMoneyToES.Text = "Sending Recording Fee to ValdaLor"
        Me.chkRecordMoneyToES.UseVisualStyleBackColor = True
        '
        'Label12
        '
        Me.Label12.AutoSize = True
        Me.Label12.BackColor = System.Drawing.Color.Transparent
        Me.Label12.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label12.Location = New System.Drawing.Point(275, 367)
        Me.Label12.Name = "Label12"
        Me.Label12.Size = New System.Drawing.Size(90, 13)
        Me.Label12.TabIndex = 24
        Me.Label12.Text = "Recording Fee"
        '
        'txtAddInfoNotes
        '
        Me.txtAddInfoNotes.Font = New System.Drawing.Font("Courier New", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtAddInfoNotes.Location = New System.Drawing.Point(19, 437)
        Me.txtAddInfoNotes.Multiline = True
        Me.txtAddInfoNotes.Name = "txtAddInfoNotes"
        Me.txtAddInfoNotes.ScrollBars = System.Windows.Forms.ScrollBars.Vertical
        Me.txtAddInfoNotes.Size = New System.Drawing.Size(680, 78)
        Me.txtAddInfoNotes.TabIndex = 29
        '
        'Label13
        '
        Me.Label13.AutoSize = True
        Me.Label13.BackColor = System.Drawing.Color.Transparent
        Me.Label13.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label13.Location = New System.Drawing.Point(16, 421)
        Me.Label13.Name = "Label13"
        Me.Label13.Size = New System.Drawing.Size(130, 13)
        Me.Label13.TabIndex = 28
        Me.Label13.Text = "Additional Information"
        '
        'Label14
        '
        Me.Label14.AutoSize = True
        Me.Label14.BackColor = System.Drawing.Color.Transparent
        Me.Label14.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label14.Location = New System.Drawing.Point(16, 397)
        Me.Label14.Name = "Label14"
        Me.Label14.Size = New System.Drawing.Size(206, 13)
        Me.Label14.TabIndex = 26
        Me.Label14.Text = "How Payoff is being sent to Lender"
        '
        'cboLenderFundDisburseType
        '
        Me.cboLenderFundDisburseType.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cboLenderFundDisburseType.Font = New System.Drawing.Font("Courier New", 9.0!)
        Me.cboLenderFundDisburseType.FormattingEnabled = True
        Me.cboLenderFundDisburseType.Location = New System.Drawing.Point(228, 393)
        Me.cboLenderFundDisburseType.Name = "cboLenderFundDisburseType"
        Me.cboLenderFundDisburseType.Size = New System.Drawing.Size(189, 23)
        Me.cboLenderFundDisburseType.TabIndex = 27
        '
        'ucePayoffAmt
        '
        Appearance1.FontData.BoldAsString = "False"
        Appearance1.FontData.Name = "Courier New"
        Me.ucePayoffAmt.Appearance = Appearance1
        Me.ucePayoffAmt.Font = New System.Drawing.Font("Courier New", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ucePayoffAmt.FormatString = "#,##0.00;-#,##0.00"
        Me.ucePayoffAmt.Location = New System.Drawing.Point(306, 163)
        Me.ucePayoffAmt.MaskInput = "-nnn,nnn,nnn.nn"
        Me.ucePayoffAmt.Name = "ucePayoffAmt"
        Me.ucePayoffAmt.PromptChar = Global.Microsoft.VisualBasic.ChrW(32)
        Me.ucePayoffAmt.Size = New System.Drawing.Size(113, 23)
        Me.ucePayoffAmt.TabIndex = 7
        Me.ucePayoffAmt.TabNavigation = Infragistics.Win.UltraWinMaskedEdit.MaskedEditTabNavigation.NextControl
        '
        'uceRecordingAmt
        '
        Appearance3.FontData.BoldAsString = "False"
        Appearance3.FontData.Name = "Courier New"
        Me.uceRecordingAmt.Appearance = Appearance3
        Me.uceRecordingAmt.Font = New System.Drawing.Font("Courier New", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.uceRecordingAmt.FormatString = "#,##0.00;-#,##0.00"
        Me.uceRecordingAmt.Location = New System.Drawing.Point(371, 364)
        Me.uceRecordingAmt.MaskInput = "-nnn,nnn,nnn.nn"
        Me.uceRecordingAmt.Name = "uceRecordingAmt"
        Me.uceRecordingAmt.PromptChar = Global.Microsoft.VisualBasic.ChrW(32)
        Me.uceRecordingAmt.Size = New System.Drawing.Size(89, 23)
        Me.uceRecordingAmt.TabIndex = 25
        Me.uceRecordingAmt.TabNavigation = Infragistics.Win.UltraWinMaskedEdit.MaskedEditTabNavigation.NextControl
        '
        'chkSameAsLienHolder
        '
        Me.chkSameAsLienHolder.AutoSize = True
        Me.chkSameAsLienHolder.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.chkSameAsLienHolder.Location = New System.Drawing.Point(336, 245)
        Me.chkSameAsLienHolder.Name = "chkSameAsLienHolder"
        Me.chkSameAsLienHolder.Size = New System.Drawing.Size(150, 17)
        Me.chkSameAsLienHolder.TabIndex = 20
        Me.chkSameAsLienHolder.Text = "Same as Payoff Entity"
        Me.chkSameAsLienHolder.UseVisualStyleBackColor = True
        '
        'grpSellerAddress
        '
        Me.grpSellerAddress.Controls.Add(Me.txtPayoffAddress2)
        Me.grpSellerAddress.Controls.Add(Me.Label19)
        Me.grpSellerAddress.Controls.Add(Me.txtPayoffAddress1)
        Me.grpSellerAddress.Controls.Add(Me.Label15)
        Me.grpSellerAddress.Controls.Add(Me.txtPayoffCity)
        Me.grpSellerAddress.Controls.Add(Me.Label16)
        Me.grpSellerAddress.Controls.Add(Me.cboPayoffState)
        Me.grpSellerAddress.Controls.Add(Me.Label17)
        Me.grpSellerAddress.Controls.Add(Me.Label18)
        Me.grpSellerAddress.Controls.Add(Me.mskPayoffZip)
        Me.grpSellerAddress.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.grpSellerAddress.Location = New System.Drawing.Point(29, 55)
        Me.grpSellerAddress.Name = "grpSellerAddress"
        Me.grpSellerAddress.Size = New System.Drawing.Size(462, 102)
        Me.grpSellerAddress.TabIndex = 3
        Me.grpSellerAddress.Text = "Payoff Lender Address"
        '
        'txtPayoffAddress2
        '
        Me.txtPayoffAddress2.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtPayoffAddress2.Location = New System.Drawing.Point(82, 45)
        Me.txtPayoffAddress2.Name = "txtPayoffAddress2"
        Me.txtPayoffAddress2.Size = New System.Drawing.Size(375, 20)
        Me.txtPayoffAddress2.TabIndex = 3
        '
        'Label19
        '
        Me.Label19.AutoSize = True
        Me.Label19.BackColor = System.Drawing.Color.Transparent
        Me.Label19.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label19.Location = New System.Drawing.Point(17, 48)
        Me.Label19.Name = "Label19"
        Me.Label19.Size = New System.Drawing.Size(59, 13)
        Me.Label19.TabIndex = 2
        Me.Label19.Text = "Address2"
        Me.Label19.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'txtPayoffAddress1
        '
        Me.txtPayoffAddress1.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtPayoffAddress1.Location = New System.Drawing.Point(82, 19)
        Me.txtPayoffAddress1.Name = "txtPayoffAddress1"
        Me.txtPayoffAddress1.Size = New System.Drawing.Size(375, 20)
        Me.txtPayoffAddress1.TabIndex = 1
        '
        'Label15
        '
        Me.Label15.AutoSize = True
        Me.Label15.BackColor = System.Drawing.Color.Transparent
        Me.Label15.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label15.Location = New System.Drawing.Point(17, 22)
        Me.Label15.Name = "Label15"
        Me.Label15.Size = New System.Drawing.Size(59, 13)
        Me.Label15.TabIndex = 0
        Me.Label15.Text = "Address1"
        Me.Label15.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'txtPayoffCity
        '
        Me.txtPayoffCity.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtPayoffCity.Location = New System.Drawing.Point(82, 71)
        Me.txtPayoffCity.Name = "txtPayoffCity"
        Me.txtPayoffCity.Size = New System.Drawing.Size(170, 20)
        Me.txtPayoffCity.TabIndex = 5
        '
        'Label16
        '
        Me.Label16.AutoSize = True
        Me.Label16.BackColor = System.Drawing.Color.Transparent
        Me.Label16.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label16.Location = New System.Drawing.Point(48, 74)
        Me.Label16.Name = "Label16"
        Me.Label16.Size = New System.Drawing.Size(28, 13)
        Me.Label16.TabIndex = 4
        Me.Label16.Text = "City"
        '
        'cboPayoffState
        '
        Me.cboPayoffState.AutoCompleteSource = System.Windows.Forms.AutoCompleteSource.ListItems
        Me.cboPayoffState.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cboPayoffState.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cboPayoffState.FormattingEnabled = True
        Me.cboPayoffState.Location = New System.Drawing.Point(301, 71)
        Me.cboPayoffState.Name = "cboPayoffState"
        Me.cboPayoffState.Size = New System.Drawing.Size(48, 21)
        Me.cboPayoffState.TabIndex = 7
        '
        'Label17
        '
        Me.Label17.AutoSize = True
        Me.Label17.BackColor = System.Drawing.Color.Transparent
        Me.Label17.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label17.Location = New System.Drawing.Point(258, 74)
        Me.Label17.Name = "Label17"
        Me.Label17.Size = New System.Drawing.Size(37, 13)
        Me.Label17.TabIndex = 6
        Me.Label17.Text = "State"
        '
        'Label18
        '
        Me.Label18.AutoSize = True
        Me.Label18.BackColor = System.Drawing.Color.Transparent
        Me.Label18.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label18.Location = New System.Drawing.Point(355, 74)
        Me.Label18.Name = "Label18"
        Me.Label18.Size = New System.Drawing.Size(25, 13)
        Me.Label18.TabIndex = 8
        Me.Label18.Text = "Zip"
        '
        'mskPayoffZip
        '
        Appearance2.FontData.BoldAsString = "False"
        Me.mskPayoffZip.Appearance = Appearance2
        Me.mskPayoffZip.DataMode = Infragistics.Win.UltraWinMaskedEdit.MaskMode.Raw
        Me.mskPayoffZip.EditAs = Infragistics.Win.UltraWinMaskedEdit.EditAsType.Text
        Me.mskPayoffZip.InputMask = "99999-9999"
        Me.mskPayoffZip.Location = New System.Drawing.Point(386, 71)
        Me.mskPayoffZip.Name = "mskPayoffZip"
        Me.mskPayoffZip.PromptChar = Global.Microsoft.VisualBasic.ChrW(32)
        Me.mskPayoffZip.Size = New System.Drawing.Size(71, 20)
        Me.mskPayoffZip.TabIndex = 9
        Me.mskPayoffZip.Text = "UltraMaskedEdit2"
        '
        'btnAssignHelp
        '
        Me.btnAssignHelp.Image = My.Resources.Main.Help
        Me.btnAssignHelp.Location = New System.Drawing.Point(678, 276)
        Me.btnAssignHelp.Name = "btnAssignHelp"
        Me.btnAssignHelp.Size = New System.Drawing.Size(22, 23)
        Me.btnAssignHelp.TabIndex = 30
        Me.btnAssignHelp.UseVisualStyleBackColor = True
        '
        'Label20
        '
        Me.Label20.AutoSize = True
        Me.Label20.Font = New System.Drawing.Font("Microsoft Sans Serif", 7.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label20.ForeColor = System.Drawing.Color.Red
        Me.Label20.Location = New System.Drawing.Point(293, 5)
        Me.Label20.Name = "Label20"
        Me.Label20.Size = New System.Drawing.Size(203, 13)
        Me.Label20.TabIndex = 31
        Me.Label20.Text = "(Issued upon successful order submission)"
        '
        'ucTrack
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(96.0!, 96.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Dpi
        Me.BackColor = System.Drawing.Color.Transparent
        Me.Controls.Add(Me.txtConfirmationNum)
        Me.Controls.Add(Me.Label20)
        Me.Controls.Add(Me.btnAssignHelp)
        Me.Controls.Add(Me.grpSellerAddress)
        Me.Controls.Add(Me.chkSameAsLienHolder)
        Me.Controls.Add(Me.uceRecordingAmt)
        Me.Controls.Add(Me.ucePayoffAmt)
        Me.Controls.Add(Me.cboLenderFundDisburseType)
        Me.Controls.Add(Me.Label14)
        Me.Controls.Add(Me.Label13)
        Me.Controls.Add(Me.txtAddInfoNotes)
        Me.Controls.Add(Me.Label12)
        Me.Controls.Add(Me.chkRecordMoneyToES)
        Me.Controls.Add(Me.txtLoanNum)
        Me.Controls.Add(Me.Label11)
        Me.Controls.Add(Me.Label9)
        Me.Controls.Add(Me.txtPayoffEntity)
        Me.Controls.Add(Me.Label7)
        Me.Controls.Add(Me.dtpPayoffDate)
        Me.Controls.Add(Me.Label8)
        Me.Controls.Add(Me.txtAssignInfo)
        Me.Controls.Add(Me.Label6)
        Me.Controls.Add(Me.txtDocumentNum)
        Me.Controls.Add(Me.Label5)
        Me.Controls.Add(Me.txtPage)
        Me.Controls.Add(Me.Label3)
        Me.Controls.Add(Me.txtVolume)
        Me.Controls.Add(Me.Label2)
        Me.Controls.Add(Me.dtpLienDate)
        Me.Controls.Add(Me.Label10)
        Me.Controls.Add(Me.txtLienHolder)
        Me.Controls.Add(Me.Label1)
        Me.Controls.Add(Me.Label4)
        Me.Name = "ucTrack"
        Me.Size = New System.Drawing.Size(700, 519)
        CType(Me.ucePayoffAmt, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.uceRecordingAmt, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.grpSellerAddress, System.ComponentModel.ISupportInitialize).EndInit()
        Me.grpSellerAddress.ResumeLayout(False)
        Me.grpSellerAddress.PerformLayout()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents Label4 As System.Windows.Forms.Label
    Friend WithEvents txtConfirmationNum As System.Windows.Forms.TextBox
    Friend WithEvents txtLienHolder As System.Windows.Forms.TextBox
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents dtpLienDate As System.Windows.Forms.DateTimePicker
    Friend WithEvents Label10 As System.Windows.Forms.Label
    Friend WithEvents txtVolume As System.Windows.Forms.TextBox
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents txtPage As System.Windows.Forms.TextBox
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents txtDocumentNum As System.Windows.Forms.TextBox
    Friend WithEvents Label5 As System.Windows.Forms.Label
    Friend WithEvents txtAssignInfo As System.Windows.Forms.TextBox
    Friend WithEvents Label6 As System.Windows.Forms.Label
    Friend WithEvents txtPayoffEntity As System.Windows.Forms.TextBox
    Friend WithEvents Label7 As System.Windows.Forms.Label
    Friend WithEvents dtpPayoffDate As System.Windows.Forms.DateTimePicker
    Friend WithEvents Label8 As System.Windows.Forms.Label
    Friend WithEvents Label9 As System.Windows.Forms.Label
    Friend WithEvents txtLoanNum As System.Windows.Forms.TextBox
    Friend WithEvents Label11 As System.Windows.Forms.Label
    Friend WithEvents chkRecordMoneyToES As System.Windows.Forms.CheckBox
    Friend WithEvents Label12 As System.Windows.Forms.Label
    Friend WithEvents txtAddInfoNotes As System.Windows.Forms.TextBox
    Friend WithEvents Label13 As System.Windows.Forms.Label
    Friend WithEvents Label14 As System.Windows.Forms.Label
    Friend WithEvents cboLenderFundDisburseType As System.Windows.Forms.ComboBox
    Friend WithEvents ucePayoffAmt As Infragistics.Win.UltraWinEditors.UltraCurrencyEditor
    Friend WithEvents uceRecordingAmt As Infragistics.Win.UltraWinEditors.UltraCurrencyEditor
    Friend WithEvents chkSameAsLienHolder As System.Windows.Forms.CheckBox
    Friend WithEvents grpSellerAddress As Infragistics.Win.Misc.UltraGroupBox
    Friend WithEvents txtPayoffAddress2 As System.Windows.Forms.TextBox
    Friend WithEvents Label19 As System.Windows.Forms.Label
    Friend WithEvents txtPayoffAddress1 As System.Windows.Forms.TextBox
    Friend WithEvents Label15 As System.Windows.Forms.Label
    Friend WithEvents txtPayoffCity As System.Windows.Forms.TextBox
    Friend WithEvents Label16 As System.Windows.Forms.Label
    Public WithEvents cboPayoffState As System.Windows.Forms.ComboBox
    Friend WithEvents Label17 As System.Windows.Forms.Label
    Friend WithEvents Label18 As System.Windows.Forms.Label
    Friend WithEvents mskPayoffZip As Infragistics.Win.UltraWinMaskedEdit.UltraMaskedEdit
    Friend WithEvents btnAssignHelp As System.Windows.Forms.Button
    Friend WithEvents Label20 As System.Windows.Forms.Label
End Class
