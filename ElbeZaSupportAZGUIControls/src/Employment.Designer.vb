<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class Employment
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
        Dim Appearance10 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim Appearance4 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim Appearance3 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim Appearance9 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim Appearance8 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim Appearance7 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim Appearance6 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Me.grpDetails = New System.Windows.Forms.GroupBox()
        Me.uneTaxReturnYear3 = New Infragistics.Win.UltraWinEditors.UltraNumericEditor()
        Me.ucaTaxReturn3 = New ElbeZa.SupportAZ.AmountCtl.ucAmount()
        Me.uneTaxReturnYear2 = New Infragistics.Win.UltraWinEditors.UltraNumericEditor()
        Me.ucaYearToDateIncome = New ElbeZa.SupportAZ.AmountCtl.ucAmount()
        Me.ucaTaxReturn2 = New ElbeZa.SupportAZ.AmountCtl.ucAmount()
        Me.ucaTaxReturn1 = New ElbeZa.SupportAZ.AmountCtl.ucAmount()
        Me.TaxReturn3_EN = New System.Windows.Forms.Button()
        Me.cboTaxReturnsYears = New System.Windows.Forms.ComboBox()
        Me.YearToDateIncome_EN = New System.Windows.Forms.Button()
        Me.TaxReturn2_EN = New System.Windows.Forms.Button()
        Me.TaxReturn1_EN = New System.Windows.Forms.Button()
        Me.Label16 = New System.Windows.Forms.Label()
        Me.Label17 = New System.Windows.Forms.Label()
        Me.grpPrevEmployerInfo = New System.Windows.Forms.GroupBox()
        Me.ucaPrevSalary = New ElbeZa.SupportAZ.AmountCtl.ucAmount()
        Me.PrevSalary_EN = New System.Windows.Forms.Button()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.JobLeftReason_EN = New System.Windows.Forms.Button()
        Me.mskEmpZip_Prev = New Infragistics.Win.UltraWinMaskedEdit.UltraMaskedEdit()
        Me.txtEmpStat_Prev = New System.Windows.Forms.TextBox()
        Me.EmpEndPrev_EN = New System.Windows.Forms.Button()
        Me.EmpBegainPrev_EN = New System.Windows.Forms.Button()
        Me.txtEmpCity_Prev = New System.Windows.Forms.TextBox()
        Me.Label14 = New System.Windows.Forms.Label()
        Me.Label15 = New System.Windows.Forms.Label()
        Me.txtJobLeftReason = New System.Windows.Forms.TextBox()
        Me.dtEmpEnd_Prev = New System.Windows.Forms.DateTimePicker()
        Me.dtEmpBegain_Prev = New System.Windows.Forms.DateTimePicker()
        Me.txtEmpName_Prev = New System.Windows.Forms.TextBox()
        Me.Label13 = New System.Windows.Forms.Label()
        Me.Label10 = New System.Windows.Forms.Label()
        Me.Label5 = New System.Windows.Forms.Label()
        Me.txtJobTitle_Prev = New System.Windows.Forms.TextBox()
        Me.txtEmpAdd2_Prev = New System.Windows.Forms.TextBox()
        Me.txtEmpAdd1_Prev = New System.Windows.Forms.TextBox()
        Me.Label3 = New System.Windows.Forms.Label()
        Me.Label4 = New System.Windows.Forms.Label()
        Me.Label11 = New System.Windows.Forms.Label()
        Me.Label12 = New System.Windows.Forms.Label()
        Me.lblNotes = New System.Windows.Forms.Label()
        Me.txtNotes = New System.Windows.Forms.TextBox()
        Me.grpEmployer1Info = New System.Windows.Forms.GroupBox()
        Me.btnCopyCurrEmp = New System.Windows.Forms.Button()
        Me.cboPayPeriod = New System.Windows.Forms.ComboBox()
        Me.Label8 = New System.Windows.Forms.Label()
        Me.NotWokringResion_EN = New System.Windows.Forms.Button()
        Me.PayPeriodCur_EN = New System.Windows.Forms.Button()
        Me.CurEmpBeganDt_EN = New System.Windows.Forms.Button()
        Me.dtEmpBegain_Cur = New System.Windows.Forms.DateTimePicker()
        Me.lblDate = New System.Windows.Forms.Label()
        Me.Label9 = New System.Windows.Forms.Label()
        Me.txtOtherPayPeriod = New System.Windows.Forms.TextBox()
        Me.txtNotWorkingResion = New System.Windows.Forms.TextBox()
        Me.Label194 = New System.Windows.Forms.Label()
        Me.txtJobTitle_Cur = New System.Windows.Forms.TextBox()
        Me.Label7 = New System.Windows.Forms.Label()
        Me.Label6 = New System.Windows.Forms.Label()
        Me.mskEmpZip_Cur = New Infragistics.Win.UltraWinMaskedEdit.UltraMaskedEdit()
        Me.txtEmpStat_Cur = New System.Windows.Forms.TextBox()
        Me.txtEmpCity_Cur = New System.Windows.Forms.TextBox()
        Me.txtEmpName_Cur = New System.Windows.Forms.TextBox()
        Me.txtEmpAdd2_Cur = New System.Windows.Forms.TextBox()
        Me.txtEmpAdd1_Cur = New System.Windows.Forms.TextBox()
        Me.lblEmployer1Name = New System.Windows.Forms.Label()
        Me.lblEmployer1Zip = New System.Windows.Forms.Label()
        Me.lblEmployer1City = New System.Windows.Forms.Label()
        Me.lblEmployer1State = New System.Windows.Forms.Label()
        Me.GroupBox1 = New System.Windows.Forms.GroupBox()
        Me.uneYearsOut_Occupational = New Infragistics.Win.UltraWinEditors.UltraNumericEditor()
        Me.uneYearsOut_Post_Graduate = New Infragistics.Win.UltraWinEditors.UltraNumericEditor()
        Me.uneYearsOut_College = New Infragistics.Win.UltraWinEditors.UltraNumericEditor()
        Me.uneYearsOut_HighSchool = New Infragistics.Win.UltraWinEditors.UltraNumericEditor()
        Me.Label26 = New System.Windows.Forms.Label()
        Me.Label25 = New System.Windows.Forms.Label()
        Me.Label23 = New System.Windows.Forms.Label()
        Me.Label24 = New System.Windows.Forms.Label()
        Me.Label21 = New System.Windows.Forms.Label()
        Me.Label20 = New System.Windows.Forms.Label()
        Me.Label27 = New System.Windows.Forms.Label()
        Me.Label19 = New System.Windows.Forms.Label()
        Me.Label18 = New System.Windows.Forms.Label()
        Me.txtLengthIn_Occupational = New System.Windows.Forms.TextBox()
        Me.txtLengthIn_Post_Graduate = New System.Windows.Forms.TextBox()
        Me.txtLengthIn__College = New System.Windows.Forms.TextBox()
        Me.txtLengthIn_HighSchool = New System.Windows.Forms.TextBox()
        Me.txtDegree_Occupational = New System.Windows.Forms.TextBox()
        Me.txtDegree_Post_Graduate = New System.Windows.Forms.TextBox()
        Me.txtDegree_College = New System.Windows.Forms.TextBox()
        Me.txtDegree_HighSchool = New System.Windows.Forms.TextBox()
        Me.txtName_Occupational = New System.Windows.Forms.TextBox()
        Me.txtName_Post_Graduate = New System.Windows.Forms.TextBox()
        Me.txtName_College = New System.Windows.Forms.TextBox()
        Me.txtName_HighSchool = New System.Windows.Forms.TextBox()
        Me.grpDetails.SuspendLayout()
        CType(Me.uneTaxReturnYear3, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.uneTaxReturnYear2, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.grpPrevEmployerInfo.SuspendLayout()
        Me.grpEmployer1Info.SuspendLayout()
        Me.GroupBox1.SuspendLayout()
        CType(Me.uneYearsOut_Occupational, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.uneYearsOut_Post_Graduate, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.uneYearsOut_College, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.uneYearsOut_HighSchool, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'grpDetails
        '
        Me.grpDetails.Controls.Add(Me.uneTaxReturnYear3)
        Me.grpDetails.Controls.Add(Me.ucaTaxReturn3)
        Me.grpDetails.Controls.Add(Me.uneTaxReturnYear2)
        Me.grpDetails.Controls.Add(Me.ucaYearToDateIncome)
        Me.grpDetails.Controls.Add(Me.ucaTaxReturn2)
        Me.grpDetails.Controls.Add(Me.ucaTaxReturn1)
        Me.grpDetails.Controls.Add(Me.TaxReturn3_EN)
        Me.grpDetails.Controls.Add(Me.cboTaxReturnsYears)
        Me.grpDetails.Controls.Add(Me.YearToDateIncome_EN)
        Me.grpDetails.Controls.Add(Me.TaxReturn2_EN)
        Me.grpDetails.Controls.Add(Me.TaxReturn1_EN)
        Me.grpDetails.Controls.Add(Me.Label16)
        Me.grpDetails.Controls.Add(Me.Label17)
        Me.grpDetails.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.grpDetails.Location = New System.Drawing.Point(3, 557)
        Me.grpDetails.Name = "grpDetails"
        Me.grpDetails.Size = New System.Drawing.Size(778, 124)
        Me.grpDetails.TabIndex = 2
        Me.grpDetails.TabStop = False
        '
        'uneTaxReturnYear3
        '
        Appearance1.BackColor = System.Drawing.Color.Red
        Appearance1.BackColorDisabled = System.Drawing.Color.Red
        Appearance1.FontData.BoldAsString = "False"
        Appearance1.FontData.Name = "Courier New"
        Appearance1.ForeColorDisabled = System.Drawing.Color.White
        Me.uneTaxReturnYear3.Appearance = Appearance1
        Me.uneTaxReturnYear3.BackColor = System.Drawing.Color.Red
        Me.uneTaxReturnYear3.Enabled = False
        Me.uneTaxReturnYear3.Font = New System.Drawing.Font("Courier New", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.uneTaxReturnYear3.FormatString = "####"
        Me.uneTaxReturnYear3.Location = New System.Drawing.Point(534, 40)
        Me.uneTaxReturnYear3.MaskInput = "nnnn"
        Me.uneTaxReturnYear3.Name = "uneTaxReturnYear3"
        Me.uneTaxReturnYear3.Nullable = True
        Me.uneTaxReturnYear3.PromptChar = Global.Microsoft.VisualBasic.ChrW(32)
        Me.uneTaxReturnYear3.Size = New System.Drawing.Size(80, 23)
        Me.uneTaxReturnYear3.SpinButtonAlignment = Infragistics.Win.ButtonAlignment.Right
        Me.uneTaxReturnYear3.TabIndex = 183
        Me.uneTaxReturnYear3.TabNavigation = Infragistics.Win.UltraWinMaskedEdit.MaskedEditTabNavigation.NextControl
        Me.uneTaxReturnYear3.Value = Nothing
        '
        'ucaTaxReturn3
        '
        Me.ucaTaxReturn3.BackColor = System.Drawing.Color.Transparent
        Me.ucaTaxReturn3.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ucaTaxReturn3.Location = New System.Drawing.Point(646, 36)
        Me.ucaTaxReturn3.Name = "ucaTaxReturn3"
        Me.ucaTaxReturn3.ShowCalc = True
        Me.ucaTaxReturn3.ShowHelp = True
        Me.ucaTaxReturn3.Size = New System.Drawing.Size(117, 32)
        Me.ucaTaxReturn3.TabIndex = 3
        '
        'uneTaxReturnYear2
        '
        Appearance10.BackColor = System.Drawing.Color.Red
        Appearance10.BackColorDisabled = System.Drawing.Color.Red
        Appearance10.FontData.BoldAsString = "False"
        Appearance10.FontData.Name = "Courier New"
        Appearance10.ForeColorDisabled = System.Drawing.Color.White
        Me.uneTaxReturnYear2.Appearance = Appearance10
        Me.uneTaxReturnYear2.BackColor = System.Drawing.Color.Red
        Me.uneTaxReturnYear2.Enabled = False
        Me.uneTaxReturnYear2.Font = New System.Drawing.Font("Courier New", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.uneTaxReturnYear2.FormatString = "####"
        Me.uneTaxReturnYear2.Location = New System.Drawing.Point(267, 39)
        Me.uneTaxReturnYear2.MaskInput = "nnnn"
        Me.uneTaxReturnYear2.Name = "uneTaxReturnYear2"
        Me.uneTaxReturnYear2.Nullable = True
        Me.uneTaxReturnYear2.PromptChar = Global.Microsoft.VisualBasic.ChrW(32)
        Me.uneTaxReturnYear2.Size = New System.Drawing.Size(80, 23)
        Me.uneTaxReturnYear2.SpinButtonAlignment = Infragistics.Win.ButtonAlignment.Right
        Me.uneTaxReturnYear2.TabIndex = 183
        Me.uneTaxReturnYear2.TabNavigation = Infragistics.Win.UltraWinMaskedEdit.MaskedEditTabNavigation.NextControl
        Me.uneTaxReturnYear2.Value = Nothing
        '
        'ucaYearToDateIncome
        '
        Me.ucaYearToDateIncome.BackColor = System.Drawing.Color.Transparent
        Me.ucaYearToDateIncome.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ucaYearToDateIncome.Location = New System.Drawing.Point(485, 81)
        Me.ucaYearToDateIncome.Name = "ucaYearToDateIncome"
        Me.ucaYearToDateIncome.ShowCalc = True
        Me.ucaYearToDateIncome.ShowHelp = True
        Me.ucaYearToDateIncome.Size = New System.Drawing.Size(117, 32)
        Me.ucaYearToDateIncome.TabIndex = 4
        '
        'ucaTaxReturn2
        '
        Me.ucaTaxReturn2.BackColor = System.Drawing.Color.Transparent
        Me.ucaTaxReturn2.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ucaTaxReturn2.Location = New System.Drawing.Point(379, 35)
        Me.ucaTaxReturn2.Name = "ucaTaxReturn2"
        Me.ucaTaxReturn2.ShowCalc = True
        Me.ucaTaxReturn2.ShowHelp = True
        Me.ucaTaxReturn2.Size = New System.Drawing.Size(117, 32)
        Me.ucaTaxReturn2.TabIndex = 2
        '
        'ucaTaxReturn1
        '
        Me.ucaTaxReturn1.BackColor = System.Drawing.Color.Transparent
        Me.ucaTaxReturn1.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ucaTaxReturn1.Location = New System.Drawing.Point(115, 34)
        Me.ucaTaxReturn1.Name = "ucaTaxReturn1"
        Me.ucaTaxReturn1.ShowCalc = True
        Me.ucaTaxReturn1.ShowHelp = True
        Me.ucaTaxReturn1.Size = New System.Drawing.Size(117, 32)
        Me.ucaTaxReturn1.TabIndex = 1
        '
        'TaxReturn3_EN
        '
        Me.TaxReturn3_EN.Location = New System.Drawing.Point(620, 42)
        Me.TaxReturn3_EN.Name = "TaxReturn3_EN"
        Me.TaxReturn3_EN.Size = New System.Drawing.Size(20, 21)
        Me.TaxReturn3_EN.TabIndex = 182
        Me.TaxReturn3_EN.TabStop = False
        Me.TaxReturn3_EN.UseVisualStyleBackColor = True
        '
        'cboTaxReturnsYears
        '
        Me.cboTaxReturnsYears.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cboTaxReturnsYears.Font = New System.Drawing.Font("Courier New", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cboTaxReturnsYears.FormattingEnabled = True
        Me.cboTaxReturnsYears.Location = New System.Drawing.Point(22, 38)
        Me.cboTaxReturnsYears.Name = "cboTaxReturnsYears"
        Me.cboTaxReturnsYears.Size = New System.Drawing.Size(61, 23)
        Me.cboTaxReturnsYears.TabIndex = 0
        '
        'YearToDateIncome_EN
        '
        Me.YearToDateIncome_EN.Location = New System.Drawing.Point(459, 87)
        Me.YearToDateIncome_EN.Name = "YearToDateIncome_EN"
        Me.YearToDateIncome_EN.Size = New System.Drawing.Size(20, 21)
        Me.YearToDateIncome_EN.TabIndex = 182
        Me.YearToDateIncome_EN.TabStop = False
        Me.YearToDateIncome_EN.UseVisualStyleBackColor = True
        '
        'TaxReturn2_EN
        '
        Me.TaxReturn2_EN.Location = New System.Drawing.Point(353, 41)
        Me.TaxReturn2_EN.Name = "TaxReturn2_EN"
        Me.TaxReturn2_EN.Size = New System.Drawing.Size(20, 21)
        Me.TaxReturn2_EN.TabIndex = 182
        Me.TaxReturn2_EN.TabStop = False
        Me.TaxReturn2_EN.UseVisualStyleBackColor = True
        '
        'TaxReturn1_EN
        '
        Me.TaxReturn1_EN.Location = New System.Drawing.Point(89, 40)
        Me.TaxReturn1_EN.Name = "TaxReturn1_EN"
        Me.TaxReturn1_EN.Size = New System.Drawing.Size(20, 21)
        Me.TaxReturn1_EN.TabIndex = 182
        Me.TaxReturn1_EN.TabStop = False
        Me.TaxReturn1_EN.UseVisualStyleBackColor = True
        '
        'Label16
        '
        Me.Label16.AutoSize = True
        Me.Label16.Location = New System.Drawing.Point(13, 91)
        Me.Label16.Name = "Label16"
        Me.Label16.Size = New System.Drawing.Size(440, 15)
        Me.Label16.TabIndex = 0
        Me.Label16.Text = "Year-to-date income (From January 1st of this year till date of this statement)"
        '
        'Label17
        '
        Me.Label17.AutoSize = True
        Me.Label17.ForeColor = System.Drawing.Color.Blue
        Me.Label17.Location = New System.Drawing.Point(19, 16)
        Me.Label17.Name = "Label17"
        Me.Label17.Size = New System.Drawing.Size(307, 15)
        Me.Label17.TabIndex = 0
        Me.Label17.Text = "Total Gross Income from last three year’s tax returns"
        '
        'grpPrevEmployerInfo
        '
        Me.grpPrevEmployerInfo.Controls.Add(Me.ucaPrevSalary)
        Me.grpPrevEmployerInfo.Controls.Add(Me.PrevSalary_EN)
        Me.grpPrevEmployerInfo.Controls.Add(Me.Label1)
        Me.grpPrevEmployerInfo.Controls.Add(Me.Label2)
        Me.grpPrevEmployerInfo.Controls.Add(Me.JobLeftReason_EN)
        Me.grpPrevEmployerInfo.Controls.Add(Me.mskEmpZip_Prev)
        Me.grpPrevEmployerInfo.Controls.Add(Me.txtEmpStat_Prev)
        Me.grpPrevEmployerInfo.Controls.Add(Me.EmpEndPrev_EN)
        Me.grpPrevEmployerInfo.Controls.Add(Me.EmpBegainPrev_EN)
        Me.grpPrevEmployerInfo.Controls.Add(Me.txtEmpCity_Prev)
        Me.grpPrevEmployerInfo.Controls.Add(Me.Label14)
        Me.grpPrevEmployerInfo.Controls.Add(Me.Label15)
        Me.grpPrevEmployerInfo.Controls.Add(Me.txtJobLeftReason)
        Me.grpPrevEmployerInfo.Controls.Add(Me.dtEmpEnd_Prev)
        Me.grpPrevEmployerInfo.Controls.Add(Me.dtEmpBegain_Prev)
        Me.grpPrevEmployerInfo.Controls.Add(Me.txtEmpName_Prev)
        Me.grpPrevEmployerInfo.Controls.Add(Me.Label13)
        Me.grpPrevEmployerInfo.Controls.Add(Me.Label10)
        Me.grpPrevEmployerInfo.Controls.Add(Me.Label5)
        Me.grpPrevEmployerInfo.Controls.Add(Me.txtJobTitle_Prev)
        Me.grpPrevEmployerInfo.Controls.Add(Me.txtEmpAdd2_Prev)
        Me.grpPrevEmployerInfo.Controls.Add(Me.txtEmpAdd1_Prev)
        Me.grpPrevEmployerInfo.Controls.Add(Me.Label3)
        Me.grpPrevEmployerInfo.Controls.Add(Me.Label4)
        Me.grpPrevEmployerInfo.Controls.Add(Me.Label11)
        Me.grpPrevEmployerInfo.Controls.Add(Me.Label12)
        Me.grpPrevEmployerInfo.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.grpPrevEmployerInfo.Location = New System.Drawing.Point(3, 273)
        Me.grpPrevEmployerInfo.Name = "grpPrevEmployerInfo"
        Me.grpPrevEmployerInfo.Size = New System.Drawing.Size(778, 278)
        Me.grpPrevEmployerInfo.TabIndex = 1
        Me.grpPrevEmployerInfo.TabStop = False
        Me.grpPrevEmployerInfo.Text = "Previous Employer"
        '
        'ucaPrevSalary
        '
        Me.ucaPrevSalary.BackColor = System.Drawing.Color.Transparent
        Me.ucaPrevSalary.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ucaPrevSalary.Location = New System.Drawing.Point(246, 235)
        Me.ucaPrevSalary.Name = "ucaPrevSalary"
        Me.ucaPrevSalary.ShowCalc = True
        Me.ucaPrevSalary.ShowHelp = True
        Me.ucaPrevSalary.Size = New System.Drawing.Size(117, 32)
        Me.ucaPrevSalary.TabIndex = 10
        '
        'PrevSalary_EN
        '
        Me.PrevSalary_EN.Location = New System.Drawing.Point(217, 241)
        Me.PrevSalary_EN.Name = "PrevSalary_EN"
        Me.PrevSalary_EN.Size = New System.Drawing.Size(20, 21)
        Me.PrevSalary_EN.TabIndex = 182
        Me.PrevSalary_EN.TabStop = False
        Me.PrevSalary_EN.UseVisualStyleBackColor = True
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.Location = New System.Drawing.Point(37, 86)
        Me.Label1.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(62, 15)
        Me.Label1.TabIndex = 175
        Me.Label1.Text = "Address2"
        '
        'Label2
        '
        Me.Label2.AutoSize = True
        Me.Label2.Location = New System.Drawing.Point(36, 55)
        Me.Label2.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(62, 15)
        Me.Label2.TabIndex = 175
        Me.Label2.Text = "Address1"
        '
        'JobLeftReason_EN
        '
        Me.JobLeftReason_EN.Location = New System.Drawing.Point(217, 207)
        Me.JobLeftReason_EN.Name = "JobLeftReason_EN"
        Me.JobLeftReason_EN.Size = New System.Drawing.Size(20, 21)
        Me.JobLeftReason_EN.TabIndex = 180
        Me.JobLeftReason_EN.TabStop = False
        Me.JobLeftReason_EN.UseVisualStyleBackColor = True
        '
        'mskEmpZip_Prev
        '
        Appearance4.FontData.BoldAsString = "False"
        Me.mskEmpZip_Prev.Appearance = Appearance4
        Me.mskEmpZip_Prev.DataMode = Infragistics.Win.UltraWinMaskedEdit.MaskMode.Raw
        Me.mskEmpZip_Prev.EditAs = Infragistics.Win.UltraWinMaskedEdit.EditAsType.Text
        Me.mskEmpZip_Prev.InputMask = "99999-9999"
        Me.mskEmpZip_Prev.Location = New System.Drawing.Point(530, 110)
        Me.mskEmpZip_Prev.Name = "mskEmpZip_Prev"
        Me.mskEmpZip_Prev.PromptChar = Global.Microsoft.VisualBasic.ChrW(32)
        Me.mskEmpZip_Prev.Size = New System.Drawing.Size(87, 21)
        Me.mskEmpZip_Prev.TabIndex = 5
        Me.mskEmpZip_Prev.TabNavigation = Infragistics.Win.UltraWinMaskedEdit.MaskedEditTabNavigation.NextControl
        Me.mskEmpZip_Prev.Text = "-"
        '
        'txtEmpStat_Prev
        '
        Me.txtEmpStat_Prev.CharacterCasing = System.Windows.Forms.CharacterCasing.Upper
        Me.txtEmpStat_Prev.Font = New System.Drawing.Font("Courier New", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtEmpStat_Prev.Location = New System.Drawing.Point(412, 110)
        Me.txtEmpStat_Prev.Margin = New System.Windows.Forms.Padding(4)
        Me.txtEmpStat_Prev.MaxLength = 2
        Me.txtEmpStat_Prev.Name = "txtEmpStat_Prev"
        Me.txtEmpStat_Prev.Size = New System.Drawing.Size(40, 21)
        Me.txtEmpStat_Prev.TabIndex = 4
        '
        'EmpEndPrev_EN
        '
        Me.EmpEndPrev_EN.Location = New System.Drawing.Point(487, 173)
        Me.EmpEndPrev_EN.Name = "EmpEndPrev_EN"
        Me.EmpEndPrev_EN.Size = New System.Drawing.Size(20, 21)
        Me.EmpEndPrev_EN.TabIndex = 180
        Me.EmpEndPrev_EN.TabStop = False
        Me.EmpEndPrev_EN.UseVisualStyleBackColor = True
        '
        'EmpBegainPrev_EN
        '
        Me.EmpBegainPrev_EN.Location = New System.Drawing.Point(217, 173)
        Me.EmpBegainPrev_EN.Name = "EmpBegainPrev_EN"
        Me.EmpBegainPrev_EN.Size = New System.Drawing.Size(20, 21)
        Me.EmpBegainPrev_EN.TabIndex = 180
        Me.EmpBegainPrev_EN.TabStop = False
        Me.EmpBegainPrev_EN.UseVisualStyleBackColor = True
        '
        'txtEmpCity_Prev
        '
        Me.txtEmpCity_Prev.Font = New System.Drawing.Font("Courier New", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtEmpCity_Prev.Location = New System.Drawing.Point(100, 111)
        Me.txtEmpCity_Prev.Margin = New System.Windows.Forms.Padding(4)
        Me.txtEmpCity_Prev.Name = "txtEmpCity_Prev"
        Me.txtEmpCity_Prev.Size = New System.Drawing.Size(257, 21)
        Me.txtEmpCity_Prev.TabIndex = 3
        '
        'Label14
        '
        Me.Label14.AutoSize = True
        Me.Label14.Location = New System.Drawing.Point(92, 210)
        Me.Label14.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label14.Name = "Label14"
        Me.Label14.Size = New System.Drawing.Size(117, 15)
        Me.Label14.TabIndex = 176
        Me.Label14.Text = "Reason you left job:"
        '
        'Label15
        '
        Me.Label15.AutoSize = True
        Me.Label15.Location = New System.Drawing.Point(9, 244)
        Me.Label15.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label15.Name = "Label15"
        Me.Label15.Size = New System.Drawing.Size(201, 15)
        Me.Label15.TabIndex = 176
        Me.Label15.Text = "Gross monthly pay at previous job:"
        '
        'txtJobLeftReason
        '
        Me.txtJobLeftReason.Font = New System.Drawing.Font("Courier New", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtJobLeftReason.Location = New System.Drawing.Point(243, 207)
        Me.txtJobLeftReason.Margin = New System.Windows.Forms.Padding(4)
        Me.txtJobLeftReason.MaxLength = 200
        Me.txtJobLeftReason.Name = "txtJobLeftReason"
        Me.txtJobLeftReason.Size = New System.Drawing.Size(375, 21)
        Me.txtJobLeftReason.TabIndex = 9
        '
        'dtEmpEnd_Prev
        '
        Me.dtEmpEnd_Prev.Font = New System.Drawing.Font("Courier New", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.dtEmpEnd_Prev.Format = System.Windows.Forms.DateTimePickerFormat.[Short]
        Me.dtEmpEnd_Prev.Location = New System.Drawing.Point(513, 175)
        Me.dtEmpEnd_Prev.Name = "dtEmpEnd_Prev"
        Me.dtEmpEnd_Prev.ShowCheckBox = True
        Me.dtEmpEnd_Prev.Size = New System.Drawing.Size(113, 21)
        Me.dtEmpEnd_Prev.TabIndex = 8
        '
        'dtEmpBegain_Prev
        '
        Me.dtEmpBegain_Prev.Font = New System.Drawing.Font("Courier New", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.dtEmpBegain_Prev.Format = System.Windows.Forms.DateTimePickerFormat.[Short]
        Me.dtEmpBegain_Prev.Location = New System.Drawing.Point(242, 175)
        Me.dtEmpBegain_Prev.Name = "dtEmpBegain_Prev"
        Me.dtEmpBegain_Prev.ShowCheckBox = True
        Me.dtEmpBegain_Prev.Size = New System.Drawing.Size(113, 21)
        Me.dtEmpBegain_Prev.TabIndex = 7
        '
        'txtEmpName_Prev
        '
        Me.txtEmpName_Prev.Font = New System.Drawing.Font("Courier New", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtEmpName_Prev.Location = New System.Drawing.Point(100, 21)
        Me.txtEmpName_Prev.Margin = New System.Windows.Forms.Padding(4)
        Me.txtEmpName_Prev.MaxLength = 30
        Me.txtEmpName_Prev.Name = "txtEmpName_Prev"
        Me.txtEmpName_Prev.Size = New System.Drawing.Size(257, 21)
        Me.txtEmpName_Prev.TabIndex = 0
        '
        'Label13
        '
        Me.Label13.AutoSize = True
        Me.Label13.Location = New System.Drawing.Point(363, 177)
        Me.Label13.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label13.Name = "Label13"
        Me.Label13.Size = New System.Drawing.Size(118, 15)
        Me.Label13.TabIndex = 178
        Me.Label13.Text = "Previous job ended:"
        '
        'Label10
        '
        Me.Label10.AutoSize = True
        Me.Label10.Location = New System.Drawing.Point(92, 176)
        Me.Label10.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label10.Name = "Label10"
        Me.Label10.Size = New System.Drawing.Size(118, 15)
        Me.Label10.TabIndex = 178
        Me.Label10.Text = "Previous job began:"
        '
        'Label5
        '
        Me.Label5.AutoSize = True
        Me.Label5.Location = New System.Drawing.Point(7, 146)
        Me.Label5.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label5.Name = "Label5"
        Me.Label5.Size = New System.Drawing.Size(201, 15)
        Me.Label5.TabIndex = 176
        Me.Label5.Text = "Job/Occupation/Professional Title:"
        '
        'txtJobTitle_Prev
        '
        Me.txtJobTitle_Prev.Font = New System.Drawing.Font("Courier New", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtJobTitle_Prev.Location = New System.Drawing.Point(211, 143)
        Me.txtJobTitle_Prev.Margin = New System.Windows.Forms.Padding(4)
        Me.txtJobTitle_Prev.MaxLength = 200
        Me.txtJobTitle_Prev.Name = "txtJobTitle_Prev"
        Me.txtJobTitle_Prev.Size = New System.Drawing.Size(427, 21)
        Me.txtJobTitle_Prev.TabIndex = 6
        '
        'txtEmpAdd2_Prev
        '
        Me.txtEmpAdd2_Prev.Font = New System.Drawing.Font("Courier New", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtEmpAdd2_Prev.Location = New System.Drawing.Point(100, 83)
        Me.txtEmpAdd2_Prev.Margin = New System.Windows.Forms.Padding(4)
        Me.txtEmpAdd2_Prev.MaxLength = 33
        Me.txtEmpAdd2_Prev.Name = "txtEmpAdd2_Prev"
        Me.txtEmpAdd2_Prev.Size = New System.Drawing.Size(257, 21)
        Me.txtEmpAdd2_Prev.TabIndex = 2
        '
        'txtEmpAdd1_Prev
        '
        Me.txtEmpAdd1_Prev.Font = New System.Drawing.Font("Courier New", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtEmpAdd1_Prev.Location = New System.Drawing.Point(100, 52)
        Me.txtEmpAdd1_Prev.Margin = New System.Windows.Forms.Padding(4)
        Me.txtEmpAdd1_Prev.MaxLength = 33
        Me.txtEmpAdd1_Prev.Name = "txtEmpAdd1_Prev"
        Me.txtEmpAdd1_Prev.Size = New System.Drawing.Size(257, 21)
        Me.txtEmpAdd1_Prev.TabIndex = 1
        '
        'Label3
        '
        Me.Label3.AutoSize = True
        Me.Label3.Location = New System.Drawing.Point(58, 24)
        Me.Label3.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(40, 15)
        Me.Label3.TabIndex = 166
        Me.Label3.Text = "Name"
        '
        'Label4
        '
        Me.Label4.AutoSize = True
        Me.Label4.Location = New System.Drawing.Point(502, 113)
        Me.Label4.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(24, 15)
        Me.Label4.TabIndex = 173
        Me.Label4.Text = "Zip"
        '
        'Label11
        '
        Me.Label11.AutoSize = True
        Me.Label11.Location = New System.Drawing.Point(70, 114)
        Me.Label11.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label11.Name = "Label11"
        Me.Label11.Size = New System.Drawing.Size(28, 15)
        Me.Label11.TabIndex = 169
        Me.Label11.Text = "City"
        '
        'Label12
        '
        Me.Label12.AutoSize = True
        Me.Label12.Location = New System.Drawing.Point(371, 114)
        Me.Label12.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label12.Name = "Label12"
        Me.Label12.Size = New System.Drawing.Size(37, 15)
        Me.Label12.TabIndex = 171
        Me.Label12.Text = "State"
        '
        'lblNotes
        '
        Me.lblNotes.AutoSize = True
        Me.lblNotes.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblNotes.Location = New System.Drawing.Point(4, 890)
        Me.lblNotes.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.lblNotes.Name = "lblNotes"
        Me.lblNotes.Size = New System.Drawing.Size(360, 15)
        Me.lblNotes.TabIndex = 110
        Me.lblNotes.Text = "Notes (for internal use only - will not be printed with Finances) :"
        Me.lblNotes.TextAlign = System.Drawing.ContentAlignment.TopCenter
        '
        'txtNotes
        '
        Me.txtNotes.Font = New System.Drawing.Font("Courier New", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtNotes.Location = New System.Drawing.Point(3, 908)
        Me.txtNotes.Multiline = True
        Me.txtNotes.Name = "txtNotes"
        Me.txtNotes.ScrollBars = System.Windows.Forms.ScrollBars.Vertical
        Me.txtNotes.Size = New System.Drawing.Size(766, 78)
        Me.txtNotes.TabIndex = 4
        '
        'grpEmployer1Info
        '
        Me.grpEmployer1Info.Controls.Add(Me.btnCopyCurrEmp)
        Me.grpEmployer1Info.Controls.Add(Me.cboPayPeriod)
        Me.grpEmployer1Info.Controls.Add(Me.Label8)
        Me.grpEmployer1Info.Controls.Add(Me.NotWokringResion_EN)
        Me.grpEmployer1Info.Controls.Add(Me.PayPeriodCur_EN)
        Me.grpEmployer1Info.Controls.Add(Me.CurEmpBeganDt_EN)
        Me.grpEmployer1Info.Controls.Add(Me.dtEmpBegain_Cur)
        Me.grpEmployer1Info.Controls.Add(Me.lblDate)
        Me.grpEmployer1Info.Controls.Add(Me.Label9)
        Me.grpEmployer1Info.Controls.Add(Me.txtOtherPayPeriod)
        Me.grpEmployer1Info.Controls.Add(Me.txtNotWorkingResion)
        Me.grpEmployer1Info.Controls.Add(Me.Label194)
        Me.grpEmployer1Info.Controls.Add(Me.txtJobTitle_Cur)
        Me.grpEmployer1Info.Controls.Add(Me.Label7)
        Me.grpEmployer1Info.Controls.Add(Me.Label6)
        Me.grpEmployer1Info.Controls.Add(Me.mskEmpZip_Cur)
        Me.grpEmployer1Info.Controls.Add(Me.txtEmpStat_Cur)
        Me.grpEmployer1Info.Controls.Add(Me.txtEmpCity_Cur)
        Me.grpEmployer1Info.Controls.Add(Me.txtEmpName_Cur)
        Me.grpEmployer1Info.Controls.Add(Me.txtEmpAdd2_Cur)
        Me.grpEmployer1Info.Controls.Add(Me.txtEmpAdd1_Cur)
        Me.grpEmployer1Info.Controls.Add(Me.lblEmployer1Name)
        Me.grpEmployer1Info.Controls.Add(Me.lblEmployer1Zip)
        Me.grpEmployer1Info.Controls.Add(Me.lblEmployer1City)
        Me.grpEmployer1Info.Controls.Add(Me.lblEmployer1State)
        Me.grpEmployer1Info.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.grpEmployer1Info.Location = New System.Drawing.Point(0, 0)
        Me.grpEmployer1Info.Name = "grpEmployer1Info"
        Me.grpEmployer1Info.Size = New System.Drawing.Size(778, 267)
        Me.grpEmployer1Info.TabIndex = 0
        Me.grpEmployer1Info.TabStop = False
        Me.grpEmployer1Info.Text = "Employment Info"
        '
        'btnCopyCurrEmp
        '
        Me.btnCopyCurrEmp.BackColor = System.Drawing.Color.LightSkyBlue
        Me.btnCopyCurrEmp.Location = New System.Drawing.Point(649, 21)
        Me.btnCopyCurrEmp.Name = "btnCopyCurrEmp"
        Me.btnCopyCurrEmp.Size = New System.Drawing.Size(66, 25)
        Me.btnCopyCurrEmp.TabIndex = 183
        Me.btnCopyCurrEmp.TabStop = False
        Me.btnCopyCurrEmp.Text = "Copy"
        Me.btnCopyCurrEmp.UseVisualStyleBackColor = False
        '
        'cboPayPeriod
        '
        Me.cboPayPeriod.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cboPayPeriod.Font = New System.Drawing.Font("Courier New", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cboPayPeriod.FormattingEnabled = True
        Me.cboPayPeriod.Location = New System.Drawing.Point(147, 198)
        Me.cboPayPeriod.Name = "cboPayPeriod"
        Me.cboPayPeriod.Size = New System.Drawing.Size(139, 23)
        Me.cboPayPeriod.TabIndex = 8
        '
        'Label8
        '
        Me.Label8.AutoSize = True
        Me.Label8.Location = New System.Drawing.Point(40, 201)
        Me.Label8.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label8.Name = "Label8"
        Me.Label8.Size = New System.Drawing.Size(68, 15)
        Me.Label8.TabIndex = 181
        Me.Label8.Text = "Pay Period"
        '
        'NotWokringResion_EN
        '
        Me.NotWokringResion_EN.Location = New System.Drawing.Point(194, 228)
        Me.NotWokringResion_EN.Name = "NotWokringResion_EN"
        Me.NotWokringResion_EN.Size = New System.Drawing.Size(20, 21)
        Me.NotWokringResion_EN.TabIndex = 180
        Me.NotWokringResion_EN.TabStop = False
        Me.NotWokringResion_EN.UseVisualStyleBackColor = True
        '
        'PayPeriodCur_EN
        '
        Me.PayPeriodCur_EN.Location = New System.Drawing.Point(121, 198)
        Me.PayPeriodCur_EN.Name = "PayPeriodCur_EN"
        Me.PayPeriodCur_EN.Size = New System.Drawing.Size(20, 21)
        Me.PayPeriodCur_EN.TabIndex = 180
        Me.PayPeriodCur_EN.TabStop = False
        Me.PayPeriodCur_EN.UseVisualStyleBackColor = True
        '
        'CurEmpBeganDt_EN
        '
        Me.CurEmpBeganDt_EN.Location = New System.Drawing.Point(121, 169)
        Me.CurEmpBeganDt_EN.Name = "CurEmpBeganDt_EN"
        Me.CurEmpBeganDt_EN.Size = New System.Drawing.Size(20, 21)
        Me.CurEmpBeganDt_EN.TabIndex = 180
        Me.CurEmpBeganDt_EN.TabStop = False
        Me.CurEmpBeganDt_EN.UseVisualStyleBackColor = True
        '
        'dtEmpBegain_Cur
        '
        Me.dtEmpBegain_Cur.Font = New System.Drawing.Font("Courier New", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.dtEmpBegain_Cur.Format = System.Windows.Forms.DateTimePickerFormat.[Short]
        Me.dtEmpBegain_Cur.Location = New System.Drawing.Point(147, 171)
        Me.dtEmpBegain_Cur.Name = "dtEmpBegain_Cur"
        Me.dtEmpBegain_Cur.ShowCheckBox = True
        Me.dtEmpBegain_Cur.Size = New System.Drawing.Size(113, 21)
        Me.dtEmpBegain_Cur.TabIndex = 7
        '
        'lblDate
        '
        Me.lblDate.AutoSize = True
        Me.lblDate.Location = New System.Drawing.Point(13, 172)
        Me.lblDate.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.lblDate.Name = "lblDate"
        Me.lblDate.Size = New System.Drawing.Size(106, 15)
        Me.lblDate.TabIndex = 178
        Me.lblDate.Text = "Employment Date"
        '
        'Label9
        '
        Me.Label9.AutoSize = True
        Me.Label9.Location = New System.Drawing.Point(7, 231)
        Me.Label9.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label9.Name = "Label9"
        Me.Label9.Size = New System.Drawing.Size(186, 15)
        Me.Label9.TabIndex = 176
        Me.Label9.Text = "If you are not working, why not?"
        '
        'txtOtherPayPeriod
        '
        Me.txtOtherPayPeriod.Font = New System.Drawing.Font("Courier New", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtOtherPayPeriod.Location = New System.Drawing.Point(305, 200)
        Me.txtOtherPayPeriod.Margin = New System.Windows.Forms.Padding(4)
        Me.txtOtherPayPeriod.MaxLength = 200
        Me.txtOtherPayPeriod.Name = "txtOtherPayPeriod"
        Me.txtOtherPayPeriod.Size = New System.Drawing.Size(217, 21)
        Me.txtOtherPayPeriod.TabIndex = 9
        Me.txtOtherPayPeriod.Visible = False
        '
        'txtNotWorkingResion
        '
        Me.txtNotWorkingResion.Font = New System.Drawing.Font("Courier New", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtNotWorkingResion.Location = New System.Drawing.Point(221, 228)
        Me.txtNotWorkingResion.Margin = New System.Windows.Forms.Padding(4)
        Me.txtNotWorkingResion.MaxLength = 200
        Me.txtNotWorkingResion.Name = "txtNotWorkingResion"
        Me.txtNotWorkingResion.Size = New System.Drawing.Size(375, 21)
        Me.txtNotWorkingResion.TabIndex = 10
        '
        'Label194
        '
        Me.Label194.AutoSize = True
        Me.Label194.Location = New System.Drawing.Point(7, 26)
        Me.Label194.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label194.Name = "Label194"
        Me.Label194.Size = New System.Drawing.Size(201, 15)
        Me.Label194.TabIndex = 176
        Me.Label194.Text = "Job/Occupation/Professional Title:"
        '
        'txtJobTitle_Cur
        '
        Me.txtJobTitle_Cur.Font = New System.Drawing.Font("Courier New", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtJobTitle_Cur.Location = New System.Drawing.Point(211, 23)
        Me.txtJobTitle_Cur.Margin = New System.Windows.Forms.Padding(4)
        Me.txtJobTitle_Cur.MaxLength = 200
        Me.txtJobTitle_Cur.Name = "txtJobTitle_Cur"
        Me.txtJobTitle_Cur.Size = New System.Drawing.Size(427, 21)
        Me.txtJobTitle_Cur.TabIndex = 0
        '
        'Label7
        '
        Me.Label7.AutoSize = True
        Me.Label7.Location = New System.Drawing.Point(47, 117)
        Me.Label7.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label7.Name = "Label7"
        Me.Label7.Size = New System.Drawing.Size(62, 15)
        Me.Label7.TabIndex = 175
        Me.Label7.Text = "Address2"
        '
        'Label6
        '
        Me.Label6.AutoSize = True
        Me.Label6.Location = New System.Drawing.Point(46, 86)
        Me.Label6.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label6.Name = "Label6"
        Me.Label6.Size = New System.Drawing.Size(62, 15)
        Me.Label6.TabIndex = 175
        Me.Label6.Text = "Address1"
        '
        'mskEmpZip_Cur
        '
        Appearance9.FontData.BoldAsString = "False"
        Me.mskEmpZip_Cur.Appearance = Appearance9
        Me.mskEmpZip_Cur.DataMode = Infragistics.Win.UltraWinMaskedEdit.MaskMode.Raw
        Me.mskEmpZip_Cur.EditAs = Infragistics.Win.UltraWinMaskedEdit.EditAsType.Text
        Me.mskEmpZip_Cur.InputMask = "99999-9999"
        Me.mskEmpZip_Cur.Location = New System.Drawing.Point(540, 141)
        Me.mskEmpZip_Cur.Name = "mskEmpZip_Cur"
        Me.mskEmpZip_Cur.PromptChar = Global.Microsoft.VisualBasic.ChrW(32)
        Me.mskEmpZip_Cur.Size = New System.Drawing.Size(87, 21)
        Me.mskEmpZip_Cur.TabIndex = 6
        Me.mskEmpZip_Cur.TabNavigation = Infragistics.Win.UltraWinMaskedEdit.MaskedEditTabNavigation.NextControl
        Me.mskEmpZip_Cur.Text = "-"
        '
        'txtEmpStat_Cur
        '
        Me.txtEmpStat_Cur.CharacterCasing = System.Windows.Forms.CharacterCasing.Upper
        Me.txtEmpStat_Cur.Font = New System.Drawing.Font("Courier New", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtEmpStat_Cur.Location = New System.Drawing.Point(422, 141)
        Me.txtEmpStat_Cur.Margin = New System.Windows.Forms.Padding(4)
        Me.txtEmpStat_Cur.MaxLength = 2
        Me.txtEmpStat_Cur.Name = "txtEmpStat_Cur"
        Me.txtEmpStat_Cur.Size = New System.Drawing.Size(40, 21)
        Me.txtEmpStat_Cur.TabIndex = 5
        '
        'txtEmpCity_Cur
        '
        Me.txtEmpCity_Cur.Font = New System.Drawing.Font("Courier New", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtEmpCity_Cur.Location = New System.Drawing.Point(110, 142)
        Me.txtEmpCity_Cur.Margin = New System.Windows.Forms.Padding(4)
        Me.txtEmpCity_Cur.Name = "txtEmpCity_Cur"
        Me.txtEmpCity_Cur.Size = New System.Drawing.Size(257, 21)
        Me.txtEmpCity_Cur.TabIndex = 4
        '
        'txtEmpName_Cur
        '
        Me.txtEmpName_Cur.Font = New System.Drawing.Font("Courier New", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtEmpName_Cur.Location = New System.Drawing.Point(110, 52)
        Me.txtEmpName_Cur.Margin = New System.Windows.Forms.Padding(4)
        Me.txtEmpName_Cur.MaxLength = 30
        Me.txtEmpName_Cur.Name = "txtEmpName_Cur"
        Me.txtEmpName_Cur.Size = New System.Drawing.Size(257, 21)
        Me.txtEmpName_Cur.TabIndex = 1
        '
        'txtEmpAdd2_Cur
        '
        Me.txtEmpAdd2_Cur.Font = New System.Drawing.Font("Courier New", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtEmpAdd2_Cur.Location = New System.Drawing.Point(110, 114)
        Me.txtEmpAdd2_Cur.Margin = New System.Windows.Forms.Padding(4)
        Me.txtEmpAdd2_Cur.MaxLength = 33
        Me.txtEmpAdd2_Cur.Name = "txtEmpAdd2_Cur"
        Me.txtEmpAdd2_Cur.Size = New System.Drawing.Size(257, 21)
        Me.txtEmpAdd2_Cur.TabIndex = 3
        '
        'txtEmpAdd1_Cur
        '
        Me.txtEmpAdd1_Cur.Font = New System.Drawing.Font("Courier New", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtEmpAdd1_Cur.Location = New System.Drawing.Point(110, 83)
        Me.txtEmpAdd1_Cur.Margin = New System.Windows.Forms.Padding(4)
        Me.txtEmpAdd1_Cur.MaxLength = 33
        Me.txtEmpAdd1_Cur.Name = "txtEmpAdd1_Cur"
        Me.txtEmpAdd1_Cur.Size = New System.Drawing.Size(257, 21)
        Me.txtEmpAdd1_Cur.TabIndex = 2
        '
        'lblEmployer1Name
        '
        Me.lblEmployer1Name.AutoSize = True
        Me.lblEmployer1Name.Location = New System.Drawing.Point(12, 55)
        Me.lblEmployer1Name.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.lblEmployer1Name.Name = "lblEmployer1Name"
        Me.lblEmployer1Name.Size = New System.Drawing.Size(96, 15)
        Me.lblEmployer1Name.TabIndex = 166
        Me.lblEmployer1Name.Text = "Employer Name"
        '
        'lblEmployer1Zip
        '
        Me.lblEmployer1Zip.AutoSize = True
        Me.lblEmployer1Zip.Location = New System.Drawing.Point(512, 144)
        Me.lblEmployer1Zip.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.lblEmployer1Zip.Name = "lblEmployer1Zip"
        Me.lblEmployer1Zip.Size = New System.Drawing.Size(24, 15)
        Me.lblEmployer1Zip.TabIndex = 173
        Me.lblEmployer1Zip.Text = "Zip"
        '
        'lblEmployer1City
        '
        Me.lblEmployer1City.AutoSize = True
        Me.lblEmployer1City.Location = New System.Drawing.Point(80, 145)
        Me.lblEmployer1City.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.lblEmployer1City.Name = "lblEmployer1City"
        Me.lblEmployer1City.Size = New System.Drawing.Size(28, 15)
        Me.lblEmployer1City.TabIndex = 169
        Me.lblEmployer1City.Text = "City"
        '
        'lblEmployer1State
        '
        Me.lblEmployer1State.AutoSize = True
        Me.lblEmployer1State.Location = New System.Drawing.Point(381, 145)
        Me.lblEmployer1State.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.lblEmployer1State.Name = "lblEmployer1State"
        Me.lblEmployer1State.Size = New System.Drawing.Size(37, 15)
        Me.lblEmployer1State.TabIndex = 171
        Me.lblEmployer1State.Text = "State"
        '
        'GroupBox1
        '
        Me.GroupBox1.Controls.Add(Me.uneYearsOut_Occupational)
        Me.GroupBox1.Controls.Add(Me.uneYearsOut_Post_Graduate)
        Me.GroupBox1.Controls.Add(Me.uneYearsOut_College)
        Me.GroupBox1.Controls.Add(Me.uneYearsOut_HighSchool)
        Me.GroupBox1.Controls.Add(Me.Label26)
        Me.GroupBox1.Controls.Add(Me.Label25)
        Me.GroupBox1.Controls.Add(Me.Label23)
        Me.GroupBox1.Controls.Add(Me.Label24)
        Me.GroupBox1.Controls.Add(Me.Label21)
        Me.GroupBox1.Controls.Add(Me.Label20)
        Me.GroupBox1.Controls.Add(Me.Label27)
        Me.GroupBox1.Controls.Add(Me.Label19)
        Me.GroupBox1.Controls.Add(Me.Label18)
        Me.GroupBox1.Controls.Add(Me.txtLengthIn_Occupational)
        Me.GroupBox1.Controls.Add(Me.txtLengthIn_Post_Graduate)
        Me.GroupBox1.Controls.Add(Me.txtLengthIn__College)
        Me.GroupBox1.Controls.Add(Me.txtLengthIn_HighSchool)
        Me.GroupBox1.Controls.Add(Me.txtDegree_Occupational)
        Me.GroupBox1.Controls.Add(Me.txtDegree_Post_Graduate)
        Me.GroupBox1.Controls.Add(Me.txtDegree_College)
        Me.GroupBox1.Controls.Add(Me.txtDegree_HighSchool)
        Me.GroupBox1.Controls.Add(Me.txtName_Occupational)
        Me.GroupBox1.Controls.Add(Me.txtName_Post_Graduate)
        Me.GroupBox1.Controls.Add(Me.txtName_College)
        Me.GroupBox1.Controls.Add(Me.txtName_HighSchool)
        Me.GroupBox1.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.GroupBox1.Location = New System.Drawing.Point(3, 686)
        Me.GroupBox1.Name = "GroupBox1"
        Me.GroupBox1.Size = New System.Drawing.Size(778, 196)
        Me.GroupBox1.TabIndex = 3
        Me.GroupBox1.TabStop = False
        Me.GroupBox1.Text = "Education Info"
        '
        'uneYearsOut_Occupational
        '
        Appearance3.BackColor = System.Drawing.Color.White
        Me.uneYearsOut_Occupational.Appearance = Appearance3
        Me.uneYearsOut_Occupational.BackColor = System.Drawing.Color.White
        Me.uneYearsOut_Occupational.Font = New System.Drawing.Font("Courier New", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.uneYearsOut_Occupational.FormatString = "####"
        Me.uneYearsOut_Occupational.Location = New System.Drawing.Point(459, 157)
        Me.uneYearsOut_Occupational.MaskInput = "nnnn"
        Me.uneYearsOut_Occupational.Name = "uneYearsOut_Occupational"
        Me.uneYearsOut_Occupational.Nullable = True
        Me.uneYearsOut_Occupational.PromptChar = Global.Microsoft.VisualBasic.ChrW(32)
        Me.uneYearsOut_Occupational.Size = New System.Drawing.Size(85, 23)
        Me.uneYearsOut_Occupational.SpinButtonAlignment = Infragistics.Win.ButtonAlignment.Right
        Me.uneYearsOut_Occupational.TabIndex = 14
        Me.uneYearsOut_Occupational.TabNavigation = Infragistics.Win.UltraWinMaskedEdit.MaskedEditTabNavigation.NextControl
        Me.uneYearsOut_Occupational.Value = Nothing
        '
        'uneYearsOut_Post_Graduate
        '
        Appearance8.BackColor = System.Drawing.Color.White
        Me.uneYearsOut_Post_Graduate.Appearance = Appearance8
        Me.uneYearsOut_Post_Graduate.BackColor = System.Drawing.Color.White
        Me.uneYearsOut_Post_Graduate.Font = New System.Drawing.Font("Courier New", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.uneYearsOut_Post_Graduate.FormatString = "####"
        Me.uneYearsOut_Post_Graduate.Location = New System.Drawing.Point(459, 128)
        Me.uneYearsOut_Post_Graduate.MaskInput = "nnnn"
        Me.uneYearsOut_Post_Graduate.Name = "uneYearsOut_Post_Graduate"
        Me.uneYearsOut_Post_Graduate.Nullable = True
        Me.uneYearsOut_Post_Graduate.PromptChar = Global.Microsoft.VisualBasic.ChrW(32)
        Me.uneYearsOut_Post_Graduate.Size = New System.Drawing.Size(85, 23)
        Me.uneYearsOut_Post_Graduate.SpinButtonAlignment = Infragistics.Win.ButtonAlignment.Right
        Me.uneYearsOut_Post_Graduate.TabIndex = 10
        Me.uneYearsOut_Post_Graduate.TabNavigation = Infragistics.Win.UltraWinMaskedEdit.MaskedEditTabNavigation.NextControl
        Me.uneYearsOut_Post_Graduate.Value = Nothing
        '
        'uneYearsOut_College
        '
        Appearance7.BackColor = System.Drawing.Color.White
        Me.uneYearsOut_College.Appearance = Appearance7
        Me.uneYearsOut_College.BackColor = System.Drawing.Color.White
        Me.uneYearsOut_College.Font = New System.Drawing.Font("Courier New", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.uneYearsOut_College.FormatString = "####"
        Me.uneYearsOut_College.Location = New System.Drawing.Point(459, 99)
        Me.uneYearsOut_College.MaskInput = "nnnn"
        Me.uneYearsOut_College.Name = "uneYearsOut_College"
        Me.uneYearsOut_College.Nullable = True
        Me.uneYearsOut_College.PromptChar = Global.Microsoft.VisualBasic.ChrW(32)
        Me.uneYearsOut_College.Size = New System.Drawing.Size(85, 23)
        Me.uneYearsOut_College.SpinButtonAlignment = Infragistics.Win.ButtonAlignment.Right
        Me.uneYearsOut_College.TabIndex = 6
        Me.uneYearsOut_College.TabNavigation = Infragistics.Win.UltraWinMaskedEdit.MaskedEditTabNavigation.NextControl
        Me.uneYearsOut_College.Value = Nothing
        '
        'uneYearsOut_HighSchool
        '
        Appearance6.BackColor = System.Drawing.Color.White
        Me.uneYearsOut_HighSchool.Appearance = Appearance6
        Me.uneYearsOut_HighSchool.BackColor = System.Drawing.Color.White
        Me.uneYearsOut_HighSchool.Font = New System.Drawing.Font("Courier New", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.uneYearsOut_HighSchool.FormatString = "####"
        Me.uneYearsOut_HighSchool.Location = New System.Drawing.Point(459, 70)
        Me.uneYearsOut_HighSchool.MaskInput = "nnnn"
        Me.uneYearsOut_HighSchool.Name = "uneYearsOut_HighSchool"
        Me.uneYearsOut_HighSchool.Nullable = True
        Me.uneYearsOut_HighSchool.PromptChar = Global.Microsoft.VisualBasic.ChrW(32)
        Me.uneYearsOut_HighSchool.Size = New System.Drawing.Size(85, 23)
        Me.uneYearsOut_HighSchool.SpinButtonAlignment = Infragistics.Win.ButtonAlignment.Right
        Me.uneYearsOut_HighSchool.TabIndex = 2
        Me.uneYearsOut_HighSchool.TabNavigation = Infragistics.Win.UltraWinMaskedEdit.MaskedEditTabNavigation.NextControl
        Me.uneYearsOut_HighSchool.Value = Nothing
        '
        'Label26
        '
        Me.Label26.AutoSize = True
        Me.Label26.Location = New System.Drawing.Point(638, 45)
        Me.Label26.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label26.Name = "Label26"
        Me.Label26.Size = New System.Drawing.Size(91, 15)
        Me.Label26.TabIndex = 176
        Me.Label26.Text = "Degree Earned"
        '
        'Label25
        '
        Me.Label25.AutoSize = True
        Me.Label25.Location = New System.Drawing.Point(440, 45)
        Me.Label25.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label25.Name = "Label25"
        Me.Label25.Size = New System.Drawing.Size(142, 15)
        Me.Label25.TabIndex = 176
        Me.Label25.Text = "Year of Last Attendance"
        '
        'Label23
        '
        Me.Label23.AutoSize = True
        Me.Label23.Location = New System.Drawing.Point(136, 45)
        Me.Label23.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label23.Name = "Label23"
        Me.Label23.Size = New System.Drawing.Size(96, 15)
        Me.Label23.TabIndex = 176
        Me.Label23.Text = "Name of School"
        '
        'Label24
        '
        Me.Label24.AutoSize = True
        Me.Label24.Location = New System.Drawing.Point(309, 45)
        Me.Label24.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label24.Name = "Label24"
        Me.Label24.Size = New System.Drawing.Size(121, 15)
        Me.Label24.TabIndex = 176
        Me.Label24.Text = "Length of time there"
        '
        'Label21
        '
        Me.Label21.Location = New System.Drawing.Point(10, 156)
        Me.Label21.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label21.Name = "Label21"
        Me.Label21.Size = New System.Drawing.Size(85, 33)
        Me.Label21.TabIndex = 176
        Me.Label21.Text = "Occupational Training"
        '
        'Label20
        '
        Me.Label20.AutoSize = True
        Me.Label20.Location = New System.Drawing.Point(6, 131)
        Me.Label20.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label20.Name = "Label20"
        Me.Label20.Size = New System.Drawing.Size(89, 15)
        Me.Label20.TabIndex = 176
        Me.Label20.Text = "Post-Graduate"
        '
        'Label27
        '
        Me.Label27.AutoSize = True
        Me.Label27.ForeColor = System.Drawing.Color.Blue
        Me.Label27.Location = New System.Drawing.Point(19, 17)
        Me.Label27.Name = "Label27"
        Me.Label27.Size = New System.Drawing.Size(483, 15)
        Me.Label27.TabIndex = 0
        Me.Label27.Text = "List name of school, length of time there, year of last attendance, and degree ear" & _
            "ned"
        '
        'Label19
        '
        Me.Label19.AutoSize = True
        Me.Label19.Location = New System.Drawing.Point(46, 104)
        Me.Label19.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label19.Name = "Label19"
        Me.Label19.Size = New System.Drawing.Size(49, 15)
        Me.Label19.TabIndex = 176
        Me.Label19.Text = "College"
        '
        'Label18
        '
        Me.Label18.AutoSize = True
        Me.Label18.Location = New System.Drawing.Point(21, 73)
        Me.Label18.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label18.Name = "Label18"
        Me.Label18.Size = New System.Drawing.Size(74, 15)
        Me.Label18.TabIndex = 176
        Me.Label18.Text = "High School"
        '
        'txtLengthIn_Occupational
        '
        Me.txtLengthIn_Occupational.Font = New System.Drawing.Font("Courier New", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtLengthIn_Occupational.Location = New System.Drawing.Point(310, 157)
        Me.txtLengthIn_Occupational.Margin = New System.Windows.Forms.Padding(4)
        Me.txtLengthIn_Occupational.MaxLength = 200
        Me.txtLengthIn_Occupational.Name = "txtLengthIn_Occupational"
        Me.txtLengthIn_Occupational.Size = New System.Drawing.Size(115, 21)
        Me.txtLengthIn_Occupational.TabIndex = 13
        '
        'txtLengthIn_Post_Graduate
        '
        Me.txtLengthIn_Post_Graduate.Font = New System.Drawing.Font("Courier New", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtLengthIn_Post_Graduate.Location = New System.Drawing.Point(310, 128)
        Me.txtLengthIn_Post_Graduate.Margin = New System.Windows.Forms.Padding(4)
        Me.txtLengthIn_Post_Graduate.MaxLength = 200
        Me.txtLengthIn_Post_Graduate.Name = "txtLengthIn_Post_Graduate"
        Me.txtLengthIn_Post_Graduate.Size = New System.Drawing.Size(115, 21)
        Me.txtLengthIn_Post_Graduate.TabIndex = 9
        '
        'txtLengthIn__College
        '
        Me.txtLengthIn__College.Font = New System.Drawing.Font("Courier New", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtLengthIn__College.Location = New System.Drawing.Point(310, 99)
        Me.txtLengthIn__College.Margin = New System.Windows.Forms.Padding(4)
        Me.txtLengthIn__College.MaxLength = 200
        Me.txtLengthIn__College.Name = "txtLengthIn__College"
        Me.txtLengthIn__College.Size = New System.Drawing.Size(115, 21)
        Me.txtLengthIn__College.TabIndex = 5
        '
        'txtLengthIn_HighSchool
        '
        Me.txtLengthIn_HighSchool.Font = New System.Drawing.Font("Courier New", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtLengthIn_HighSchool.Location = New System.Drawing.Point(310, 70)
        Me.txtLengthIn_HighSchool.Margin = New System.Windows.Forms.Padding(4)
        Me.txtLengthIn_HighSchool.MaxLength = 200
        Me.txtLengthIn_HighSchool.Name = "txtLengthIn_HighSchool"
        Me.txtLengthIn_HighSchool.Size = New System.Drawing.Size(115, 21)
        Me.txtLengthIn_HighSchool.TabIndex = 1
        '
        'txtDegree_Occupational
        '
        Me.txtDegree_Occupational.Font = New System.Drawing.Font("Courier New", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtDegree_Occupational.Location = New System.Drawing.Point(587, 157)
        Me.txtDegree_Occupational.Margin = New System.Windows.Forms.Padding(4)
        Me.txtDegree_Occupational.MaxLength = 200
        Me.txtDegree_Occupational.Name = "txtDegree_Occupational"
        Me.txtDegree_Occupational.Size = New System.Drawing.Size(182, 21)
        Me.txtDegree_Occupational.TabIndex = 15
        '
        'txtDegree_Post_Graduate
        '
        Me.txtDegree_Post_Graduate.Font = New System.Drawing.Font("Courier New", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtDegree_Post_Graduate.Location = New System.Drawing.Point(587, 128)
        Me.txtDegree_Post_Graduate.Margin = New System.Windows.Forms.Padding(4)
        Me.txtDegree_Post_Graduate.MaxLength = 200
        Me.txtDegree_Post_Graduate.Name = "txtDegree_Post_Graduate"
        Me.txtDegree_Post_Graduate.Size = New System.Drawing.Size(182, 21)
        Me.txtDegree_Post_Graduate.TabIndex = 11
        '
        'txtDegree_College
        '
        Me.txtDegree_College.Font = New System.Drawing.Font("Courier New", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtDegree_College.Location = New System.Drawing.Point(587, 99)
        Me.txtDegree_College.Margin = New System.Windows.Forms.Padding(4)
        Me.txtDegree_College.MaxLength = 200
        Me.txtDegree_College.Name = "txtDegree_College"
        Me.txtDegree_College.Size = New System.Drawing.Size(182, 21)
        Me.txtDegree_College.TabIndex = 7
        '
        'txtDegree_HighSchool
        '
        Me.txtDegree_HighSchool.Font = New System.Drawing.Font("Courier New", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtDegree_HighSchool.Location = New System.Drawing.Point(587, 70)
        Me.txtDegree_HighSchool.Margin = New System.Windows.Forms.Padding(4)
        Me.txtDegree_HighSchool.MaxLength = 200
        Me.txtDegree_HighSchool.Name = "txtDegree_HighSchool"
        Me.txtDegree_HighSchool.Size = New System.Drawing.Size(182, 21)
        Me.txtDegree_HighSchool.TabIndex = 3
        '
        'txtName_Occupational
        '
        Me.txtName_Occupational.Font = New System.Drawing.Font("Courier New", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtName_Occupational.Location = New System.Drawing.Point(106, 157)
        Me.txtName_Occupational.Margin = New System.Windows.Forms.Padding(4)
        Me.txtName_Occupational.MaxLength = 200
        Me.txtName_Occupational.Name = "txtName_Occupational"
        Me.txtName_Occupational.Size = New System.Drawing.Size(189, 21)
        Me.txtName_Occupational.TabIndex = 12
        '
        'txtName_Post_Graduate
        '
        Me.txtName_Post_Graduate.Font = New System.Drawing.Font("Courier New", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtName_Post_Graduate.Location = New System.Drawing.Point(106, 128)
        Me.txtName_Post_Graduate.Margin = New System.Windows.Forms.Padding(4)
        Me.txtName_Post_Graduate.MaxLength = 200
        Me.txtName_Post_Graduate.Name = "txtName_Post_Graduate"
        Me.txtName_Post_Graduate.Size = New System.Drawing.Size(189, 21)
        Me.txtName_Post_Graduate.TabIndex = 8
        '
        'txtName_College
        '
        Me.txtName_College.Font = New System.Drawing.Font("Courier New", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtName_College.Location = New System.Drawing.Point(106, 99)
        Me.txtName_College.Margin = New System.Windows.Forms.Padding(4)
        Me.txtName_College.MaxLength = 200
        Me.txtName_College.Name = "txtName_College"
        Me.txtName_College.Size = New System.Drawing.Size(189, 21)
        Me.txtName_College.TabIndex = 4
        '
        'txtName_HighSchool
        '
        Me.txtName_HighSchool.Font = New System.Drawing.Font("Courier New", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtName_HighSchool.Location = New System.Drawing.Point(106, 70)
        Me.txtName_HighSchool.Margin = New System.Windows.Forms.Padding(4)
        Me.txtName_HighSchool.MaxLength = 200
        Me.txtName_HighSchool.Name = "txtName_HighSchool"
        Me.txtName_HighSchool.Size = New System.Drawing.Size(189, 21)
        Me.txtName_HighSchool.TabIndex = 0
        '
        'Employment
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(96.0!, 96.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Dpi
        Me.AutoScroll = True
        Me.BackColor = System.Drawing.Color.Transparent
        Me.Controls.Add(Me.lblNotes)
        Me.Controls.Add(Me.txtNotes)
        Me.Controls.Add(Me.GroupBox1)
        Me.Controls.Add(Me.grpDetails)
        Me.Controls.Add(Me.grpPrevEmployerInfo)
        Me.Controls.Add(Me.grpEmployer1Info)
        Me.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Name = "Employment"
        Me.Size = New System.Drawing.Size(790, 993)
        Me.grpDetails.ResumeLayout(False)
        Me.grpDetails.PerformLayout()
        CType(Me.uneTaxReturnYear3, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.uneTaxReturnYear2, System.ComponentModel.ISupportInitialize).EndInit()
        Me.grpPrevEmployerInfo.ResumeLayout(False)
        Me.grpPrevEmployerInfo.PerformLayout()
        Me.grpEmployer1Info.ResumeLayout(False)
        Me.grpEmployer1Info.PerformLayout()
        Me.GroupBox1.ResumeLayout(False)
        Me.GroupBox1.PerformLayout()
        CType(Me.uneYearsOut_Occupational, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.uneYearsOut_Post_Graduate, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.uneYearsOut_College, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.uneYearsOut_HighSchool, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents lblNotes As System.Windows.Forms.Label
    Friend WithEvents txtNotes As System.Windows.Forms.TextBox
    Friend WithEvents grpEmployer1Info As System.Windows.Forms.GroupBox
    Friend WithEvents Label7 As System.Windows.Forms.Label
    Friend WithEvents Label6 As System.Windows.Forms.Label
    Friend WithEvents mskEmpZip_Cur As Infragistics.Win.UltraWinMaskedEdit.UltraMaskedEdit
    Friend WithEvents txtEmpStat_Cur As System.Windows.Forms.TextBox
    Friend WithEvents txtEmpCity_Cur As System.Windows.Forms.TextBox
    Friend WithEvents txtEmpName_Cur As System.Windows.Forms.TextBox
    Friend WithEvents txtEmpAdd2_Cur As System.Windows.Forms.TextBox
    Friend WithEvents txtEmpAdd1_Cur As System.Windows.Forms.TextBox
    Friend WithEvents lblEmployer1Name As System.Windows.Forms.Label
    Friend WithEvents lblEmployer1Zip As System.Windows.Forms.Label
    Friend WithEvents lblEmployer1City As System.Windows.Forms.Label
    Friend WithEvents lblEmployer1State As System.Windows.Forms.Label
    Friend WithEvents grpPrevEmployerInfo As System.Windows.Forms.GroupBox
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents mskEmpZip_Prev As Infragistics.Win.UltraWinMaskedEdit.UltraMaskedEdit
    Friend WithEvents txtEmpStat_Prev As System.Windows.Forms.TextBox
    Friend WithEvents txtEmpCity_Prev As System.Windows.Forms.TextBox
    Friend WithEvents txtEmpName_Prev As System.Windows.Forms.TextBox
    Friend WithEvents txtEmpAdd2_Prev As System.Windows.Forms.TextBox
    Friend WithEvents txtEmpAdd1_Prev As System.Windows.Forms.TextBox
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents Label4 As System.Windows.Forms.Label
    Friend WithEvents Label11 As System.Windows.Forms.Label
    Friend WithEvents Label12 As System.Windows.Forms.Label
    Friend WithEvents Label194 As System.Windows.Forms.Label
    Friend WithEvents txtJobTitle_Cur As System.Windows.Forms.TextBox
    Friend WithEvents dtEmpBegain_Cur As System.Windows.Forms.DateTimePicker
    Friend WithEvents lblDate As System.Windows.Forms.Label
    Friend WithEvents CurEmpBeganDt_EN As System.Windows.Forms.Button
    Friend WithEvents cboPayPeriod As System.Windows.Forms.ComboBox
    Friend WithEvents Label8 As System.Windows.Forms.Label
    Friend WithEvents PayPeriodCur_EN As System.Windows.Forms.Button
    Friend WithEvents Label5 As System.Windows.Forms.Label
    Friend WithEvents txtJobTitle_Prev As System.Windows.Forms.TextBox
    Friend WithEvents NotWokringResion_EN As System.Windows.Forms.Button
    Friend WithEvents Label9 As System.Windows.Forms.Label
    Friend WithEvents txtNotWorkingResion As System.Windows.Forms.TextBox
    Friend WithEvents EmpEndPrev_EN As System.Windows.Forms.Button
    Friend WithEvents EmpBegainPrev_EN As System.Windows.Forms.Button
    Friend WithEvents dtEmpEnd_Prev As System.Windows.Forms.DateTimePicker
    Friend WithEvents dtEmpBegain_Prev As System.Windows.Forms.DateTimePicker
    Friend WithEvents Label13 As System.Windows.Forms.Label
    Friend WithEvents Label10 As System.Windows.Forms.Label
    Friend WithEvents JobLeftReason_EN As System.Windows.Forms.Button
    Friend WithEvents Label15 As System.Windows.Forms.Label
    Friend WithEvents ucaPrevSalary As ElbeZa.SupportAZ.AmountCtl.ucAmount
    Friend WithEvents PrevSalary_EN As System.Windows.Forms.Button
    Friend WithEvents grpDetails As System.Windows.Forms.GroupBox
    Friend WithEvents Label17 As System.Windows.Forms.Label
    Friend WithEvents ucaTaxReturn1 As ElbeZa.SupportAZ.AmountCtl.ucAmount
    Friend WithEvents cboTaxReturnsYears As System.Windows.Forms.ComboBox
    Friend WithEvents TaxReturn1_EN As System.Windows.Forms.Button
    Private WithEvents uneTaxReturnYear3 As Infragistics.Win.UltraWinEditors.UltraNumericEditor
    Friend WithEvents ucaTaxReturn3 As ElbeZa.SupportAZ.AmountCtl.ucAmount
    Private WithEvents uneTaxReturnYear2 As Infragistics.Win.UltraWinEditors.UltraNumericEditor
    Friend WithEvents ucaTaxReturn2 As ElbeZa.SupportAZ.AmountCtl.ucAmount
    Friend WithEvents TaxReturn3_EN As System.Windows.Forms.Button
    Friend WithEvents TaxReturn2_EN As System.Windows.Forms.Button
    Friend WithEvents ucaYearToDateIncome As ElbeZa.SupportAZ.AmountCtl.ucAmount
    Friend WithEvents YearToDateIncome_EN As System.Windows.Forms.Button
    Friend WithEvents Label16 As System.Windows.Forms.Label
    Friend WithEvents GroupBox1 As System.Windows.Forms.GroupBox
    Friend WithEvents Label21 As System.Windows.Forms.Label
    Friend WithEvents Label20 As System.Windows.Forms.Label
    Friend WithEvents Label19 As System.Windows.Forms.Label
    Friend WithEvents Label18 As System.Windows.Forms.Label
    Friend WithEvents Label26 As System.Windows.Forms.Label
    Friend WithEvents Label25 As System.Windows.Forms.Label
    Friend WithEvents Label24 As System.Windows.Forms.Label
    Friend WithEvents txtName_HighSchool As System.Windows.Forms.TextBox
    Friend WithEvents txtLengthIn_Occupational As System.Windows.Forms.TextBox
    Friend WithEvents txtLengthIn_Post_Graduate As System.Windows.Forms.TextBox
    Friend WithEvents txtLengthIn__College As System.Windows.Forms.TextBox
    Friend WithEvents txtLengthIn_HighSchool As System.Windows.Forms.TextBox
    Friend WithEvents txtDegree_Occupational As System.Windows.Forms.TextBox
    Friend WithEvents txtDegree_Post_Graduate As System.Windows.Forms.TextBox
    Friend WithEvents txtDegree_College As System.Windows.Forms.TextBox
    Friend WithEvents txtDegree_HighSchool As System.Windows.Forms.TextBox
    Friend WithEvents txtName_Occupational As System.Windows.Forms.TextBox
    Friend WithEvents txtName_Post_Graduate As System.Windows.Forms.TextBox
    Friend WithEvents txtName_College As System.Windows.Forms.TextBox
    Friend WithEvents Label27 As System.Windows.Forms.Label
    Friend WithEvents Label14 As System.Windows.Forms.Label
    Friend WithEvents txtJobLeftReason As System.Windows.Forms.TextBox
    Friend WithEvents txtOtherPayPeriod As System.Windows.Forms.TextBox
    Private WithEvents uneYearsOut_HighSchool As Infragistics.Win.UltraWinEditors.UltraNumericEditor
    Private WithEvents uneYearsOut_College As Infragistics.Win.UltraWinEditors.UltraNumericEditor
    Private WithEvents uneYearsOut_Post_Graduate As Infragistics.Win.UltraWinEditors.UltraNumericEditor
    Private WithEvents uneYearsOut_Occupational As Infragistics.Win.UltraWinEditors.UltraNumericEditor
    Friend WithEvents btnCopyCurrEmp As System.Windows.Forms.Button
    Friend WithEvents Label23 As System.Windows.Forms.Label

End Class
