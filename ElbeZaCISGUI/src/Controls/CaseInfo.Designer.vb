Namespace Controls
<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class CaseInfo
    Inherits System.Windows.Forms.UserControl

    'UserControl1 overrides dispose to clean up the component list.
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
        Dim Appearance31 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim Appearance32 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim Appearance33 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Me.grpBasicInfo = New System.Windows.Forms.GroupBox
        Me.cboPlaintiffIs = New System.Windows.Forms.ComboBox
        Me.Label9 = New System.Windows.Forms.Label
        Me.btnFlipCP_NCP = New System.Windows.Forms.Button
        Me.optDefendant = New System.Windows.Forms.RadioButton
        Me.optPlaintiff = New System.Windows.Forms.RadioButton
        Me.Label36 = New System.Windows.Forms.Label
        Me.Label37 = New System.Windows.Forms.Label
        Me.Label38 = New System.Windows.Forms.Label
        Me.cboCounty = New System.Windows.Forms.ComboBox
        Me.txtDocketNo = New System.Windows.Forms.TextBox
        Me.lblDocketNo = New System.Windows.Forms.Label
        Me.txtHusband_FirstName = New System.Windows.Forms.TextBox
        Me.Label29 = New System.Windows.Forms.Label
        Me.txtHusband_LastName = New System.Windows.Forms.TextBox
        Me.txtWife_LastName = New System.Windows.Forms.TextBox
        Me.txtHusband_MiddleName = New System.Windows.Forms.TextBox
        Me.txtWife_MiddleName = New System.Windows.Forms.TextBox
        Me.txtWife_FirstName = New System.Windows.Forms.TextBox
        Me.Label1 = New System.Windows.Forms.Label
        Me.Label28 = New System.Windows.Forms.Label
        Me.lblCounty = New System.Windows.Forms.Label
        Me.grpChildren = New System.Windows.Forms.GroupBox
        Me.btnImportChildren = New System.Windows.Forms.Button
        Me.GroupBox1 = New System.Windows.Forms.GroupBox
        Me.uneNumOvernights_Total = New Infragistics.Win.UltraWinEditors.UltraNumericEditor
        Me.uneNumOvernights_NCP = New Infragistics.Win.UltraWinEditors.UltraNumericEditor
        Me.uneNumOvernights_CP = New Infragistics.Win.UltraWinEditors.UltraNumericEditor
        Me.Label3 = New System.Windows.Forms.Label
        Me.Label4 = New System.Windows.Forms.Label
        Me.btnOvernight_NCP = New System.Windows.Forms.Button
        Me.btnOvernight_CP = New System.Windows.Forms.Button
        Me.Label5 = New System.Windows.Forms.Label
        Me.chkAutoAdjust = New System.Windows.Forms.CheckBox
        Me.uneNumOfChildren = New Infragistics.Win.UltraWinEditors.UltraNumericEditor
        Me.uneNumOfChildrenOver12 = New Infragistics.Win.UltraWinEditors.UltraNumericEditor
        Me.Label6 = New System.Windows.Forms.Label
        Me.btnHelp = New System.Windows.Forms.Button
        Me.Label8 = New System.Windows.Forms.Label
        Me.grpPPRHouseHoldIncome = New System.Windows.Forms.GroupBox
        Me.uneTotalPPRPersons = New Infragistics.Win.UltraWinEditors.UltraNumericEditor
        Me.uccNetIncomeOfOthers = New CISCalcAmountCtl.ucCalcAmount
        Me.Label7 = New System.Windows.Forms.Label
        Me.Label12 = New System.Windows.Forms.Label
        Me.chkDefault = New System.Windows.Forms.CheckBox
        Me.Panel6 = New System.Windows.Forms.Panel
        Me.lblNotes = New System.Windows.Forms.Label
        Me.txtNotes = New System.Windows.Forms.TextBox
        Me.Label2 = New System.Windows.Forms.Label
        Me.txtWorkSheetName = New System.Windows.Forms.TextBox
        Me.pnlWarning_ = New System.Windows.Forms.Panel
        Me.btnOrvernightAllocation_ = New System.Windows.Forms.Button
        Me.grpBasicInfo.SuspendLayout()
        Me.grpChildren.SuspendLayout()
        Me.GroupBox1.SuspendLayout()
        CType(Me.uneNumOvernights_Total, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.uneNumOvernights_NCP, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.uneNumOvernights_CP, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.uneNumOfChildren, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.uneNumOfChildrenOver12, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.grpPPRHouseHoldIncome.SuspendLayout()
        CType(Me.uneTotalPPRPersons, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.Panel6.SuspendLayout()
        Me.SuspendLayout()
        '
        'grpBasicInfo
        '
        Me.grpBasicInfo.Controls.Add(Me.cboPlaintiffIs)
        Me.grpBasicInfo.Controls.Add(Me.Label9)
        Me.grpBasicInfo.Controls.Add(Me.btnFlipCP_NCP)
        Me.grpBasicInfo.Controls.Add(Me.optDefendant)
        Me.grpBasicInfo.Controls.Add(Me.optPlaintiff)
        Me.grpBasicInfo.Controls.Add(Me.Label36)
        Me.grpBasicInfo.Controls.Add(Me.Label37)
        Me.grpBasicInfo.Controls.Add(Me.Label38)
        Me.grpBasicInfo.Controls.Add(Me.cboCounty)
        Me.grpBasicInfo.Controls.Add(Me.txtDocketNo)
        Me.grpBasicInfo.Controls.Add(Me.lblDocketNo)
        Me.grpBasicInfo.Controls.Add(Me.txtHusband_FirstName)
        Me.grpBasicInfo.Controls.Add(Me.Label29)
        Me.grpBasicInfo.Controls.Add(Me.txtHusband_LastName)
        Me.grpBasicInfo.Controls.Add(Me.txtWife_LastName)
        Me.grpBasicInfo.Controls.Add(Me.txtHusband_MiddleName)
        Me.grpBasicInfo.Controls.Add(Me.txtWife_MiddleName)
        Me.grpBasicInfo.Controls.Add(Me.txtWife_FirstName)
        Me.grpBasicInfo.Controls.Add(Me.Label1)
        Me.grpBasicInfo.Controls.Add(Me.Label28)
        Me.grpBasicInfo.Controls.Add(Me.lblCounty)
        Me.grpBasicInfo.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.grpBasicInfo.Location = New System.Drawing.Point(2, 44)
        Me.grpBasicInfo.Name = "grpBasicInfo"
        Me.grpBasicInfo.Size = New System.Drawing.Size(778, 202)
        Me.grpBasicInfo.TabIndex = 3
        Me.grpBasicInfo.TabStop = False
        Me.grpBasicInfo.Text = "Basic Info"
        '
        'cboPlaintiffIs
        '
        Me.cboPlaintiffIs.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cboPlaintiffIs.Font = New System.Drawing.Font("Courier New", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cboPlaintiffIs.FormattingEnabled = True
        Me.cboPlaintiffIs.Location = New System.Drawing.Point(76, 91)
        Me.cboPlaintiffIs.Name = "cboPlaintiffIs"
        Me.cboPlaintiffIs.Size = New System.Drawing.Size(219, 23)
        Me.cboPlaintiffIs.TabIndex = 19
        '
        'Label9
        '
        Me.Label9.AutoSize = True
        Me.Label9.Location = New System.Drawing.Point(7, 94)
        Me.Label9.Name = "Label9"
        Me.Label9.Size = New System.Drawing.Size(63, 15)
        Me.Label9.TabIndex = 20
        Me.Label9.Text = "Plaintiff is"
        '
        'btnFlipCP_NCP
        '
        Me.btnFlipCP_NCP.BackColor = System.Drawing.Color.LightSkyBlue
        Me.btnFlipCP_NCP.Location = New System.Drawing.Point(314, 118)
        Me.btnFlipCP_NCP.Name = "btnFlipCP_NCP"
        Me.btnFlipCP_NCP.Size = New System.Drawing.Size(155, 22)
        Me.btnFlipCP_NCP.TabIndex = 18
        Me.btnFlipCP_NCP.TabStop = False
        Me.btnFlipCP_NCP.Text = "Flip CP Values with NCP"
        Me.btnFlipCP_NCP.UseVisualStyleBackColor = False
        '
        'optDefendant
        '
        Me.optDefendant.AutoSize = True
        Me.optDefendant.Location = New System.Drawing.Point(229, 120)
        Me.optDefendant.Margin = New System.Windows.Forms.Padding(4)
        Me.optDefendant.Name = "optDefendant"
        Me.optDefendant.Size = New System.Drawing.Size(83, 19)
        Me.optDefendant.TabIndex = 13
        Me.optDefendant.TabStop = True
        Me.optDefendant.Text = "Defendant"
        Me.optDefendant.UseVisualStyleBackColor = True
        '
        'optPlaintiff
        '
        Me.optPlaintiff.AutoSize = True
        Me.optPlaintiff.Location = New System.Drawing.Point(153, 119)
        Me.optPlaintiff.Margin = New System.Windows.Forms.Padding(4)
        Me.optPlaintiff.Name = "optPlaintiff"
        Me.optPlaintiff.Size = New System.Drawing.Size(68, 19)
        Me.optPlaintiff.TabIndex = 12
        Me.optPlaintiff.TabStop = True
        Me.optPlaintiff.Text = "Plaintiff"
        Me.optPlaintiff.UseVisualStyleBackColor = True
        '
        'Label36
        '
        Me.Label36.AutoSize = True
        Me.Label36.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label36.Location = New System.Drawing.Point(347, 13)
        Me.Label36.Name = "Label36"
        Me.Label36.Size = New System.Drawing.Size(32, 15)
        Me.Label36.TabIndex = 2
        Me.Label36.Text = "Last"
        '
        'Label37
        '
        Me.Label37.AutoSize = True
        Me.Label37.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label37.Location = New System.Drawing.Point(235, 13)
        Me.Label37.Name = "Label37"
        Me.Label37.Size = New System.Drawing.Size(44, 15)
        Me.Label37.TabIndex = 1
        Me.Label37.Text = "Middle"
        '
        'Label38
        '
        Me.Label38.AutoSize = True
        Me.Label38.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label38.Location = New System.Drawing.Point(134, 13)
        Me.Label38.Name = "Label38"
        Me.Label38.Size = New System.Drawing.Size(32, 15)
        Me.Label38.TabIndex = 0
        Me.Label38.Text = "First"
        '
        'cboCounty
        '
        Me.cboCounty.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cboCounty.Font = New System.Drawing.Font("Courier New", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cboCounty.FormattingEnabled = True
        Me.cboCounty.Location = New System.Drawing.Point(76, 144)
        Me.cboCounty.Name = "cboCounty"
        Me.cboCounty.Size = New System.Drawing.Size(156, 23)
        Me.cboCounty.TabIndex = 15
        '
        'txtDocketNo
        '
        Me.txtDocketNo.Font = New System.Drawing.Font("Courier New", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtDocketNo.Location = New System.Drawing.Point(76, 173)
        Me.txtDocketNo.Margin = New System.Windows.Forms.Padding(4)
        Me.txtDocketNo.MaxLength = 20
        Me.txtDocketNo.Name = "txtDocketNo"
        Me.txtDocketNo.Size = New System.Drawing.Size(156, 21)
        Me.txtDocketNo.TabIndex = 17
        '
        'lblDocketNo
        '
        Me.lblDocketNo.AutoSize = True
        Me.lblDocketNo.Location = New System.Drawing.Point(4, 176)
        Me.lblDocketNo.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.lblDocketNo.Name = "lblDocketNo"
        Me.lblDocketNo.Size = New System.Drawing.Size(68, 15)
        Me.lblDocketNo.TabIndex = 16
        Me.lblDocketNo.Text = "Docket No:"
        '
        'txtHusband_FirstName
        '
        Me.txtHusband_FirstName.Font = New System.Drawing.Font("Courier New", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtHusband_FirstName.Location = New System.Drawing.Point(76, 64)
        Me.txtHusband_FirstName.Margin = New System.Windows.Forms.Padding(4)
        Me.txtHusband_FirstName.MaxLength = 33
        Me.txtHusband_FirstName.Name = "txtHusband_FirstName"
        Me.txtHusband_FirstName.Size = New System.Drawing.Size(140, 21)
        Me.txtHusband_FirstName.TabIndex = 8
        '
        'Label29
        '
        Me.Label29.AutoSize = True
        Me.Label29.Location = New System.Drawing.Point(10, 66)
        Me.Label29.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label29.Name = "Label29"
        Me.Label29.Size = New System.Drawing.Size(65, 15)
        Me.Label29.TabIndex = 7
        Me.Label29.Text = "Defendant"
        '
        'txtHusband_LastName
        '
        Me.txtHusband_LastName.Font = New System.Drawing.Font("Courier New", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtHusband_LastName.Location = New System.Drawing.Point(303, 63)
        Me.txtHusband_LastName.Margin = New System.Windows.Forms.Padding(4)
        Me.txtHusband_LastName.MaxLength = 33
        Me.txtHusband_LastName.Name = "txtHusband_LastName"
        Me.txtHusband_LastName.Size = New System.Drawing.Size(166, 21)
        Me.txtHusband_LastName.TabIndex = 10
        '
        'txtWife_LastName
        '
        Me.txtWife_LastName.Font = New System.Drawing.Font("Courier New", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtWife_LastName.Location = New System.Drawing.Point(303, 37)
        Me.txtWife_LastName.Margin = New System.Windows.Forms.Padding(4)
        Me.txtWife_LastName.MaxLength = 33
        Me.txtWife_LastName.Name = "txtWife_LastName"
        Me.txtWife_LastName.Size = New System.Drawing.Size(166, 21)
        Me.txtWife_LastName.TabIndex = 6
        '
        'txtHusband_MiddleName
        '
        Me.txtHusband_MiddleName.Font = New System.Drawing.Font("Courier New", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtHusband_MiddleName.Location = New System.Drawing.Point(221, 63)
        Me.txtHusband_MiddleName.Margin = New System.Windows.Forms.Padding(4)
        Me.txtHusband_MiddleName.MaxLength = 33
        Me.txtHusband_MiddleName.Name = "txtHusband_MiddleName"
        Me.txtHusband_MiddleName.Size = New System.Drawing.Size(76, 21)
        Me.txtHusband_MiddleName.TabIndex = 9
        '
        'txtWife_MiddleName
        '
        Me.txtWife_MiddleName.Font = New System.Drawing.Font("Courier New", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtWife_MiddleName.Location = New System.Drawing.Point(221, 37)
        Me.txtWife_MiddleName.Margin = New System.Windows.Forms.Padding(4)
        Me.txtWife_MiddleName.MaxLength = 33
        Me.txtWife_MiddleName.Name = "txtWife_MiddleName"
        Me.txtWife_MiddleName.Size = New System.Drawing.Size(76, 21)
        Me.txtWife_MiddleName.TabIndex = 5
        '
        'txtWife_FirstName
        '
        Me.txtWife_FirstName.Font = New System.Drawing.Font("Courier New", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtWife_FirstName.Location = New System.Drawing.Point(76, 37)
        Me.txtWife_FirstName.Margin = New System.Windows.Forms.Padding(4)
        Me.txtWife_FirstName.MaxLength = 33
        Me.txtWife_FirstName.Name = "txtWife_FirstName"
        Me.txtWife_FirstName.Size = New System.Drawing.Size(140, 21)
        Me.txtWife_FirstName.TabIndex = 4
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.Location = New System.Drawing.Point(7, 121)
        Me.Label1.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(138, 15)
        Me.Label1.TabIndex = 11
        Me.Label1.Text = "The Custodial Parent is"
        '
        'Label28
        '
        Me.Label28.AutoSize = True
        Me.Label28.Location = New System.Drawing.Point(25, 40)
        Me.Label28.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label28.Name = "Label28"
        Me.Label28.Size = New System.Drawing.Size(50, 15)
        Me.Label28.TabIndex = 3
        Me.Label28.Text = "Plaintiff"
        '
        'lblCounty
        '
        Me.lblCounty.AutoSize = True
        Me.lblCounty.Location = New System.Drawing.Point(25, 147)
        Me.lblCounty.Name = "lblCounty"
        Me.lblCounty.Size = New System.Drawing.Size(46, 15)
        Me.lblCounty.TabIndex = 14
        Me.lblCounty.Text = "County"
        '
        'grpChildren
        '
        Me.grpChildren.Controls.Add(Me.btnImportChildren)
        Me.grpChildren.Controls.Add(Me.GroupBox1)
        Me.grpChildren.Controls.Add(Me.chkAutoAdjust)
        Me.grpChildren.Controls.Add(Me.uneNumOfChildren)
        Me.grpChildren.Controls.Add(Me.uneNumOfChildrenOver12)
        Me.grpChildren.Controls.Add(Me.Label6)
        Me.grpChildren.Controls.Add(Me.btnHelp)
        Me.grpChildren.Controls.Add(Me.Label8)
        Me.grpChildren.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.grpChildren.Location = New System.Drawing.Point(2, 252)
        Me.grpChildren.Name = "grpChildren"
        Me.grpChildren.Size = New System.Drawing.Size(778, 178)
        Me.grpChildren.TabIndex = 4
        Me.grpChildren.TabStop = False
        Me.grpChildren.Text = "Children Info"
        '
        'btnImportChildren
        '
        Me.btnImportChildren.BackColor = System.Drawing.Color.LightSkyBlue
        Me.btnImportChildren.Location = New System.Drawing.Point(314, 15)
        Me.btnImportChildren.Name = "btnImportChildren"
        Me.btnImportChildren.Size = New System.Drawing.Size(109, 22)
        Me.btnImportChildren.TabIndex = 7
        Me.btnImportChildren.TabStop = False
        Me.btnImportChildren.Text = "Import from CIS"
        Me.btnImportChildren.UseVisualStyleBackColor = False
        '
        'GroupBox1
        '
        Me.GroupBox1.Controls.Add(Me.btnOrvernightAllocation_)
        Me.GroupBox1.Controls.Add(Me.uneNumOvernights_Total)
        Me.GroupBox1.Controls.Add(Me.uneNumOvernights_NCP)
        Me.GroupBox1.Controls.Add(Me.uneNumOvernights_CP)
        Me.GroupBox1.Controls.Add(Me.Label3)
        Me.GroupBox1.Controls.Add(Me.Label4)
        Me.GroupBox1.Controls.Add(Me.btnOvernight_NCP)
        Me.GroupBox1.Controls.Add(Me.btnOvernight_CP)
        Me.GroupBox1.Controls.Add(Me.Label5)
        Me.GroupBox1.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.GroupBox1.Location = New System.Drawing.Point(5, 69)
        Me.GroupBox1.Name = "GroupBox1"
        Me.GroupBox1.Size = New System.Drawing.Size(766, 102)
        Me.GroupBox1.TabIndex = 6
        Me.GroupBox1.TabStop = False
        Me.GroupBox1.Text = "Number of Annual Overnights"
        '
        'uneNumOvernights_Total
        '
        Appearance31.BackColor = System.Drawing.Color.Blue
        Appearance31.ForeColor = System.Drawing.Color.White
        Me.uneNumOvernights_Total.Appearance = Appearance31
        Me.uneNumOvernights_Total.BackColor = System.Drawing.Color.Blue
        Me.uneNumOvernights_Total.Font = New System.Drawing.Font("Courier New", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.uneNumOvernights_Total.FormatString = "#,##0;-#,##0"
        Me.uneNumOvernights_Total.Location = New System.Drawing.Point(260, 70)
        Me.uneNumOvernights_Total.MaskInput = "nnn"
        Me.uneNumOvernights_Total.Name = "uneNumOvernights_Total"
        Me.uneNumOvernights_Total.Nullable = True
        Me.uneNumOvernights_Total.PromptChar = Global.Microsoft.VisualBasic.ChrW(32)
        Me.uneNumOvernights_Total.Size = New System.Drawing.Size(38, 23)
        Me.uneNumOvernights_Total.SpinButtonAlignment = Infragistics.Win.ButtonAlignment.Right
        Me.uneNumOvernights_Total.TabIndex = 7
        Me.uneNumOvernights_Total.TabNavigation = Infragistics.Win.UltraWinMaskedEdit.MaskedEditTabNavigation.NextSection
        Me.uneNumOvernights_Total.Value = Nothing
        '
        'uneNumOvernights_NCP
        '
        Me.uneNumOvernights_NCP.Font = New System.Drawing.Font("Courier New", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.uneNumOvernights_NCP.FormatString = "#,##0;-#,##0"
        Me.uneNumOvernights_NCP.Location = New System.Drawing.Point(260, 43)
        Me.uneNumOvernights_NCP.MaskInput = "nnn"
        Me.uneNumOvernights_NCP.Name = "uneNumOvernights_NCP"
        Me.uneNumOvernights_NCP.Nullable = True
        Me.uneNumOvernights_NCP.PromptChar = Global.Microsoft.VisualBasic.ChrW(32)
        Me.uneNumOvernights_NCP.Size = New System.Drawing.Size(38, 23)
        Me.uneNumOvernights_NCP.SpinButtonAlignment = Infragistics.Win.ButtonAlignment.Right
        Me.uneNumOvernights_NCP.TabIndex = 4
        Me.uneNumOvernights_NCP.TabNavigation = Infragistics.Win.UltraWinMaskedEdit.MaskedEditTabNavigation.NextSection
        Me.uneNumOvernights_NCP.Value = Nothing
        '
        'uneNumOvernights_CP
        '
        Me.uneNumOvernights_CP.Font = New System.Drawing.Font("Courier New", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.uneNumOvernights_CP.FormatString = "#,##0;-#,##0"
        Me.uneNumOvernights_CP.Location = New System.Drawing.Point(260, 15)
        Me.uneNumOvernights_CP.MaskInput = "nnn"
        Me.uneNumOvernights_CP.Name = "uneNumOvernights_CP"
        Me.uneNumOvernights_CP.Nullable = True
        Me.uneNumOvernights_CP.PromptChar = Global.Microsoft.VisualBasic.ChrW(32)
        Me.uneNumOvernights_CP.Size = New System.Drawing.Size(38, 23)
        Me.uneNumOvernights_CP.SpinButtonAlignment = Infragistics.Win.ButtonAlignment.Right
        Me.uneNumOvernights_CP.TabIndex = 1
        Me.uneNumOvernights_CP.TabNavigation = Infragistics.Win.UltraWinMaskedEdit.MaskedEditTabNavigation.NextSection
        Me.uneNumOvernights_CP.Value = Nothing
        '
        'Label3
        '
        Me.Label3.AutoSize = True
        Me.Label3.Location = New System.Drawing.Point(153, 19)
        Me.Label3.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(104, 15)
        Me.Label3.TabIndex = 0
        Me.Label3.Text = "Custodial Parent "
        '
        'Label4
        '
        Me.Label4.AutoSize = True
        Me.Label4.Location = New System.Drawing.Point(130, 47)
        Me.Label4.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(127, 15)
        Me.Label4.TabIndex = 3
        Me.Label4.Text = "Non-Custodial Parent"
        '
        'btnOvernight_NCP
        '
        Me.btnOvernight_NCP.BackColor = System.Drawing.Color.LightSkyBlue
        Me.btnOvernight_NCP.Location = New System.Drawing.Point(303, 45)
        Me.btnOvernight_NCP.Name = "btnOvernight_NCP"
        Me.btnOvernight_NCP.Size = New System.Drawing.Size(48, 22)
        Me.btnOvernight_NCP.TabIndex = 5
        Me.btnOvernight_NCP.TabStop = False
        Me.btnOvernight_NCP.Text = "Calc"
        Me.btnOvernight_NCP.UseVisualStyleBackColor = False
        '
        'btnOvernight_CP
        '
        Me.btnOvernight_CP.BackColor = System.Drawing.Color.LightSkyBlue
        Me.btnOvernight_CP.Location = New System.Drawing.Point(304, 16)
        Me.btnOvernight_CP.Name = "btnOvernight_CP"
        Me.btnOvernight_CP.Size = New System.Drawing.Size(48, 22)
        Me.btnOvernight_CP.TabIndex = 2
        Me.btnOvernight_CP.TabStop = False
        Me.btnOvernight_CP.Text = "Calc"
        Me.btnOvernight_CP.UseVisualStyleBackColor = False
        '
        'Label5
        '
        Me.Label5.AutoSize = True
        Me.Label5.Location = New System.Drawing.Point(115, 74)
        Me.Label5.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label5.Name = "Label5"
        Me.Label5.Size = New System.Drawing.Size(142, 15)
        Me.Label5.TabIndex = 6
        Me.Label5.Text = "Total Annual Overnights"
        '
        'chkAutoAdjust
        '
        Me.chkAutoAdjust.AutoSize = True
        Me.chkAutoAdjust.Location = New System.Drawing.Point(314, 47)
        Me.chkAutoAdjust.Name = "chkAutoAdjust"
        Me.chkAutoAdjust.Size = New System.Drawing.Size(391, 19)
        Me.chkAutoAdjust.TabIndex = 4
        Me.chkAutoAdjust.TabStop = False
        Me.chkAutoAdjust.Text = "Automatically adjust support award for children over the age 12  "
        Me.chkAutoAdjust.UseVisualStyleBackColor = True
        '
        'uneNumOfChildren
        '
        Appearance32.BackColor = System.Drawing.Color.White
        Me.uneNumOfChildren.Appearance = Appearance32
        Me.uneNumOfChildren.BackColor = System.Drawing.Color.White
        Me.uneNumOfChildren.Font = New System.Drawing.Font("Courier New", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.uneNumOfChildren.FormatString = "#,##0;-#,##0"
        Me.uneNumOfChildren.Location = New System.Drawing.Point(265, 16)
        Me.uneNumOfChildren.MaskInput = "nnn"
        Me.uneNumOfChildren.Name = "uneNumOfChildren"
        Me.uneNumOfChildren.Nullable = True
        Me.uneNumOfChildren.PromptChar = Global.Microsoft.VisualBasic.ChrW(32)
        Me.uneNumOfChildren.Size = New System.Drawing.Size(38, 23)
        Me.uneNumOfChildren.SpinButtonAlignment = Infragistics.Win.ButtonAlignment.Right
        Me.uneNumOfChildren.TabIndex = 1
        Me.uneNumOfChildren.TabNavigation = Infragistics.Win.UltraWinMaskedEdit.MaskedEditTabNavigation.NextSection
        Me.uneNumOfChildren.Value = Nothing
        '
        'uneNumOfChildrenOver12
        '
        Appearance33.BackColor = System.Drawing.Color.White
        Me.uneNumOfChildrenOver12.Appearance = Appearance33
        Me.uneNumOfChildrenOver12.BackColor = System.Drawing.Color.White
        Me.uneNumOfChildrenOver12.Font = New System.Drawing.Font("Courier New", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.uneNumOfChildrenOver12.FormatString = "#,##0;-#,##0"
        Me.uneNumOfChildrenOver12.Location = New System.Drawing.Point(265, 45)
        Me.uneNumOfChildrenOver12.MaskInput = "nnn"
        Me.uneNumOfChildrenOver12.Name = "uneNumOfChildrenOver12"
        Me.uneNumOfChildrenOver12.Nullable = True
        Me.uneNumOfChildrenOver12.PromptChar = Global.Microsoft.VisualBasic.ChrW(32)
        Me.uneNumOfChildrenOver12.Size = New System.Drawing.Size(38, 23)
        Me.uneNumOfChildrenOver12.SpinButtonAlignment = Infragistics.Win.ButtonAlignment.Right
        Me.uneNumOfChildrenOver12.TabIndex = 3
        Me.uneNumOfChildrenOver12.TabNavigation = Infragistics.Win.UltraWinMaskedEdit.MaskedEditTabNavigation.NextSection
        Me.uneNumOfChildrenOver12.Value = Nothing
        '
        'Label6
        '
        Me.Label6.AutoSize = True
        Me.Label6.Location = New System.Drawing.Point(66, 48)
        Me.Label6.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label6.Name = "Label6"
        Me.Label6.Size = New System.Drawing.Size(196, 15)
        Me.Label6.TabIndex = 2
        Me.Label6.Text = "No. of Children Over the Age of 12"
        '
        'btnHelp
        '
        Me.btnHelp.Location = New System.Drawing.Point(704, 46)
        Me.btnHelp.Name = "btnHelp"
        Me.btnHelp.Size = New System.Drawing.Size(20, 20)
        Me.btnHelp.TabIndex = 5
        Me.btnHelp.TabStop = False
        Me.btnHelp.Text = "?"
        Me.btnHelp.UseVisualStyleBackColor = True
        '
        'Label8
        '
        Me.Label8.AutoSize = True
        Me.Label8.Location = New System.Drawing.Point(24, 19)
        Me.Label8.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label8.Name = "Label8"
        Me.Label8.Size = New System.Drawing.Size(238, 15)
        Me.Label8.TabIndex = 0
        Me.Label8.Text = "No. of Children Covered Under Guidelines"
        '
        'grpPPRHouseHoldIncome
        '
        Me.grpPPRHouseHoldIncome.Controls.Add(Me.uneTotalPPRPersons)
        Me.grpPPRHouseHoldIncome.Controls.Add(Me.uccNetIncomeOfOthers)
        Me.grpPPRHouseHoldIncome.Controls.Add(Me.Label7)
        Me.grpPPRHouseHoldIncome.Controls.Add(Me.Label12)
        Me.grpPPRHouseHoldIncome.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.grpPPRHouseHoldIncome.Location = New System.Drawing.Point(0, 434)
        Me.grpPPRHouseHoldIncome.Name = "grpPPRHouseHoldIncome"
        Me.grpPPRHouseHoldIncome.Size = New System.Drawing.Size(780, 87)
        Me.grpPPRHouseHoldIncome.TabIndex = 5
        Me.grpPPRHouseHoldIncome.TabStop = False
        Me.grpPPRHouseHoldIncome.Text = "PPR Household Income Test (Only required for Shared Parenting Worksheet)"
        '
        'uneTotalPPRPersons
        '
        Me.uneTotalPPRPersons.Font = New System.Drawing.Font("Courier New", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.uneTotalPPRPersons.FormatString = "#,##0;-#,##0"
        Me.uneTotalPPRPersons.Location = New System.Drawing.Point(374, 20)
        Me.uneTotalPPRPersons.MaskInput = "nn"
        Me.uneTotalPPRPersons.Name = "uneTotalPPRPersons"
        Me.uneTotalPPRPersons.Nullable = True
        Me.uneTotalPPRPersons.PromptChar = Global.Microsoft.VisualBasic.ChrW(32)
        Me.uneTotalPPRPersons.Size = New System.Drawing.Size(38, 23)
        Me.uneTotalPPRPersons.SpinButtonAlignment = Infragistics.Win.ButtonAlignment.Right
        Me.uneTotalPPRPersons.TabIndex = 1
        Me.uneTotalPPRPersons.TabNavigation = Infragistics.Win.UltraWinMaskedEdit.MaskedEditTabNavigation.NextSection
        Me.uneTotalPPRPersons.Value = Nothing
        '
        'uccNetIncomeOfOthers
        '
        Me.uccNetIncomeOfOthers.BackColor = System.Drawing.Color.Transparent
        Me.uccNetIncomeOfOthers.Location = New System.Drawing.Point(306, 44)
        Me.uccNetIncomeOfOthers.Name = "uccNetIncomeOfOthers"
        Me.uccNetIncomeOfOthers.ShowCalc = True
        Me.uccNetIncomeOfOthers.ShowHelp = True
        Me.uccNetIncomeOfOthers.Size = New System.Drawing.Size(137, 32)
        Me.uccNetIncomeOfOthers.TabIndex = 3
        '
        'Label7
        '
        Me.Label7.AutoSize = True
        Me.Label7.Location = New System.Drawing.Point(14, 52)
        Me.Label7.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label7.Name = "Label7"
        Me.Label7.Size = New System.Drawing.Size(285, 15)
        Me.Label7.TabIndex = 2
        Me.Label7.Text = "Net Weekly Income of Other Household Members"
        '
        'Label12
        '
        Me.Label12.AutoSize = True
        Me.Label12.Location = New System.Drawing.Point(76, 25)
        Me.Label12.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label12.Name = "Label12"
        Me.Label12.Size = New System.Drawing.Size(224, 15)
        Me.Label12.TabIndex = 0
        Me.Label12.Text = "Total No. of Persons in PPR Household"
        '
        'chkDefault
        '
        Me.chkDefault.AutoSize = True
        Me.chkDefault.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.chkDefault.Location = New System.Drawing.Point(305, 11)
        Me.chkDefault.Name = "chkDefault"
        Me.chkDefault.Size = New System.Drawing.Size(132, 19)
        Me.chkDefault.TabIndex = 2
        Me.chkDefault.Text = "Default Worksheet"
        Me.chkDefault.UseVisualStyleBackColor = True
        '
        'Panel6
        '
        Me.Panel6.Controls.Add(Me.lblNotes)
        Me.Panel6.Controls.Add(Me.txtNotes)
        Me.Panel6.Location = New System.Drawing.Point(0, 679)
        Me.Panel6.Name = "Panel6"
        Me.Panel6.Size = New System.Drawing.Size(777, 103)
        Me.Panel6.TabIndex = 7
        '
        'lblNotes
        '
        Me.lblNotes.AutoSize = True
        Me.lblNotes.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblNotes.Location = New System.Drawing.Point(1, 2)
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
        Me.txtNotes.Location = New System.Drawing.Point(0, 18)
        Me.txtNotes.Multiline = True
        Me.txtNotes.Name = "txtNotes"
        Me.txtNotes.ScrollBars = System.Windows.Forms.ScrollBars.Vertical
        Me.txtNotes.Size = New System.Drawing.Size(777, 78)
        Me.txtNotes.TabIndex = 1
        '
        'Label2
        '
        Me.Label2.AutoSize = True
        Me.Label2.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label2.Location = New System.Drawing.Point(4, 14)
        Me.Label2.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(103, 15)
        Me.Label2.TabIndex = 0
        Me.Label2.Text = "Worksheet Title: "
        '
        'txtWorkSheetName
        '
        Me.txtWorkSheetName.Font = New System.Drawing.Font("Courier New", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtWorkSheetName.Location = New System.Drawing.Point(109, 11)
        Me.txtWorkSheetName.Margin = New System.Windows.Forms.Padding(4)
        Me.txtWorkSheetName.MaxLength = 30
        Me.txtWorkSheetName.Name = "txtWorkSheetName"
        Me.txtWorkSheetName.Size = New System.Drawing.Size(189, 21)
        Me.txtWorkSheetName.TabIndex = 1
        '
        'pnlWarning_
        '
        Me.pnlWarning_.Location = New System.Drawing.Point(0, 525)
        Me.pnlWarning_.Name = "pnlWarning_"
        Me.pnlWarning_.Size = New System.Drawing.Size(777, 150)
        Me.pnlWarning_.TabIndex = 6
        '
        'btnOrvernightAllocation_
        '
        Me.btnOrvernightAllocation_.BackColor = System.Drawing.Color.LightSkyBlue
        Me.btnOrvernightAllocation_.Location = New System.Drawing.Point(358, 16)
        Me.btnOrvernightAllocation_.Name = "btnOrvernightAllocation_"
        Me.btnOrvernightAllocation_.Size = New System.Drawing.Size(140, 22)
        Me.btnOrvernightAllocation_.TabIndex = 8
        Me.btnOrvernightAllocation_.TabStop = False
        Me.btnOrvernightAllocation_.Text = "Overnight Allocations"
        Me.btnOrvernightAllocation_.UseVisualStyleBackColor = False
        '
        'CaseInfo
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(96.0!, 96.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Dpi
        Me.AutoScroll = True
        Me.BackColor = System.Drawing.Color.Transparent
        Me.Controls.Add(Me.pnlWarning_)
        Me.Controls.Add(Me.Panel6)
        Me.Controls.Add(Me.grpPPRHouseHoldIncome)
        Me.Controls.Add(Me.grpChildren)
        Me.Controls.Add(Me.grpBasicInfo)
        Me.Controls.Add(Me.chkDefault)
        Me.Controls.Add(Me.txtWorkSheetName)
        Me.Controls.Add(Me.Label2)
        Me.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Name = "CaseInfo"
        Me.Size = New System.Drawing.Size(780, 788)
        Me.grpBasicInfo.ResumeLayout(False)
        Me.grpBasicInfo.PerformLayout()
        Me.grpChildren.ResumeLayout(False)
        Me.grpChildren.PerformLayout()
        Me.GroupBox1.ResumeLayout(False)
        Me.GroupBox1.PerformLayout()
        CType(Me.uneNumOvernights_Total, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.uneNumOvernights_NCP, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.uneNumOvernights_CP, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.uneNumOfChildren, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.uneNumOfChildrenOver12, System.ComponentModel.ISupportInitialize).EndInit()
        Me.grpPPRHouseHoldIncome.ResumeLayout(False)
        Me.grpPPRHouseHoldIncome.PerformLayout()
        CType(Me.uneTotalPPRPersons, System.ComponentModel.ISupportInitialize).EndInit()
        Me.Panel6.ResumeLayout(False)
        Me.Panel6.PerformLayout()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents grpBasicInfo As System.Windows.Forms.GroupBox
    Friend WithEvents Label36 As System.Windows.Forms.Label
    Friend WithEvents Label37 As System.Windows.Forms.Label
    Friend WithEvents Label38 As System.Windows.Forms.Label
    Friend WithEvents cboCounty As System.Windows.Forms.ComboBox
    Friend WithEvents txtDocketNo As System.Windows.Forms.TextBox
    Friend WithEvents lblDocketNo As System.Windows.Forms.Label
    Friend WithEvents txtHusband_FirstName As System.Windows.Forms.TextBox
    Friend WithEvents Label29 As System.Windows.Forms.Label
    Friend WithEvents txtHusband_LastName As System.Windows.Forms.TextBox
    Friend WithEvents txtWife_LastName As System.Windows.Forms.TextBox
    Friend WithEvents txtHusband_MiddleName As System.Windows.Forms.TextBox
    Friend WithEvents txtWife_MiddleName As System.Windows.Forms.TextBox
    Friend WithEvents txtWife_FirstName As System.Windows.Forms.TextBox
    Friend WithEvents Label28 As System.Windows.Forms.Label
    Friend WithEvents lblCounty As System.Windows.Forms.Label
    Friend WithEvents optDefendant As System.Windows.Forms.RadioButton
    Friend WithEvents optPlaintiff As System.Windows.Forms.RadioButton
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents grpChildren As System.Windows.Forms.GroupBox
    Friend WithEvents Label6 As System.Windows.Forms.Label
    Friend WithEvents Label8 As System.Windows.Forms.Label
    Friend WithEvents chkAutoAdjust As System.Windows.Forms.CheckBox
    Friend WithEvents Label5 As System.Windows.Forms.Label
    Friend WithEvents Label4 As System.Windows.Forms.Label
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents btnOvernight_NCP As System.Windows.Forms.Button
    Friend WithEvents btnOvernight_CP As System.Windows.Forms.Button
    Friend WithEvents grpPPRHouseHoldIncome As System.Windows.Forms.GroupBox
    Friend WithEvents Label12 As System.Windows.Forms.Label
    Friend WithEvents Label7 As System.Windows.Forms.Label
    Friend WithEvents uccNetIncomeOfOthers As CISCalcAmountCtl.ucCalcAmount
    Friend WithEvents GroupBox1 As System.Windows.Forms.GroupBox
    Friend WithEvents chkDefault As System.Windows.Forms.CheckBox
    Friend WithEvents btnHelp As System.Windows.Forms.Button
    Private WithEvents uneTotalPPRPersons As Infragistics.Win.UltraWinEditors.UltraNumericEditor
    Private WithEvents uneNumOvernights_CP As Infragistics.Win.UltraWinEditors.UltraNumericEditor
    Private WithEvents uneNumOvernights_Total As Infragistics.Win.UltraWinEditors.UltraNumericEditor
    Private WithEvents uneNumOvernights_NCP As Infragistics.Win.UltraWinEditors.UltraNumericEditor
    Private WithEvents uneNumOfChildren As Infragistics.Win.UltraWinEditors.UltraNumericEditor
    Private WithEvents uneNumOfChildrenOver12 As Infragistics.Win.UltraWinEditors.UltraNumericEditor
    Friend WithEvents Panel6 As System.Windows.Forms.Panel
    Friend WithEvents lblNotes As System.Windows.Forms.Label
    Friend WithEvents txtNotes As System.Windows.Forms.TextBox
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents txtWorkSheetName As System.Windows.Forms.TextBox
    Friend WithEvents btnImportChildren As System.Windows.Forms.Button
    Friend WithEvents btnFlipCP_NCP As System.Windows.Forms.Button
    Friend WithEvents pnlWarning_ As System.Windows.Forms.Panel
    Friend WithEvents cboPlaintiffIs As System.Windows.Forms.ComboBox
    Friend WithEvents Label9 As System.Windows.Forms.Label
    Friend WithEvents btnOrvernightAllocation_ As System.Windows.Forms.Button

End Class
End Namespace
