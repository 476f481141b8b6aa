Namespace Controls
<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class ucWsCaseInfo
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
        Me.pnlWarning_ = New System.Windows.Forms.Panel()
        Me.grpBasicInfo = New System.Windows.Forms.GroupBox()
        Me.cboAttorneyFor = New System.Windows.Forms.ComboBox()
        Me.lblAttorneyFor = New System.Windows.Forms.Label()
        Me.txtFileNoCaseName = New System.Windows.Forms.TextBox()
        Me.Label4 = New System.Windows.Forms.Label()
        Me.cboCourt = New System.Windows.Forms.ComboBox()
        Me.Label3 = New System.Windows.Forms.Label()
        Me.Label36 = New System.Windows.Forms.Label()
        Me.Label37 = New System.Windows.Forms.Label()
        Me.Label38 = New System.Windows.Forms.Label()
        Me.cboPetitionerIs = New System.Windows.Forms.ComboBox()
        Me.cboCounty = New System.Windows.Forms.ComboBox()
        Me.txtDocNo = New System.Windows.Forms.TextBox()
        Me.Label13 = New System.Windows.Forms.Label()
        Me.txtIndexNo = New System.Windows.Forms.TextBox()
        Me.lblCaseNo = New System.Windows.Forms.Label()
        Me.txtFirstName_F = New System.Windows.Forms.TextBox()
        Me.Label29 = New System.Windows.Forms.Label()
        Me.txtLastName_F = New System.Windows.Forms.TextBox()
        Me.txtLastName_M = New System.Windows.Forms.TextBox()
        Me.txtMiddleName_F = New System.Windows.Forms.TextBox()
        Me.txtMiddleName_M = New System.Windows.Forms.TextBox()
        Me.txtFirstName_M = New System.Windows.Forms.TextBox()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.Label28 = New System.Windows.Forms.Label()
        Me.lblCounty = New System.Windows.Forms.Label()
        Me.Panel6 = New System.Windows.Forms.Panel()
        Me.lblNotes = New System.Windows.Forms.Label()
        Me.txtNotes = New System.Windows.Forms.TextBox()
        Me.chkDefault = New System.Windows.Forms.CheckBox()
        Me.txtWorkSheetName = New System.Windows.Forms.TextBox()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.grpChildrenInfo = New System.Windows.Forms.GroupBox()
        Me.uneNumOfChildren = New Infragistics.Win.UltraWinEditors.UltraNumericEditor()
        Me.Label8 = New System.Windows.Forms.Label()
        Me.Panel3 = New System.Windows.Forms.Panel()
        Me.optMother = New System.Windows.Forms.RadioButton()
        Me.optFather = New System.Windows.Forms.RadioButton()
        Me.Label6 = New System.Windows.Forms.Label()
        Me.btnPlOtherDetails = New System.Windows.Forms.Button()
        Me.grpBasicInfo.SuspendLayout()
        Me.Panel6.SuspendLayout()
        Me.grpChildrenInfo.SuspendLayout()
        CType(Me.uneNumOfChildren, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.Panel3.SuspendLayout()
        Me.SuspendLayout()
        '
        'pnlWarning_
        '
        Me.pnlWarning_.Location = New System.Drawing.Point(9, 444)
        Me.pnlWarning_.Name = "pnlWarning_"
        Me.pnlWarning_.Size = New System.Drawing.Size(718, 130)
        Me.pnlWarning_.TabIndex = 5
        '
        'grpBasicInfo
        '
        Me.grpBasicInfo.Controls.Add(Me.btnPlOtherDetails)
        Me.grpBasicInfo.Controls.Add(Me.cboAttorneyFor)
        Me.grpBasicInfo.Controls.Add(Me.lblAttorneyFor)
        Me.grpBasicInfo.Controls.Add(Me.txtFileNoCaseName)
        Me.grpBasicInfo.Controls.Add(Me.Label4)
        Me.grpBasicInfo.Controls.Add(Me.cboCourt)
        Me.grpBasicInfo.Controls.Add(Me.Label3)
        Me.grpBasicInfo.Controls.Add(Me.Label36)
        Me.grpBasicInfo.Controls.Add(Me.Label37)
        Me.grpBasicInfo.Controls.Add(Me.Label38)
        Me.grpBasicInfo.Controls.Add(Me.cboPetitionerIs)
        Me.grpBasicInfo.Controls.Add(Me.cboCounty)
        Me.grpBasicInfo.Controls.Add(Me.txtDocNo)
        Me.grpBasicInfo.Controls.Add(Me.Label13)
        Me.grpBasicInfo.Controls.Add(Me.txtIndexNo)
        Me.grpBasicInfo.Controls.Add(Me.lblCaseNo)
        Me.grpBasicInfo.Controls.Add(Me.txtFirstName_F)
        Me.grpBasicInfo.Controls.Add(Me.Label29)
        Me.grpBasicInfo.Controls.Add(Me.txtLastName_F)
        Me.grpBasicInfo.Controls.Add(Me.txtLastName_M)
        Me.grpBasicInfo.Controls.Add(Me.txtMiddleName_F)
        Me.grpBasicInfo.Controls.Add(Me.txtMiddleName_M)
        Me.grpBasicInfo.Controls.Add(Me.txtFirstName_M)
        Me.grpBasicInfo.Controls.Add(Me.Label1)
        Me.grpBasicInfo.Controls.Add(Me.Label28)
        Me.grpBasicInfo.Controls.Add(Me.lblCounty)
        Me.grpBasicInfo.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.grpBasicInfo.Location = New System.Drawing.Point(9, 48)
        Me.grpBasicInfo.Name = "grpBasicInfo"
        Me.grpBasicInfo.Size = New System.Drawing.Size(718, 294)
        Me.grpBasicInfo.TabIndex = 3
        Me.grpBasicInfo.TabStop = False
        Me.grpBasicInfo.Text = "Basic Info"
        '
        'cboAttorneyFor
        '
        Me.cboAttorneyFor.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cboAttorneyFor.Font = New System.Drawing.Font("Courier New", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cboAttorneyFor.FormattingEnabled = True
        Me.cboAttorneyFor.Location = New System.Drawing.Point(173, 264)
        Me.cboAttorneyFor.Name = "cboAttorneyFor"
        Me.cboAttorneyFor.Size = New System.Drawing.Size(191, 23)
        Me.cboAttorneyFor.TabIndex = 13
        '
        'lblAttorneyFor
        '
        Me.lblAttorneyFor.AutoSize = True
        Me.lblAttorneyFor.Location = New System.Drawing.Point(95, 267)
        Me.lblAttorneyFor.Name = "lblAttorneyFor"
        Me.lblAttorneyFor.Size = New System.Drawing.Size(74, 15)
        Me.lblAttorneyFor.TabIndex = 43
        Me.lblAttorneyFor.Text = "Attorney for"
        '
        'txtFileNoCaseName
        '
        Me.txtFileNoCaseName.AcceptsTab = True
        Me.txtFileNoCaseName.Font = New System.Drawing.Font("Courier New", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtFileNoCaseName.Location = New System.Drawing.Point(173, 178)
        Me.txtFileNoCaseName.Margin = New System.Windows.Forms.Padding(4)
        Me.txtFileNoCaseName.MaxLength = 30
        Me.txtFileNoCaseName.Name = "txtFileNoCaseName"
        Me.txtFileNoCaseName.Size = New System.Drawing.Size(191, 21)
        Me.txtFileNoCaseName.TabIndex = 10
        '
        'Label4
        '
        Me.Label4.AutoSize = True
        Me.Label4.Location = New System.Drawing.Point(30, 181)
        Me.Label4.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(139, 15)
        Me.Label4.TabIndex = 41
        Me.Label4.Text = "Internal Case Name/No."
        '
        'cboCourt
        '
        Me.cboCourt.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cboCourt.Font = New System.Drawing.Font("Courier New", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cboCourt.FormattingEnabled = True
        Me.cboCourt.Location = New System.Drawing.Point(173, 119)
        Me.cboCourt.Name = "cboCourt"
        Me.cboCourt.Size = New System.Drawing.Size(191, 23)
        Me.cboCourt.TabIndex = 8
        '
        'Label3
        '
        Me.Label3.AutoSize = True
        Me.Label3.Location = New System.Drawing.Point(131, 122)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(38, 15)
        Me.Label3.TabIndex = 39
        Me.Label3.Text = "Court"
        '
        'Label36
        '
        Me.Label36.AutoSize = True
        Me.Label36.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label36.Location = New System.Drawing.Point(462, 13)
        Me.Label36.Name = "Label36"
        Me.Label36.Size = New System.Drawing.Size(32, 15)
        Me.Label36.TabIndex = 2
        Me.Label36.Text = "Last"
        '
        'Label37
        '
        Me.Label37.AutoSize = True
        Me.Label37.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label37.Location = New System.Drawing.Point(350, 13)
        Me.Label37.Name = "Label37"
        Me.Label37.Size = New System.Drawing.Size(44, 15)
        Me.Label37.TabIndex = 1
        Me.Label37.Text = "Middle"
        '
        'Label38
        '
        Me.Label38.AutoSize = True
        Me.Label38.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label38.Location = New System.Drawing.Point(234, 13)
        Me.Label38.Name = "Label38"
        Me.Label38.Size = New System.Drawing.Size(32, 15)
        Me.Label38.TabIndex = 0
        Me.Label38.Text = "First"
        '
        'cboPetitionerIs
        '
        Me.cboPetitionerIs.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cboPetitionerIs.Font = New System.Drawing.Font("Courier New", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cboPetitionerIs.FormattingEnabled = True
        Me.cboPetitionerIs.Items.AddRange(New Object() {"Wife/Mother", "Husband/Father", "Other"})
        Me.cboPetitionerIs.Location = New System.Drawing.Point(173, 91)
        Me.cboPetitionerIs.Name = "cboPetitionerIs"
        Me.cboPetitionerIs.Size = New System.Drawing.Size(191, 23)
        Me.cboPetitionerIs.TabIndex = 6
        '
        'cboCounty
        '
        Me.cboCounty.Font = New System.Drawing.Font("Courier New", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cboCounty.FormattingEnabled = True
        Me.cboCounty.Items.AddRange(New Object() {"Wife/Mother", "Husband/Father", "Other"})
        Me.cboCounty.Location = New System.Drawing.Point(173, 148)
        Me.cboCounty.Name = "cboCounty"
        Me.cboCounty.Size = New System.Drawing.Size(191, 23)
        Me.cboCounty.TabIndex = 9
        '
        'txtDocNo
        '
        Me.txtDocNo.Font = New System.Drawing.Font("Courier New", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtDocNo.Location = New System.Drawing.Point(173, 236)
        Me.txtDocNo.Margin = New System.Windows.Forms.Padding(4)
        Me.txtDocNo.MaxLength = 30
        Me.txtDocNo.Name = "txtDocNo"
        Me.txtDocNo.Size = New System.Drawing.Size(191, 21)
        Me.txtDocNo.TabIndex = 12
        '
        'Label13
        '
        Me.Label13.AutoSize = True
        Me.Label13.Location = New System.Drawing.Point(70, 239)
        Me.Label13.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label13.Name = "Label13"
        Me.Label13.Size = New System.Drawing.Size(95, 15)
        Me.Label13.TabIndex = 23
        Me.Label13.Text = "Docket Number"
        '
        'txtIndexNo
        '
        Me.txtIndexNo.Font = New System.Drawing.Font("Courier New", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtIndexNo.Location = New System.Drawing.Point(173, 207)
        Me.txtIndexNo.Margin = New System.Windows.Forms.Padding(4)
        Me.txtIndexNo.MaxLength = 30
        Me.txtIndexNo.Name = "txtIndexNo"
        Me.txtIndexNo.Size = New System.Drawing.Size(191, 21)
        Me.txtIndexNo.TabIndex = 11
        '
        'lblCaseNo
        '
        Me.lblCaseNo.AutoSize = True
        Me.lblCaseNo.Location = New System.Drawing.Point(80, 210)
        Me.lblCaseNo.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.lblCaseNo.Name = "lblCaseNo"
        Me.lblCaseNo.Size = New System.Drawing.Size(86, 15)
        Me.lblCaseNo.TabIndex = 21
        Me.lblCaseNo.Text = "Index Number"
        '
        'txtFirstName_F
        '
        Me.txtFirstName_F.Font = New System.Drawing.Font("Courier New", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtFirstName_F.Location = New System.Drawing.Point(173, 64)
        Me.txtFirstName_F.Margin = New System.Windows.Forms.Padding(4)
        Me.txtFirstName_F.MaxLength = 33
        Me.txtFirstName_F.Name = "txtFirstName_F"
        Me.txtFirstName_F.Size = New System.Drawing.Size(155, 21)
        Me.txtFirstName_F.TabIndex = 3
        '
        'Label29
        '
        Me.Label29.AutoSize = True
        Me.Label29.Location = New System.Drawing.Point(70, 70)
        Me.Label29.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label29.Name = "Label29"
        Me.Label29.Size = New System.Drawing.Size(96, 15)
        Me.Label29.TabIndex = 7
        Me.Label29.Text = "Husband/Father"
        '
        'txtLastName_F
        '
        Me.txtLastName_F.Font = New System.Drawing.Font("Courier New", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtLastName_F.Location = New System.Drawing.Point(418, 63)
        Me.txtLastName_F.Margin = New System.Windows.Forms.Padding(4)
        Me.txtLastName_F.MaxLength = 33
        Me.txtLastName_F.Name = "txtLastName_F"
        Me.txtLastName_F.Size = New System.Drawing.Size(166, 21)
        Me.txtLastName_F.TabIndex = 5
        '
        'txtLastName_M
        '
        Me.txtLastName_M.Font = New System.Drawing.Font("Courier New", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtLastName_M.Location = New System.Drawing.Point(418, 37)
        Me.txtLastName_M.Margin = New System.Windows.Forms.Padding(4)
        Me.txtLastName_M.MaxLength = 33
        Me.txtLastName_M.Name = "txtLastName_M"
        Me.txtLastName_M.Size = New System.Drawing.Size(166, 21)
        Me.txtLastName_M.TabIndex = 2
        '
        'txtMiddleName_F
        '
        Me.txtMiddleName_F.Font = New System.Drawing.Font("Courier New", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtMiddleName_F.Location = New System.Drawing.Point(336, 63)
        Me.txtMiddleName_F.Margin = New System.Windows.Forms.Padding(4)
        Me.txtMiddleName_F.MaxLength = 33
        Me.txtMiddleName_F.Name = "txtMiddleName_F"
        Me.txtMiddleName_F.Size = New System.Drawing.Size(76, 21)
        Me.txtMiddleName_F.TabIndex = 4
        '
        'txtMiddleName_M
        '
        Me.txtMiddleName_M.Font = New System.Drawing.Font("Courier New", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtMiddleName_M.Location = New System.Drawing.Point(336, 37)
        Me.txtMiddleName_M.Margin = New System.Windows.Forms.Padding(4)
        Me.txtMiddleName_M.MaxLength = 33
        Me.txtMiddleName_M.Name = "txtMiddleName_M"
        Me.txtMiddleName_M.Size = New System.Drawing.Size(76, 21)
        Me.txtMiddleName_M.TabIndex = 1
        '
        'txtFirstName_M
        '
        Me.txtFirstName_M.Font = New System.Drawing.Font("Courier New", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtFirstName_M.Location = New System.Drawing.Point(173, 37)
        Me.txtFirstName_M.Margin = New System.Windows.Forms.Padding(4)
        Me.txtFirstName_M.MaxLength = 33
        Me.txtFirstName_M.Name = "txtFirstName_M"
        Me.txtFirstName_M.Size = New System.Drawing.Size(155, 21)
        Me.txtFirstName_M.TabIndex = 0
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.Location = New System.Drawing.Point(102, 94)
        Me.Label1.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(63, 15)
        Me.Label1.TabIndex = 11
        Me.Label1.Text = "Plaintiff is"
        '
        'Label28
        '
        Me.Label28.AutoSize = True
        Me.Label28.Location = New System.Drawing.Point(90, 43)
        Me.Label28.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label28.Name = "Label28"
        Me.Label28.Size = New System.Drawing.Size(76, 15)
        Me.Label28.TabIndex = 3
        Me.Label28.Text = "Wife/Mother"
        '
        'lblCounty
        '
        Me.lblCounty.AutoSize = True
        Me.lblCounty.Location = New System.Drawing.Point(119, 151)
        Me.lblCounty.Name = "lblCounty"
        Me.lblCounty.Size = New System.Drawing.Size(46, 15)
        Me.lblCounty.TabIndex = 13
        Me.lblCounty.Text = "County"
        '
        'Panel6
        '
        Me.Panel6.Controls.Add(Me.lblNotes)
        Me.Panel6.Controls.Add(Me.txtNotes)
        Me.Panel6.Location = New System.Drawing.Point(10, 579)
        Me.Panel6.Name = "Panel6"
        Me.Panel6.Size = New System.Drawing.Size(717, 103)
        Me.Panel6.TabIndex = 13
        '
        'lblNotes
        '
        Me.lblNotes.AutoSize = True
        Me.lblNotes.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblNotes.Location = New System.Drawing.Point(1, 6)
        Me.lblNotes.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.lblNotes.Name = "lblNotes"
        Me.lblNotes.Size = New System.Drawing.Size(372, 15)
        Me.lblNotes.TabIndex = 0
        Me.lblNotes.Text = "Notes (for internal use only - will not be printed with Worksheet) :"
        Me.lblNotes.TextAlign = System.Drawing.ContentAlignment.TopCenter
        '
        'txtNotes
        '
        Me.txtNotes.Font = New System.Drawing.Font("Courier New", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtNotes.Location = New System.Drawing.Point(0, 22)
        Me.txtNotes.Multiline = True
        Me.txtNotes.Name = "txtNotes"
        Me.txtNotes.ScrollBars = System.Windows.Forms.ScrollBars.Vertical
        Me.txtNotes.Size = New System.Drawing.Size(714, 78)
        Me.txtNotes.TabIndex = 1
        '
        'chkDefault
        '
        Me.chkDefault.AutoSize = True
        Me.chkDefault.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.chkDefault.Location = New System.Drawing.Point(312, 15)
        Me.chkDefault.Name = "chkDefault"
        Me.chkDefault.Size = New System.Drawing.Size(132, 19)
        Me.chkDefault.TabIndex = 2
        Me.chkDefault.TabStop = False
        Me.chkDefault.Text = "Default Worksheet"
        Me.chkDefault.UseVisualStyleBackColor = True
        '
        'txtWorkSheetName
        '
        Me.txtWorkSheetName.Font = New System.Drawing.Font("Courier New", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtWorkSheetName.Location = New System.Drawing.Point(116, 15)
        Me.txtWorkSheetName.Margin = New System.Windows.Forms.Padding(4)
        Me.txtWorkSheetName.MaxLength = 30
        Me.txtWorkSheetName.Name = "txtWorkSheetName"
        Me.txtWorkSheetName.Size = New System.Drawing.Size(189, 21)
        Me.txtWorkSheetName.TabIndex = 1
        '
        'Label2
        '
        Me.Label2.AutoSize = True
        Me.Label2.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label2.Location = New System.Drawing.Point(11, 18)
        Me.Label2.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(103, 15)
        Me.Label2.TabIndex = 0
        Me.Label2.Text = "Worksheet Title: "
        '
        'grpChildrenInfo
        '
        Me.grpChildrenInfo.Controls.Add(Me.uneNumOfChildren)
        Me.grpChildrenInfo.Controls.Add(Me.Label8)
        Me.grpChildrenInfo.Controls.Add(Me.Panel3)
        Me.grpChildrenInfo.Controls.Add(Me.Label6)
        Me.grpChildrenInfo.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Bold)
        Me.grpChildrenInfo.Location = New System.Drawing.Point(9, 348)
        Me.grpChildrenInfo.Name = "grpChildrenInfo"
        Me.grpChildrenInfo.Size = New System.Drawing.Size(718, 90)
        Me.grpChildrenInfo.TabIndex = 14
        Me.grpChildrenInfo.TabStop = False
        Me.grpChildrenInfo.Text = "Children Info"
        '
        'uneNumOfChildren
        '
        Appearance1.BackColor = System.Drawing.Color.White
        Me.uneNumOfChildren.Appearance = Appearance1
        Me.uneNumOfChildren.BackColor = System.Drawing.Color.White
        Me.uneNumOfChildren.Font = New System.Drawing.Font("Courier New", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.uneNumOfChildren.FormatString = "#,##0;-#,##0"
        Me.uneNumOfChildren.Location = New System.Drawing.Point(178, 56)
        Me.uneNumOfChildren.MaskInput = "nn"
        Me.uneNumOfChildren.Name = "uneNumOfChildren"
        Me.uneNumOfChildren.Nullable = True
        Me.uneNumOfChildren.PromptChar = Global.Microsoft.VisualBasic.ChrW(32)
        Me.uneNumOfChildren.Size = New System.Drawing.Size(38, 23)
        Me.uneNumOfChildren.SpinButtonAlignment = Infragistics.Win.ButtonAlignment.Right
        Me.uneNumOfChildren.TabIndex = 23
        Me.uneNumOfChildren.TabNavigation = Infragistics.Win.UltraWinMaskedEdit.MaskedEditTabNavigation.NextControl
        Me.uneNumOfChildren.Value = Nothing
        '
        'Label8
        '
        Me.Label8.Location = New System.Drawing.Point(3, 50)
        Me.Label8.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label8.Name = "Label8"
        Me.Label8.Size = New System.Drawing.Size(166, 34)
        Me.Label8.TabIndex = 22
        Me.Label8.Text = "No. of children for whom support is being determined"
        Me.Label8.TextAlign = System.Drawing.ContentAlignment.TopRight
        '
        'Panel3
        '
        Me.Panel3.Controls.Add(Me.optMother)
        Me.Panel3.Controls.Add(Me.optFather)
        Me.Panel3.Location = New System.Drawing.Point(175, 17)
        Me.Panel3.Name = "Panel3"
        Me.Panel3.Size = New System.Drawing.Size(146, 26)
        Me.Panel3.TabIndex = 21
        '
        'optMother
        '
        Me.optMother.AutoSize = True
        Me.optMother.Location = New System.Drawing.Point(3, 3)
        Me.optMother.Margin = New System.Windows.Forms.Padding(4)
        Me.optMother.Name = "optMother"
        Me.optMother.Size = New System.Drawing.Size(65, 19)
        Me.optMother.TabIndex = 0
        Me.optMother.Text = "Mother"
        Me.optMother.UseVisualStyleBackColor = True
        '
        'optFather
        '
        Me.optFather.AutoSize = True
        Me.optFather.Location = New System.Drawing.Point(76, 3)
        Me.optFather.Margin = New System.Windows.Forms.Padding(4)
        Me.optFather.Name = "optFather"
        Me.optFather.Size = New System.Drawing.Size(61, 19)
        Me.optFather.TabIndex = 1
        Me.optFather.Text = "Father"
        Me.optFather.UseVisualStyleBackColor = True
        '
        'Label6
        '
        Me.Label6.AutoSize = True
        Me.Label6.Location = New System.Drawing.Point(55, 23)
        Me.Label6.Name = "Label6"
        Me.Label6.Size = New System.Drawing.Size(114, 15)
        Me.Label6.TabIndex = 20
        Me.Label6.Text = "Custodial Parent is"
        '
        'btnPlOtherDetails
        '
        Me.btnPlOtherDetails.Enabled = False
        Me.btnPlOtherDetails.Location = New System.Drawing.Point(370, 90)
        Me.btnPlOtherDetails.Name = "btnPlOtherDetails"
        Me.btnPlOtherDetails.Size = New System.Drawing.Size(90, 23)
        Me.btnPlOtherDetails.TabIndex = 44
        Me.btnPlOtherDetails.Text = "Enter Details"
        Me.btnPlOtherDetails.UseVisualStyleBackColor = True
        '
        'ucWsCaseInfo
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.BackColor = System.Drawing.Color.Transparent
        Me.Controls.Add(Me.grpChildrenInfo)
        Me.Controls.Add(Me.pnlWarning_)
        Me.Controls.Add(Me.grpBasicInfo)
        Me.Controls.Add(Me.Panel6)
        Me.Controls.Add(Me.chkDefault)
        Me.Controls.Add(Me.txtWorkSheetName)
        Me.Controls.Add(Me.Label2)
        Me.Name = "ucWsCaseInfo"
        Me.Size = New System.Drawing.Size(730, 698)
        Me.grpBasicInfo.ResumeLayout(False)
        Me.grpBasicInfo.PerformLayout()
        Me.Panel6.ResumeLayout(False)
        Me.Panel6.PerformLayout()
        Me.grpChildrenInfo.ResumeLayout(False)
        Me.grpChildrenInfo.PerformLayout()
        CType(Me.uneNumOfChildren, System.ComponentModel.ISupportInitialize).EndInit()
        Me.Panel3.ResumeLayout(False)
        Me.Panel3.PerformLayout()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents pnlWarning_ As System.Windows.Forms.Panel
    Friend WithEvents grpBasicInfo As System.Windows.Forms.GroupBox
    Friend WithEvents Label36 As System.Windows.Forms.Label
    Friend WithEvents Label37 As System.Windows.Forms.Label
    Friend WithEvents Label38 As System.Windows.Forms.Label
    Friend WithEvents cboPetitionerIs As System.Windows.Forms.ComboBox
    Friend WithEvents cboCounty As System.Windows.Forms.ComboBox
    Friend WithEvents txtDocNo As System.Windows.Forms.TextBox
    Friend WithEvents Label13 As System.Windows.Forms.Label
    Friend WithEvents txtIndexNo As System.Windows.Forms.TextBox
    Friend WithEvents lblCaseNo As System.Windows.Forms.Label
    Friend WithEvents txtFirstName_F As System.Windows.Forms.TextBox
    Friend WithEvents Label29 As System.Windows.Forms.Label
    Friend WithEvents txtLastName_F As System.Windows.Forms.TextBox
    Friend WithEvents txtLastName_M As System.Windows.Forms.TextBox
    Friend WithEvents txtMiddleName_F As System.Windows.Forms.TextBox
    Friend WithEvents txtMiddleName_M As System.Windows.Forms.TextBox
    Friend WithEvents txtFirstName_M As System.Windows.Forms.TextBox
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents Label28 As System.Windows.Forms.Label
    Friend WithEvents lblCounty As System.Windows.Forms.Label
    Friend WithEvents Panel6 As System.Windows.Forms.Panel
    Friend WithEvents lblNotes As System.Windows.Forms.Label
    Friend WithEvents txtNotes As System.Windows.Forms.TextBox
    Friend WithEvents chkDefault As System.Windows.Forms.CheckBox
    Friend WithEvents txtWorkSheetName As System.Windows.Forms.TextBox
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents cboCourt As System.Windows.Forms.ComboBox
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents txtFileNoCaseName As System.Windows.Forms.TextBox
    Friend WithEvents Label4 As System.Windows.Forms.Label
    Friend WithEvents cboAttorneyFor As System.Windows.Forms.ComboBox
    Friend WithEvents lblAttorneyFor As System.Windows.Forms.Label
    Friend WithEvents grpChildrenInfo As System.Windows.Forms.GroupBox
    Friend WithEvents Panel3 As System.Windows.Forms.Panel
    Friend WithEvents optMother As System.Windows.Forms.RadioButton
    Friend WithEvents optFather As System.Windows.Forms.RadioButton
    Friend WithEvents Label6 As System.Windows.Forms.Label
    Private WithEvents uneNumOfChildren As Infragistics.Win.UltraWinEditors.UltraNumericEditor
    Friend WithEvents Label8 As System.Windows.Forms.Label
    Friend WithEvents btnPlOtherDetails As System.Windows.Forms.Button
End Class
End Namespace
