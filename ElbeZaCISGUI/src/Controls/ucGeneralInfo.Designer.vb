Namespace Controls
<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class ucGeneralInfo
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
        Dim Appearance12 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim Appearance1 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Me.grpMainGI = New System.Windows.Forms.GroupBox
        Me.cboPlaintiffIs = New System.Windows.Forms.ComboBox
        Me.PetitionerIs = New System.Windows.Forms.Label
        Me.cboAttorneyFor = New System.Windows.Forms.ComboBox
        Me.lblAttorneyFor = New System.Windows.Forms.Label
        Me.txtDocketNo = New System.Windows.Forms.TextBox
        Me.lblATLASNumber = New System.Windows.Forms.Label
        Me.txtCaseNumber = New System.Windows.Forms.TextBox
        Me.Label4 = New System.Windows.Forms.Label
        Me.txtFileNoCaseName = New System.Windows.Forms.TextBox
        Me.Label1 = New System.Windows.Forms.Label
        Me.cboCounty = New System.Windows.Forms.ComboBox
        Me.lblCounty = New System.Windows.Forms.Label
        Me.dtFileOpentDt = New System.Windows.Forms.DateTimePicker
        Me.lblDatePrepared = New System.Windows.Forms.Label
        Me.grpMarriageInfo = New System.Windows.Forms.GroupBox
        Me.cboMarriageType = New System.Windows.Forms.ComboBox
        Me.cboOccupiedBy = New System.Windows.Forms.ComboBox
        Me.Label22 = New System.Windows.Forms.Label
        Me.GroupBox1 = New System.Windows.Forms.GroupBox
        Me.txtMarriageCity = New System.Windows.Forms.TextBox
        Me.Label2 = New System.Windows.Forms.Label
        Me.Label3 = New System.Windows.Forms.Label
        Me.Label18 = New System.Windows.Forms.Label
        Me.mskMarriageZip = New Infragistics.Win.UltraWinMaskedEdit.UltraMaskedEdit
        Me.Label20 = New System.Windows.Forms.Label
        Me.cboMarriageState = New System.Windows.Forms.ComboBox
        Me.cboMarriageCounty = New System.Windows.Forms.ComboBox
        Me.Label25 = New System.Windows.Forms.Label
        Me.dtpMarriageDate = New System.Windows.Forms.DateTimePicker
        Me.Label6 = New System.Windows.Forms.Label
        Me.lblNotes = New System.Windows.Forms.Label
        Me.txtlNotes = New System.Windows.Forms.TextBox
        Me.GroupBox2 = New System.Windows.Forms.GroupBox
        Me.dtpComplaintDate = New System.Windows.Forms.DateTimePicker
        Me.Label8 = New System.Windows.Forms.Label
        Me.dtpSeparationDate = New System.Windows.Forms.DateTimePicker
        Me.Label7 = New System.Windows.Forms.Label
        Me.grpIssuesInDispute = New System.Windows.Forms.GroupBox
        Me.chkOther = New System.Windows.Forms.CheckBox
        Me.chkCounselFees = New System.Windows.Forms.CheckBox
        Me.chkEquitableDistribution = New System.Windows.Forms.CheckBox
        Me.chkChildSupport = New System.Windows.Forms.CheckBox
        Me.chkAlimony = New System.Windows.Forms.CheckBox
        Me.chkParentingTime = New System.Windows.Forms.CheckBox
        Me.chkCustody = New System.Windows.Forms.CheckBox
        Me.chkCauseOfAction = New System.Windows.Forms.CheckBox
        Me.Label16 = New System.Windows.Forms.Label
        Me.Label15 = New System.Windows.Forms.Label
        Me.Label14 = New System.Windows.Forms.Label
        Me.Label13 = New System.Windows.Forms.Label
        Me.Label12 = New System.Windows.Forms.Label
        Me.Label11 = New System.Windows.Forms.Label
        Me.Label10 = New System.Windows.Forms.Label
        Me.txtOther = New System.Windows.Forms.TextBox
        Me.Label9 = New System.Windows.Forms.Label
        Me.txtReliefReq = New System.Windows.Forms.TextBox
        Me.Label17 = New System.Windows.Forms.Label
        Me.GroupBox3 = New System.Windows.Forms.GroupBox
        Me.dtpSettlementDate = New System.Windows.Forms.DateTimePicker
        Me.Label19 = New System.Windows.Forms.Label
        Me.dtpDivorceDate = New System.Windows.Forms.DateTimePicker
        Me.Label21 = New System.Windows.Forms.Label
        Me.dtTrial = New System.Windows.Forms.DateTimePicker
        Me.Label24 = New System.Windows.Forms.Label
        Me.GroupBox4 = New System.Windows.Forms.GroupBox
        Me.Label5 = New System.Windows.Forms.Label
        Me.cboVenueCounty = New System.Windows.Forms.ComboBox
        Me.mskCVZip = New Infragistics.Win.UltraWinMaskedEdit.UltraMaskedEdit
        Me.txtCVState = New System.Windows.Forms.TextBox
        Me.txtCVCity = New System.Windows.Forms.TextBox
        Me.txtCVAddress1 = New System.Windows.Forms.TextBox
        Me.Label26 = New System.Windows.Forms.Label
        Me.Label27 = New System.Windows.Forms.Label
        Me.Label28 = New System.Windows.Forms.Label
        Me.Label29 = New System.Windows.Forms.Label
        Me.cboCaseVenue = New System.Windows.Forms.ComboBox
        Me.Label31 = New System.Windows.Forms.Label
        Me.grpMainGI.SuspendLayout()
        Me.grpMarriageInfo.SuspendLayout()
        Me.GroupBox1.SuspendLayout()
        Me.GroupBox2.SuspendLayout()
        Me.grpIssuesInDispute.SuspendLayout()
        Me.GroupBox3.SuspendLayout()
        Me.GroupBox4.SuspendLayout()
        Me.SuspendLayout()
        '
        'grpMainGI
        '
        Me.grpMainGI.Controls.Add(Me.cboPlaintiffIs)
        Me.grpMainGI.Controls.Add(Me.PetitionerIs)
        Me.grpMainGI.Controls.Add(Me.cboAttorneyFor)
        Me.grpMainGI.Controls.Add(Me.lblAttorneyFor)
        Me.grpMainGI.Controls.Add(Me.txtDocketNo)
        Me.grpMainGI.Controls.Add(Me.lblATLASNumber)
        Me.grpMainGI.Controls.Add(Me.txtCaseNumber)
        Me.grpMainGI.Controls.Add(Me.Label4)
        Me.grpMainGI.Controls.Add(Me.txtFileNoCaseName)
        Me.grpMainGI.Controls.Add(Me.Label1)
        Me.grpMainGI.Controls.Add(Me.cboCounty)
        Me.grpMainGI.Controls.Add(Me.lblCounty)
        Me.grpMainGI.Controls.Add(Me.dtFileOpentDt)
        Me.grpMainGI.Controls.Add(Me.lblDatePrepared)
        Me.grpMainGI.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.grpMainGI.Location = New System.Drawing.Point(0, 0)
        Me.grpMainGI.Name = "grpMainGI"
        Me.grpMainGI.Size = New System.Drawing.Size(777, 186)
        Me.grpMainGI.TabIndex = 0
        Me.grpMainGI.TabStop = False
        '
        'cboPlaintiffIs
        '
        Me.cboPlaintiffIs.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cboPlaintiffIs.Font = New System.Drawing.Font("Courier New", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cboPlaintiffIs.FormattingEnabled = True
        Me.cboPlaintiffIs.Location = New System.Drawing.Point(187, 127)
        Me.cboPlaintiffIs.Name = "cboPlaintiffIs"
        Me.cboPlaintiffIs.Size = New System.Drawing.Size(191, 23)
        Me.cboPlaintiffIs.TabIndex = 5
        '
        'PetitionerIs
        '
        Me.PetitionerIs.AutoSize = True
        Me.PetitionerIs.Location = New System.Drawing.Point(117, 130)
        Me.PetitionerIs.Name = "PetitionerIs"
        Me.PetitionerIs.Size = New System.Drawing.Size(63, 15)
        Me.PetitionerIs.TabIndex = 35
        Me.PetitionerIs.Text = "Plaintiff is"
        '
        'cboAttorneyFor
        '
        Me.cboAttorneyFor.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cboAttorneyFor.Font = New System.Drawing.Font("Courier New", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cboAttorneyFor.FormattingEnabled = True
        Me.cboAttorneyFor.Location = New System.Drawing.Point(187, 98)
        Me.cboAttorneyFor.Name = "cboAttorneyFor"
        Me.cboAttorneyFor.Size = New System.Drawing.Size(191, 23)
        Me.cboAttorneyFor.TabIndex = 4
        '
        'lblAttorneyFor
        '
        Me.lblAttorneyFor.AutoSize = True
        Me.lblAttorneyFor.Location = New System.Drawing.Point(106, 101)
        Me.lblAttorneyFor.Name = "lblAttorneyFor"
        Me.lblAttorneyFor.Size = New System.Drawing.Size(74, 15)
        Me.lblAttorneyFor.TabIndex = 33
        Me.lblAttorneyFor.Text = "Attorney for"
        '
        'txtDocketNo
        '
        Me.txtDocketNo.Font = New System.Drawing.Font("Courier New", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtDocketNo.Location = New System.Drawing.Point(187, 72)
        Me.txtDocketNo.Margin = New System.Windows.Forms.Padding(4)
        Me.txtDocketNo.MaxLength = 30
        Me.txtDocketNo.Name = "txtDocketNo"
        Me.txtDocketNo.Size = New System.Drawing.Size(191, 21)
        Me.txtDocketNo.TabIndex = 3
        '
        'lblATLASNumber
        '
        Me.lblATLASNumber.AutoSize = True
        Me.lblATLASNumber.Location = New System.Drawing.Point(85, 75)
        Me.lblATLASNumber.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.lblATLASNumber.Name = "lblATLASNumber"
        Me.lblATLASNumber.Size = New System.Drawing.Size(95, 15)
        Me.lblATLASNumber.TabIndex = 31
        Me.lblATLASNumber.Text = "Docket Number"
        '
        'txtCaseNumber
        '
        Me.txtCaseNumber.AcceptsTab = True
        Me.txtCaseNumber.Font = New System.Drawing.Font("Courier New", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtCaseNumber.Location = New System.Drawing.Point(515, 45)
        Me.txtCaseNumber.Margin = New System.Windows.Forms.Padding(4)
        Me.txtCaseNumber.MaxLength = 30
        Me.txtCaseNumber.Name = "txtCaseNumber"
        Me.txtCaseNumber.Size = New System.Drawing.Size(191, 21)
        Me.txtCaseNumber.TabIndex = 2
        '
        'Label4
        '
        Me.Label4.AutoSize = True
        Me.Label4.Location = New System.Drawing.Point(394, 48)
        Me.Label4.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(118, 15)
        Me.Label4.TabIndex = 31
        Me.Label4.Text = "Internal File Name/#"
        '
        'txtFileNoCaseName
        '
        Me.txtFileNoCaseName.AcceptsTab = True
        Me.txtFileNoCaseName.Font = New System.Drawing.Font("Courier New", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtFileNoCaseName.Location = New System.Drawing.Point(187, 45)
        Me.txtFileNoCaseName.Margin = New System.Windows.Forms.Padding(4)
        Me.txtFileNoCaseName.MaxLength = 30
        Me.txtFileNoCaseName.Name = "txtFileNoCaseName"
        Me.txtFileNoCaseName.Size = New System.Drawing.Size(191, 21)
        Me.txtFileNoCaseName.TabIndex = 1
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.Location = New System.Drawing.Point(108, 48)
        Me.Label1.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(72, 15)
        Me.Label1.TabIndex = 31
        Me.Label1.Text = "Case Name"
        '
        'cboCounty
        '
        Me.cboCounty.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cboCounty.Font = New System.Drawing.Font("Courier New", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cboCounty.FormattingEnabled = True
        Me.cboCounty.Location = New System.Drawing.Point(187, 156)
        Me.cboCounty.Name = "cboCounty"
        Me.cboCounty.Size = New System.Drawing.Size(191, 23)
        Me.cboCounty.TabIndex = 6
        '
        'lblCounty
        '
        Me.lblCounty.AutoSize = True
        Me.lblCounty.Location = New System.Drawing.Point(134, 159)
        Me.lblCounty.Name = "lblCounty"
        Me.lblCounty.Size = New System.Drawing.Size(46, 15)
        Me.lblCounty.TabIndex = 21
        Me.lblCounty.Text = "County"
        '
        'dtFileOpentDt
        '
        Me.dtFileOpentDt.Font = New System.Drawing.Font("Courier New", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.dtFileOpentDt.Format = System.Windows.Forms.DateTimePickerFormat.[Short]
        Me.dtFileOpentDt.Location = New System.Drawing.Point(187, 18)
        Me.dtFileOpentDt.Name = "dtFileOpentDt"
        Me.dtFileOpentDt.ShowCheckBox = True
        Me.dtFileOpentDt.Size = New System.Drawing.Size(113, 21)
        Me.dtFileOpentDt.TabIndex = 0
        '
        'lblDatePrepared
        '
        Me.lblDatePrepared.AutoSize = True
        Me.lblDatePrepared.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblDatePrepared.Location = New System.Drawing.Point(78, 21)
        Me.lblDatePrepared.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.lblDatePrepared.Name = "lblDatePrepared"
        Me.lblDatePrepared.Size = New System.Drawing.Size(102, 15)
        Me.lblDatePrepared.TabIndex = 2
        Me.lblDatePrepared.Text = "Date File Opened"
        '
        'grpMarriageInfo
        '
        Me.grpMarriageInfo.Controls.Add(Me.cboMarriageType)
        Me.grpMarriageInfo.Controls.Add(Me.cboOccupiedBy)
        Me.grpMarriageInfo.Controls.Add(Me.Label22)
        Me.grpMarriageInfo.Controls.Add(Me.GroupBox1)
        Me.grpMarriageInfo.Controls.Add(Me.Label25)
        Me.grpMarriageInfo.Controls.Add(Me.dtpMarriageDate)
        Me.grpMarriageInfo.Controls.Add(Me.Label6)
        Me.grpMarriageInfo.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.grpMarriageInfo.Location = New System.Drawing.Point(0, 191)
        Me.grpMarriageInfo.Name = "grpMarriageInfo"
        Me.grpMarriageInfo.Size = New System.Drawing.Size(777, 155)
        Me.grpMarriageInfo.TabIndex = 2
        Me.grpMarriageInfo.TabStop = False
        Me.grpMarriageInfo.Text = "Marriage/Civil Union/Domestic Partnership Info"
        '
        'cboMarriageType
        '
        Me.cboMarriageType.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cboMarriageType.Font = New System.Drawing.Font("Courier New", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cboMarriageType.FormattingEnabled = True
        Me.cboMarriageType.Location = New System.Drawing.Point(580, 16)
        Me.cboMarriageType.Name = "cboMarriageType"
        Me.cboMarriageType.Size = New System.Drawing.Size(142, 23)
        Me.cboMarriageType.TabIndex = 1
        '
        'cboOccupiedBy
        '
        Me.cboOccupiedBy.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cboOccupiedBy.Font = New System.Drawing.Font("Courier New", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cboOccupiedBy.FormattingEnabled = True
        Me.cboOccupiedBy.Location = New System.Drawing.Point(192, 126)
        Me.cboOccupiedBy.Name = "cboOccupiedBy"
        Me.cboOccupiedBy.Size = New System.Drawing.Size(153, 23)
        Me.cboOccupiedBy.TabIndex = 3
        '
        'Label22
        '
        Me.Label22.AutoSize = True
        Me.Label22.Location = New System.Drawing.Point(13, 129)
        Me.Label22.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label22.Name = "Label22"
        Me.Label22.Size = New System.Drawing.Size(172, 15)
        Me.Label22.TabIndex = 33
        Me.Label22.Text = "Joint Residence Occupied By"
        '
        'GroupBox1
        '
        Me.GroupBox1.Controls.Add(Me.txtMarriageCity)
        Me.GroupBox1.Controls.Add(Me.Label2)
        Me.GroupBox1.Controls.Add(Me.Label3)
        Me.GroupBox1.Controls.Add(Me.Label18)
        Me.GroupBox1.Controls.Add(Me.mskMarriageZip)
        Me.GroupBox1.Controls.Add(Me.Label20)
        Me.GroupBox1.Controls.Add(Me.cboMarriageState)
        Me.GroupBox1.Controls.Add(Me.cboMarriageCounty)
        Me.GroupBox1.Location = New System.Drawing.Point(14, 43)
        Me.GroupBox1.Name = "GroupBox1"
        Me.GroupBox1.Size = New System.Drawing.Size(750, 77)
        Me.GroupBox1.TabIndex = 2
        Me.GroupBox1.TabStop = False
        Me.GroupBox1.Text = "Place"
        '
        'txtMarriageCity
        '
        Me.txtMarriageCity.Font = New System.Drawing.Font("Courier New", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtMarriageCity.Location = New System.Drawing.Point(140, 21)
        Me.txtMarriageCity.Margin = New System.Windows.Forms.Padding(4)
        Me.txtMarriageCity.Name = "txtMarriageCity"
        Me.txtMarriageCity.Size = New System.Drawing.Size(191, 21)
        Me.txtMarriageCity.TabIndex = 0
        '
        'Label2
        '
        Me.Label2.AutoSize = True
        Me.Label2.Location = New System.Drawing.Point(48, 53)
        Me.Label2.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(84, 15)
        Me.Label2.TabIndex = 6
        Me.Label2.Text = "State/Country"
        '
        'Label3
        '
        Me.Label3.AutoSize = True
        Me.Label3.Location = New System.Drawing.Point(464, 24)
        Me.Label3.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(46, 15)
        Me.Label3.TabIndex = 4
        Me.Label3.Text = "County"
        '
        'Label18
        '
        Me.Label18.AutoSize = True
        Me.Label18.Location = New System.Drawing.Point(104, 24)
        Me.Label18.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label18.Name = "Label18"
        Me.Label18.Size = New System.Drawing.Size(28, 15)
        Me.Label18.TabIndex = 0
        Me.Label18.Text = "City"
        '
        'mskMarriageZip
        '
        Appearance12.FontData.BoldAsString = "False"
        Me.mskMarriageZip.Appearance = Appearance12
        Me.mskMarriageZip.DataMode = Infragistics.Win.UltraWinMaskedEdit.MaskMode.Raw
        Me.mskMarriageZip.EditAs = Infragistics.Win.UltraWinMaskedEdit.EditAsType.[String]
        Me.mskMarriageZip.InputMask = "99999-9999"
        Me.mskMarriageZip.Location = New System.Drawing.Point(370, 21)
        Me.mskMarriageZip.Name = "mskMarriageZip"
        Me.mskMarriageZip.PromptChar = Global.Microsoft.VisualBasic.ChrW(32)
        Me.mskMarriageZip.Size = New System.Drawing.Size(87, 21)
        Me.mskMarriageZip.TabIndex = 1
        Me.mskMarriageZip.TabNavigation = Infragistics.Win.UltraWinMaskedEdit.MaskedEditTabNavigation.NextControl
        Me.mskMarriageZip.Text = "-"
        '
        'Label20
        '
        Me.Label20.AutoSize = True
        Me.Label20.Location = New System.Drawing.Point(342, 24)
        Me.Label20.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label20.Name = "Label20"
        Me.Label20.Size = New System.Drawing.Size(24, 15)
        Me.Label20.TabIndex = 2
        Me.Label20.Text = "Zip"
        '
        'cboMarriageState
        '
        Me.cboMarriageState.Font = New System.Drawing.Font("Courier New", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cboMarriageState.FormattingEnabled = True
        Me.cboMarriageState.Location = New System.Drawing.Point(139, 50)
        Me.cboMarriageState.Name = "cboMarriageState"
        Me.cboMarriageState.Size = New System.Drawing.Size(192, 23)
        Me.cboMarriageState.TabIndex = 3
        '
        'cboMarriageCounty
        '
        Me.cboMarriageCounty.Font = New System.Drawing.Font("Courier New", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cboMarriageCounty.FormattingEnabled = True
        Me.cboMarriageCounty.Location = New System.Drawing.Point(517, 21)
        Me.cboMarriageCounty.Name = "cboMarriageCounty"
        Me.cboMarriageCounty.Size = New System.Drawing.Size(191, 23)
        Me.cboMarriageCounty.TabIndex = 2
        '
        'Label25
        '
        Me.Label25.AutoSize = True
        Me.Label25.Location = New System.Drawing.Point(540, 19)
        Me.Label25.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label25.Name = "Label25"
        Me.Label25.Size = New System.Drawing.Size(34, 15)
        Me.Label25.TabIndex = 0
        Me.Label25.Text = "Type"
        '
        'dtpMarriageDate
        '
        Me.dtpMarriageDate.Font = New System.Drawing.Font("Courier New", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.dtpMarriageDate.Format = System.Windows.Forms.DateTimePickerFormat.[Short]
        Me.dtpMarriageDate.Location = New System.Drawing.Point(384, 16)
        Me.dtpMarriageDate.Name = "dtpMarriageDate"
        Me.dtpMarriageDate.ShowCheckBox = True
        Me.dtpMarriageDate.Size = New System.Drawing.Size(113, 21)
        Me.dtpMarriageDate.TabIndex = 0
        '
        'Label6
        '
        Me.Label6.AutoSize = True
        Me.Label6.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label6.Location = New System.Drawing.Point(17, 19)
        Me.Label6.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label6.Name = "Label6"
        Me.Label6.Size = New System.Drawing.Size(360, 15)
        Me.Label6.TabIndex = 10
        Me.Label6.Text = "Date of Marriage/Entry into Civil Union or Domestic Partnership"
        '
        'lblNotes
        '
        Me.lblNotes.AutoSize = True
        Me.lblNotes.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblNotes.Location = New System.Drawing.Point(5, 885)
        Me.lblNotes.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.lblNotes.Name = "lblNotes"
        Me.lblNotes.Size = New System.Drawing.Size(279, 15)
        Me.lblNotes.TabIndex = 80
        Me.lblNotes.Text = "Notes (for internal use only - will not be printed) :"
        Me.lblNotes.TextAlign = System.Drawing.ContentAlignment.TopCenter
        '
        'txtlNotes
        '
        Me.txtlNotes.Font = New System.Drawing.Font("Courier New", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtlNotes.Location = New System.Drawing.Point(8, 903)
        Me.txtlNotes.Multiline = True
        Me.txtlNotes.Name = "txtlNotes"
        Me.txtlNotes.ScrollBars = System.Windows.Forms.ScrollBars.Vertical
        Me.txtlNotes.Size = New System.Drawing.Size(769, 78)
        Me.txtlNotes.TabIndex = 8
        '
        'GroupBox2
        '
        Me.GroupBox2.Controls.Add(Me.dtpComplaintDate)
        Me.GroupBox2.Controls.Add(Me.Label8)
        Me.GroupBox2.Controls.Add(Me.dtpSeparationDate)
        Me.GroupBox2.Controls.Add(Me.Label7)
        Me.GroupBox2.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.GroupBox2.Location = New System.Drawing.Point(2, 353)
        Me.GroupBox2.Name = "GroupBox2"
        Me.GroupBox2.Size = New System.Drawing.Size(777, 74)
        Me.GroupBox2.TabIndex = 3
        Me.GroupBox2.TabStop = False
        '
        'dtpComplaintDate
        '
        Me.dtpComplaintDate.Font = New System.Drawing.Font("Courier New", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.dtpComplaintDate.Format = System.Windows.Forms.DateTimePickerFormat.[Short]
        Me.dtpComplaintDate.Location = New System.Drawing.Point(154, 47)
        Me.dtpComplaintDate.Name = "dtpComplaintDate"
        Me.dtpComplaintDate.ShowCheckBox = True
        Me.dtpComplaintDate.Size = New System.Drawing.Size(113, 21)
        Me.dtpComplaintDate.TabIndex = 1
        '
        'Label8
        '
        Me.Label8.AutoSize = True
        Me.Label8.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label8.Location = New System.Drawing.Point(43, 50)
        Me.Label8.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label8.Name = "Label8"
        Me.Label8.Size = New System.Drawing.Size(107, 15)
        Me.Label8.TabIndex = 2
        Me.Label8.Text = "Date of Complaint"
        '
        'dtpSeparationDate
        '
        Me.dtpSeparationDate.Font = New System.Drawing.Font("Courier New", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.dtpSeparationDate.Format = System.Windows.Forms.DateTimePickerFormat.[Short]
        Me.dtpSeparationDate.Location = New System.Drawing.Point(154, 20)
        Me.dtpSeparationDate.Name = "dtpSeparationDate"
        Me.dtpSeparationDate.ShowCheckBox = True
        Me.dtpSeparationDate.Size = New System.Drawing.Size(113, 21)
        Me.dtpSeparationDate.TabIndex = 0
        '
        'Label7
        '
        Me.Label7.AutoSize = True
        Me.Label7.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label7.Location = New System.Drawing.Point(38, 23)
        Me.Label7.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label7.Name = "Label7"
        Me.Label7.Size = New System.Drawing.Size(112, 15)
        Me.Label7.TabIndex = 0
        Me.Label7.Text = "Date of Separation"
        '
        'grpIssuesInDispute
        '
        Me.grpIssuesInDispute.Controls.Add(Me.chkOther)
        Me.grpIssuesInDispute.Controls.Add(Me.chkCounselFees)
        Me.grpIssuesInDispute.Controls.Add(Me.chkEquitableDistribution)
        Me.grpIssuesInDispute.Controls.Add(Me.chkChildSupport)
        Me.grpIssuesInDispute.Controls.Add(Me.chkAlimony)
        Me.grpIssuesInDispute.Controls.Add(Me.chkParentingTime)
        Me.grpIssuesInDispute.Controls.Add(Me.chkCustody)
        Me.grpIssuesInDispute.Controls.Add(Me.chkCauseOfAction)
        Me.grpIssuesInDispute.Controls.Add(Me.Label16)
        Me.grpIssuesInDispute.Controls.Add(Me.Label15)
        Me.grpIssuesInDispute.Controls.Add(Me.Label14)
        Me.grpIssuesInDispute.Controls.Add(Me.Label13)
        Me.grpIssuesInDispute.Controls.Add(Me.Label12)
        Me.grpIssuesInDispute.Controls.Add(Me.Label11)
        Me.grpIssuesInDispute.Controls.Add(Me.Label10)
        Me.grpIssuesInDispute.Controls.Add(Me.txtOther)
        Me.grpIssuesInDispute.Controls.Add(Me.Label9)
        Me.grpIssuesInDispute.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.grpIssuesInDispute.Location = New System.Drawing.Point(3, 432)
        Me.grpIssuesInDispute.Name = "grpIssuesInDispute"
        Me.grpIssuesInDispute.Size = New System.Drawing.Size(776, 124)
        Me.grpIssuesInDispute.TabIndex = 4
        Me.grpIssuesInDispute.TabStop = False
        Me.grpIssuesInDispute.Text = "Issues In Dispute"
        '
        'chkOther
        '
        Me.chkOther.AutoSize = True
        Me.chkOther.Location = New System.Drawing.Point(333, 94)
        Me.chkOther.Name = "chkOther"
        Me.chkOther.Size = New System.Drawing.Size(15, 14)
        Me.chkOther.TabIndex = 7
        Me.chkOther.UseVisualStyleBackColor = True
        '
        'chkCounselFees
        '
        Me.chkCounselFees.AutoSize = True
        Me.chkCounselFees.Location = New System.Drawing.Point(333, 70)
        Me.chkCounselFees.Name = "chkCounselFees"
        Me.chkCounselFees.Size = New System.Drawing.Size(15, 14)
        Me.chkCounselFees.TabIndex = 6
        Me.chkCounselFees.UseVisualStyleBackColor = True
        '
        'chkEquitableDistribution
        '
        Me.chkEquitableDistribution.AutoSize = True
        Me.chkEquitableDistribution.Location = New System.Drawing.Point(333, 46)
        Me.chkEquitableDistribution.Name = "chkEquitableDistribution"
        Me.chkEquitableDistribution.Size = New System.Drawing.Size(15, 14)
        Me.chkEquitableDistribution.TabIndex = 5
        Me.chkEquitableDistribution.UseVisualStyleBackColor = True
        '
        'chkChildSupport
        '
        Me.chkChildSupport.AutoSize = True
        Me.chkChildSupport.Location = New System.Drawing.Point(333, 22)
        Me.chkChildSupport.Name = "chkChildSupport"
        Me.chkChildSupport.Size = New System.Drawing.Size(15, 14)
        Me.chkChildSupport.TabIndex = 4
        Me.chkChildSupport.UseVisualStyleBackColor = True
        '
        'chkAlimony
        '
        Me.chkAlimony.AutoSize = True
        Me.chkAlimony.Location = New System.Drawing.Point(13, 95)
        Me.chkAlimony.Name = "chkAlimony"
        Me.chkAlimony.Size = New System.Drawing.Size(15, 14)
        Me.chkAlimony.TabIndex = 3
        Me.chkAlimony.UseVisualStyleBackColor = True
        '
        'chkParentingTime
        '
        Me.chkParentingTime.AutoSize = True
        Me.chkParentingTime.Location = New System.Drawing.Point(13, 71)
        Me.chkParentingTime.Name = "chkParentingTime"
        Me.chkParentingTime.Size = New System.Drawing.Size(15, 14)
        Me.chkParentingTime.TabIndex = 2
        Me.chkParentingTime.UseVisualStyleBackColor = True
        '
        'chkCustody
        '
        Me.chkCustody.AutoSize = True
        Me.chkCustody.Location = New System.Drawing.Point(13, 47)
        Me.chkCustody.Name = "chkCustody"
        Me.chkCustody.Size = New System.Drawing.Size(15, 14)
        Me.chkCustody.TabIndex = 1
        Me.chkCustody.UseVisualStyleBackColor = True
        '
        'chkCauseOfAction
        '
        Me.chkCauseOfAction.AutoSize = True
        Me.chkCauseOfAction.Location = New System.Drawing.Point(13, 23)
        Me.chkCauseOfAction.Name = "chkCauseOfAction"
        Me.chkCauseOfAction.Size = New System.Drawing.Size(15, 14)
        Me.chkCauseOfAction.TabIndex = 0
        Me.chkCauseOfAction.UseVisualStyleBackColor = True
        '
        'Label16
        '
        Me.Label16.AutoSize = True
        Me.Label16.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label16.Location = New System.Drawing.Point(353, 94)
        Me.Label16.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label16.Name = "Label16"
        Me.Label16.Size = New System.Drawing.Size(39, 15)
        Me.Label16.TabIndex = 14
        Me.Label16.Text = "Other"
        '
        'Label15
        '
        Me.Label15.AutoSize = True
        Me.Label15.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label15.Location = New System.Drawing.Point(353, 70)
        Me.Label15.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label15.Name = "Label15"
        Me.Label15.Size = New System.Drawing.Size(83, 15)
        Me.Label15.TabIndex = 12
        Me.Label15.Text = "Counsel Fees"
        '
        'Label14
        '
        Me.Label14.AutoSize = True
        Me.Label14.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label14.Location = New System.Drawing.Point(353, 46)
        Me.Label14.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label14.Name = "Label14"
        Me.Label14.Size = New System.Drawing.Size(127, 15)
        Me.Label14.TabIndex = 10
        Me.Label14.Text = "Equitable Distribution"
        '
        'Label13
        '
        Me.Label13.AutoSize = True
        Me.Label13.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label13.Location = New System.Drawing.Point(353, 22)
        Me.Label13.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label13.Name = "Label13"
        Me.Label13.Size = New System.Drawing.Size(83, 15)
        Me.Label13.TabIndex = 8
        Me.Label13.Text = "Child Support"
        '
        'Label12
        '
        Me.Label12.AutoSize = True
        Me.Label12.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label12.Location = New System.Drawing.Point(33, 95)
        Me.Label12.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label12.Name = "Label12"
        Me.Label12.Size = New System.Drawing.Size(52, 15)
        Me.Label12.TabIndex = 6
        Me.Label12.Text = "Alimony"
        '
        'Label11
        '
        Me.Label11.AutoSize = True
        Me.Label11.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label11.Location = New System.Drawing.Point(33, 71)
        Me.Label11.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label11.Name = "Label11"
        Me.Label11.Size = New System.Drawing.Size(93, 15)
        Me.Label11.TabIndex = 4
        Me.Label11.Text = "Parenting Time"
        '
        'Label10
        '
        Me.Label10.AutoSize = True
        Me.Label10.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label10.Location = New System.Drawing.Point(33, 47)
        Me.Label10.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label10.Name = "Label10"
        Me.Label10.Size = New System.Drawing.Size(53, 15)
        Me.Label10.TabIndex = 2
        Me.Label10.Text = "Custody"
        '
        'txtOther
        '
        Me.txtOther.Font = New System.Drawing.Font("Courier New", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtOther.Location = New System.Drawing.Point(398, 91)
        Me.txtOther.Margin = New System.Windows.Forms.Padding(4)
        Me.txtOther.MaxLength = 33
        Me.txtOther.Name = "txtOther"
        Me.txtOther.Size = New System.Drawing.Size(361, 21)
        Me.txtOther.TabIndex = 8
        '
        'Label9
        '
        Me.Label9.AutoSize = True
        Me.Label9.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label9.Location = New System.Drawing.Point(33, 23)
        Me.Label9.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label9.Name = "Label9"
        Me.Label9.Size = New System.Drawing.Size(96, 15)
        Me.Label9.TabIndex = 0
        Me.Label9.Text = "Cause of Action"
        '
        'txtReliefReq
        '
        Me.txtReliefReq.Font = New System.Drawing.Font("Courier New", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtReliefReq.Location = New System.Drawing.Point(3, 581)
        Me.txtReliefReq.Multiline = True
        Me.txtReliefReq.Name = "txtReliefReq"
        Me.txtReliefReq.ScrollBars = System.Windows.Forms.ScrollBars.Vertical
        Me.txtReliefReq.Size = New System.Drawing.Size(769, 78)
        Me.txtReliefReq.TabIndex = 5
        '
        'Label17
        '
        Me.Label17.AutoSize = True
        Me.Label17.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label17.Location = New System.Drawing.Point(0, 563)
        Me.Label17.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label17.Name = "Label17"
        Me.Label17.Size = New System.Drawing.Size(127, 15)
        Me.Label17.TabIndex = 80
        Me.Label17.Text = "List Relief Requested"
        Me.Label17.TextAlign = System.Drawing.ContentAlignment.TopCenter
        '
        'GroupBox3
        '
        Me.GroupBox3.Controls.Add(Me.dtpSettlementDate)
        Me.GroupBox3.Controls.Add(Me.Label19)
        Me.GroupBox3.Controls.Add(Me.dtpDivorceDate)
        Me.GroupBox3.Controls.Add(Me.Label21)
        Me.GroupBox3.Controls.Add(Me.dtTrial)
        Me.GroupBox3.Controls.Add(Me.Label24)
        Me.GroupBox3.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.GroupBox3.Location = New System.Drawing.Point(0, 806)
        Me.GroupBox3.Name = "GroupBox3"
        Me.GroupBox3.Size = New System.Drawing.Size(777, 73)
        Me.GroupBox3.TabIndex = 7
        Me.GroupBox3.TabStop = False
        '
        'dtpSettlementDate
        '
        Me.dtpSettlementDate.Font = New System.Drawing.Font("Courier New", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.dtpSettlementDate.Format = System.Windows.Forms.DateTimePickerFormat.[Short]
        Me.dtpSettlementDate.Location = New System.Drawing.Point(383, 14)
        Me.dtpSettlementDate.Name = "dtpSettlementDate"
        Me.dtpSettlementDate.ShowCheckBox = True
        Me.dtpSettlementDate.Size = New System.Drawing.Size(113, 21)
        Me.dtpSettlementDate.TabIndex = 2
        '
        'Label19
        '
        Me.Label19.AutoSize = True
        Me.Label19.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label19.Location = New System.Drawing.Point(201, 17)
        Me.Label19.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label19.Name = "Label19"
        Me.Label19.Size = New System.Drawing.Size(178, 15)
        Me.Label19.TabIndex = 6
        Me.Label19.Text = "Date of Settlement Agreement"
        '
        'dtpDivorceDate
        '
        Me.dtpDivorceDate.Font = New System.Drawing.Font("Courier New", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.dtpDivorceDate.Format = System.Windows.Forms.DateTimePickerFormat.[Short]
        Me.dtpDivorceDate.Location = New System.Drawing.Point(599, 44)
        Me.dtpDivorceDate.Name = "dtpDivorceDate"
        Me.dtpDivorceDate.ShowCheckBox = True
        Me.dtpDivorceDate.Size = New System.Drawing.Size(113, 21)
        Me.dtpDivorceDate.TabIndex = 3
        '
        'Label21
        '
        Me.Label21.AutoSize = True
        Me.Label21.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label21.Location = New System.Drawing.Point(13, 47)
        Me.Label21.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label21.Name = "Label21"
        Me.Label21.Size = New System.Drawing.Size(579, 15)
        Me.Label21.TabIndex = 4
        Me.Label21.Text = "Date of Final Judgment of Divorce or Dissolution of Civil Union or Termination of" & _
            " Domestic Partnership"
        '
        'dtTrial
        '
        Me.dtTrial.Font = New System.Drawing.Font("Courier New", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.dtTrial.Format = System.Windows.Forms.DateTimePickerFormat.[Short]
        Me.dtTrial.Location = New System.Drawing.Point(81, 14)
        Me.dtTrial.Name = "dtTrial"
        Me.dtTrial.ShowCheckBox = True
        Me.dtTrial.Size = New System.Drawing.Size(113, 21)
        Me.dtTrial.TabIndex = 0
        '
        'Label24
        '
        Me.Label24.AutoSize = True
        Me.Label24.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label24.Location = New System.Drawing.Point(13, 17)
        Me.Label24.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label24.Name = "Label24"
        Me.Label24.Size = New System.Drawing.Size(61, 15)
        Me.Label24.TabIndex = 0
        Me.Label24.Text = "Trial Date"
        '
        'GroupBox4
        '
        Me.GroupBox4.Controls.Add(Me.Label5)
        Me.GroupBox4.Controls.Add(Me.cboVenueCounty)
        Me.GroupBox4.Controls.Add(Me.mskCVZip)
        Me.GroupBox4.Controls.Add(Me.txtCVState)
        Me.GroupBox4.Controls.Add(Me.txtCVCity)
        Me.GroupBox4.Controls.Add(Me.txtCVAddress1)
        Me.GroupBox4.Controls.Add(Me.Label26)
        Me.GroupBox4.Controls.Add(Me.Label27)
        Me.GroupBox4.Controls.Add(Me.Label28)
        Me.GroupBox4.Controls.Add(Me.Label29)
        Me.GroupBox4.Controls.Add(Me.cboCaseVenue)
        Me.GroupBox4.Controls.Add(Me.Label31)
        Me.GroupBox4.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.GroupBox4.Location = New System.Drawing.Point(0, 665)
        Me.GroupBox4.Name = "GroupBox4"
        Me.GroupBox4.Size = New System.Drawing.Size(777, 132)
        Me.GroupBox4.TabIndex = 6
        Me.GroupBox4.TabStop = False
        Me.GroupBox4.Text = "Case Venue"
        '
        'Label5
        '
        Me.Label5.AutoSize = True
        Me.Label5.Location = New System.Drawing.Point(478, 83)
        Me.Label5.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label5.Name = "Label5"
        Me.Label5.Size = New System.Drawing.Size(46, 15)
        Me.Label5.TabIndex = 24
        Me.Label5.Text = "County"
        '
        'cboVenueCounty
        '
        Me.cboVenueCounty.Font = New System.Drawing.Font("Courier New", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cboVenueCounty.FormattingEnabled = True
        Me.cboVenueCounty.Location = New System.Drawing.Point(531, 80)
        Me.cboVenueCounty.Name = "cboVenueCounty"
        Me.cboVenueCounty.Size = New System.Drawing.Size(181, 23)
        Me.cboVenueCounty.TabIndex = 4
        '
        'mskCVZip
        '
        Appearance1.FontData.BoldAsString = "False"
        Me.mskCVZip.Appearance = Appearance1
        Me.mskCVZip.DataMode = Infragistics.Win.UltraWinMaskedEdit.MaskMode.Raw
        Me.mskCVZip.EditAs = Infragistics.Win.UltraWinMaskedEdit.EditAsType.[String]
        Me.mskCVZip.InputMask = "99999-9999"
        Me.mskCVZip.Location = New System.Drawing.Point(384, 79)
        Me.mskCVZip.Name = "mskCVZip"
        Me.mskCVZip.PromptChar = Global.Microsoft.VisualBasic.ChrW(32)
        Me.mskCVZip.Size = New System.Drawing.Size(87, 21)
        Me.mskCVZip.TabIndex = 3
        Me.mskCVZip.TabNavigation = Infragistics.Win.UltraWinMaskedEdit.MaskedEditTabNavigation.NextControl
        Me.mskCVZip.Text = "-"
        '
        'txtCVState
        '
        Me.txtCVState.CharacterCasing = System.Windows.Forms.CharacterCasing.Upper
        Me.txtCVState.Font = New System.Drawing.Font("Courier New", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtCVState.Location = New System.Drawing.Point(81, 105)
        Me.txtCVState.Margin = New System.Windows.Forms.Padding(4)
        Me.txtCVState.MaxLength = 2
        Me.txtCVState.Name = "txtCVState"
        Me.txtCVState.Size = New System.Drawing.Size(40, 21)
        Me.txtCVState.TabIndex = 5
        '
        'txtCVCity
        '
        Me.txtCVCity.Font = New System.Drawing.Font("Courier New", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtCVCity.Location = New System.Drawing.Point(81, 79)
        Me.txtCVCity.Margin = New System.Windows.Forms.Padding(4)
        Me.txtCVCity.Name = "txtCVCity"
        Me.txtCVCity.Size = New System.Drawing.Size(257, 21)
        Me.txtCVCity.TabIndex = 2
        '
        'txtCVAddress1
        '
        Me.txtCVAddress1.Font = New System.Drawing.Font("Courier New", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtCVAddress1.Location = New System.Drawing.Point(81, 50)
        Me.txtCVAddress1.Margin = New System.Windows.Forms.Padding(4)
        Me.txtCVAddress1.MaxLength = 33
        Me.txtCVAddress1.Name = "txtCVAddress1"
        Me.txtCVAddress1.Size = New System.Drawing.Size(257, 21)
        Me.txtCVAddress1.TabIndex = 1
        '
        'Label26
        '
        Me.Label26.AutoSize = True
        Me.Label26.Location = New System.Drawing.Point(356, 82)
        Me.Label26.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label26.Name = "Label26"
        Me.Label26.Size = New System.Drawing.Size(24, 15)
        Me.Label26.TabIndex = 22
        Me.Label26.Text = "Zip"
        '
        'Label27
        '
        Me.Label27.AutoSize = True
        Me.Label27.Location = New System.Drawing.Point(18, 53)
        Me.Label27.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label27.Name = "Label27"
        Me.Label27.Size = New System.Drawing.Size(55, 15)
        Me.Label27.TabIndex = 18
        Me.Label27.Text = "Address"
        '
        'Label28
        '
        Me.Label28.AutoSize = True
        Me.Label28.Location = New System.Drawing.Point(45, 83)
        Me.Label28.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label28.Name = "Label28"
        Me.Label28.Size = New System.Drawing.Size(28, 15)
        Me.Label28.TabIndex = 20
        Me.Label28.Text = "City"
        '
        'Label29
        '
        Me.Label29.AutoSize = True
        Me.Label29.Location = New System.Drawing.Point(36, 108)
        Me.Label29.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label29.Name = "Label29"
        Me.Label29.Size = New System.Drawing.Size(37, 15)
        Me.Label29.TabIndex = 21
        Me.Label29.Text = "State"
        '
        'cboCaseVenue
        '
        Me.cboCaseVenue.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cboCaseVenue.Font = New System.Drawing.Font("Courier New", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cboCaseVenue.FormattingEnabled = True
        Me.cboCaseVenue.Location = New System.Drawing.Point(81, 20)
        Me.cboCaseVenue.Name = "cboCaseVenue"
        Me.cboCaseVenue.Size = New System.Drawing.Size(150, 23)
        Me.cboCaseVenue.TabIndex = 0
        '
        'Label31
        '
        Me.Label31.AutoSize = True
        Me.Label31.Location = New System.Drawing.Point(39, 23)
        Me.Label31.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label31.Name = "Label31"
        Me.Label31.Size = New System.Drawing.Size(34, 15)
        Me.Label31.TabIndex = 0
        Me.Label31.Text = "Type"
        '
        'ucGeneralInfo
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(96.0!, 96.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Dpi
        Me.AutoScroll = True
        Me.BackColor = System.Drawing.Color.Transparent
        Me.Controls.Add(Me.grpIssuesInDispute)
        Me.Controls.Add(Me.GroupBox3)
        Me.Controls.Add(Me.GroupBox2)
        Me.Controls.Add(Me.Label17)
        Me.Controls.Add(Me.txtReliefReq)
        Me.Controls.Add(Me.lblNotes)
        Me.Controls.Add(Me.txtlNotes)
        Me.Controls.Add(Me.GroupBox4)
        Me.Controls.Add(Me.grpMarriageInfo)
        Me.Controls.Add(Me.grpMainGI)
        Me.Name = "ucGeneralInfo"
        Me.Size = New System.Drawing.Size(780, 987)
        Me.grpMainGI.ResumeLayout(False)
        Me.grpMainGI.PerformLayout()
        Me.grpMarriageInfo.ResumeLayout(False)
        Me.grpMarriageInfo.PerformLayout()
        Me.GroupBox1.ResumeLayout(False)
        Me.GroupBox1.PerformLayout()
        Me.GroupBox2.ResumeLayout(False)
        Me.GroupBox2.PerformLayout()
        Me.grpIssuesInDispute.ResumeLayout(False)
        Me.grpIssuesInDispute.PerformLayout()
        Me.GroupBox3.ResumeLayout(False)
        Me.GroupBox3.PerformLayout()
        Me.GroupBox4.ResumeLayout(False)
        Me.GroupBox4.PerformLayout()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents grpMainGI As System.Windows.Forms.GroupBox
    Friend WithEvents dtFileOpentDt As System.Windows.Forms.DateTimePicker
    Friend WithEvents lblDatePrepared As System.Windows.Forms.Label
    Friend WithEvents cboCounty As System.Windows.Forms.ComboBox
    Friend WithEvents lblCounty As System.Windows.Forms.Label
    Friend WithEvents txtDocketNo As System.Windows.Forms.TextBox
    Friend WithEvents lblATLASNumber As System.Windows.Forms.Label
    Friend WithEvents cboPlaintiffIs As System.Windows.Forms.ComboBox
    Friend WithEvents PetitionerIs As System.Windows.Forms.Label
    Friend WithEvents cboAttorneyFor As System.Windows.Forms.ComboBox
    Friend WithEvents lblAttorneyFor As System.Windows.Forms.Label
    Friend WithEvents txtFileNoCaseName As System.Windows.Forms.TextBox
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents grpMarriageInfo As System.Windows.Forms.GroupBox
    Friend WithEvents dtpMarriageDate As System.Windows.Forms.DateTimePicker
    Friend WithEvents Label6 As System.Windows.Forms.Label
    Friend WithEvents lblNotes As System.Windows.Forms.Label
    Friend WithEvents txtlNotes As System.Windows.Forms.TextBox
    Friend WithEvents cboOccupiedBy As System.Windows.Forms.ComboBox
    Friend WithEvents Label22 As System.Windows.Forms.Label
    Friend WithEvents GroupBox1 As System.Windows.Forms.GroupBox
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents txtMarriageCity As System.Windows.Forms.TextBox
    Friend WithEvents Label18 As System.Windows.Forms.Label
    Friend WithEvents mskMarriageZip As Infragistics.Win.UltraWinMaskedEdit.UltraMaskedEdit
    Friend WithEvents Label20 As System.Windows.Forms.Label
    Friend WithEvents GroupBox2 As System.Windows.Forms.GroupBox
    Friend WithEvents dtpComplaintDate As System.Windows.Forms.DateTimePicker
    Friend WithEvents Label8 As System.Windows.Forms.Label
    Friend WithEvents dtpSeparationDate As System.Windows.Forms.DateTimePicker
    Friend WithEvents Label7 As System.Windows.Forms.Label
    Friend WithEvents cboMarriageCounty As System.Windows.Forms.ComboBox
    Friend WithEvents grpIssuesInDispute As System.Windows.Forms.GroupBox
    Friend WithEvents chkOther As System.Windows.Forms.CheckBox
    Friend WithEvents chkCounselFees As System.Windows.Forms.CheckBox
    Friend WithEvents chkEquitableDistribution As System.Windows.Forms.CheckBox
    Friend WithEvents chkChildSupport As System.Windows.Forms.CheckBox
    Friend WithEvents chkAlimony As System.Windows.Forms.CheckBox
    Friend WithEvents chkParentingTime As System.Windows.Forms.CheckBox
    Friend WithEvents chkCustody As System.Windows.Forms.CheckBox
    Friend WithEvents chkCauseOfAction As System.Windows.Forms.CheckBox
    Friend WithEvents Label16 As System.Windows.Forms.Label
    Friend WithEvents Label15 As System.Windows.Forms.Label
    Friend WithEvents Label14 As System.Windows.Forms.Label
    Friend WithEvents Label13 As System.Windows.Forms.Label
    Friend WithEvents Label12 As System.Windows.Forms.Label
    Friend WithEvents Label11 As System.Windows.Forms.Label
    Friend WithEvents Label10 As System.Windows.Forms.Label
    Friend WithEvents txtOther As System.Windows.Forms.TextBox
    Friend WithEvents Label9 As System.Windows.Forms.Label
    Friend WithEvents txtReliefReq As System.Windows.Forms.TextBox
    Friend WithEvents Label17 As System.Windows.Forms.Label
    Friend WithEvents GroupBox3 As System.Windows.Forms.GroupBox
    Friend WithEvents dtpSettlementDate As System.Windows.Forms.DateTimePicker
    Friend WithEvents Label19 As System.Windows.Forms.Label
    Friend WithEvents dtpDivorceDate As System.Windows.Forms.DateTimePicker
    Friend WithEvents Label21 As System.Windows.Forms.Label
    Friend WithEvents dtTrial As System.Windows.Forms.DateTimePicker
    Friend WithEvents Label24 As System.Windows.Forms.Label
    Friend WithEvents cboMarriageState As System.Windows.Forms.ComboBox
    Friend WithEvents Label25 As System.Windows.Forms.Label
    Friend WithEvents cboMarriageType As System.Windows.Forms.ComboBox
    Friend WithEvents GroupBox4 As System.Windows.Forms.GroupBox
    Friend WithEvents cboCaseVenue As System.Windows.Forms.ComboBox
    Friend WithEvents Label31 As System.Windows.Forms.Label
    Friend WithEvents mskCVZip As Infragistics.Win.UltraWinMaskedEdit.UltraMaskedEdit
    Friend WithEvents txtCVState As System.Windows.Forms.TextBox
    Friend WithEvents txtCVCity As System.Windows.Forms.TextBox
    Friend WithEvents txtCVAddress1 As System.Windows.Forms.TextBox
    Friend WithEvents Label26 As System.Windows.Forms.Label
    Friend WithEvents Label27 As System.Windows.Forms.Label
    Friend WithEvents Label28 As System.Windows.Forms.Label
    Friend WithEvents Label29 As System.Windows.Forms.Label
    Friend WithEvents txtCaseNumber As System.Windows.Forms.TextBox
    Friend WithEvents Label4 As System.Windows.Forms.Label
    Friend WithEvents Label5 As System.Windows.Forms.Label
    Friend WithEvents cboVenueCounty As System.Windows.Forms.ComboBox

End Class
End Namespace
