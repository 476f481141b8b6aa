Namespace Controls
<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class PartB
    Inherits System.Windows.Forms.UserControl

    'UserControl overrides dispose to clean up the component list.
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        If disposing AndAlso components IsNot Nothing Then
            components.Dispose()
        End If
        MyBase.Dispose(disposing)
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
        Dim Appearance3 As Infragistics.Win.Appearance
        Dim Appearance4 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Appearance3 = New Infragistics.Win.Appearance
        Me.txtInsObtainedDesc = New System.Windows.Forms.TextBox
        Me.txtEmployer2State_Hus = New System.Windows.Forms.TextBox
        Me.chkDisabilityYes = New System.Windows.Forms.CheckBox
        Me.txtEmployer2Name_Hus = New System.Windows.Forms.TextBox
        Me.txtInsAvailableDesc = New System.Windows.Forms.TextBox
        Me.txtEmployer1City_Hus = New System.Windows.Forms.TextBox
        Me.txtEmployer1State_Hus = New System.Windows.Forms.TextBox
        Me.chkLifeYes = New System.Windows.Forms.CheckBox
        Me.chkPrescriptionDrugYes = New System.Windows.Forms.CheckBox
        Me.chkDentalYes = New System.Windows.Forms.CheckBox
        Me.chkMedicalYes = New System.Windows.Forms.CheckBox
        Me.txtEmployer2City_Hus = New System.Windows.Forms.TextBox
        Me.lblNotes = New System.Windows.Forms.Label
        Me.lblExplain = New System.Windows.Forms.Label
        Me.lblOther = New System.Windows.Forms.Label
        Me.lblIsAvailable = New System.Windows.Forms.Label
        Me.lblInsurance = New System.Windows.Forms.Label
        Me.txtNotes = New System.Windows.Forms.TextBox
        Me.grpHusbandEmployerInfo = New System.Windows.Forms.GroupBox
        Me.PartB_Emp2_EN = New System.Windows.Forms.Button
        Me.PartB_Emp1_EN = New System.Windows.Forms.Button
        Me.mskEmployer2Zipz_Hus = New Infragistics.Win.UltraWinMaskedEdit.UltraMaskedEdit
        Me.mskEmployer1Zip_Hus = New Infragistics.Win.UltraWinMaskedEdit.UltraMaskedEdit
        Me.txtEmployer2Address_Hus = New System.Windows.Forms.TextBox
        Me.txtEmployer1Name_Hus = New System.Windows.Forms.TextBox
        Me.lblEmployer2Name = New System.Windows.Forms.Label
        Me.txtEmployer1Address_Hus = New System.Windows.Forms.TextBox
        Me.lblEmployer2Zip = New System.Windows.Forms.Label
        Me.lblEmployer1Name = New System.Windows.Forms.Label
        Me.lblEmployer2Address = New System.Windows.Forms.Label
        Me.lblEmployer1Zip = New System.Windows.Forms.Label
        Me.lblEmployer2City = New System.Windows.Forms.Label
        Me.lblEmployer1Address = New System.Windows.Forms.Label
        Me.lblEmployer2State = New System.Windows.Forms.Label
        Me.lblEmployer1City = New System.Windows.Forms.Label
        Me.lblEmployer1State = New System.Windows.Forms.Label
        Me.lblPartB = New System.Windows.Forms.Label
        Me.chkLitigantFiledYes = New System.Windows.Forms.CheckBox
        Me.chkInsObtainedYes = New System.Windows.Forms.CheckBox
        Me.chkInsObtainedNo = New System.Windows.Forms.CheckBox
        Me.chkInsAvailNo = New System.Windows.Forms.CheckBox
        Me.chkInsAvailYes = New System.Windows.Forms.CheckBox
        Me.chkLitigantFiledNo = New System.Windows.Forms.CheckBox
        Me.grpTypeOfIns = New System.Windows.Forms.GroupBox
        Me.Label6 = New System.Windows.Forms.Label
        Me.Label5 = New System.Windows.Forms.Label
        Me.Label4 = New System.Windows.Forms.Label
        Me.Label3 = New System.Windows.Forms.Label
        Me.Label2 = New System.Windows.Forms.Label
        Me.chkDisabilityNo = New System.Windows.Forms.CheckBox
        Me.chkLifeNo = New System.Windows.Forms.CheckBox
        Me.chkPrescriptionDrugNo = New System.Windows.Forms.CheckBox
        Me.chkDentalNo = New System.Windows.Forms.CheckBox
        Me.chkMedicalNo = New System.Windows.Forms.CheckBox
        Me.Label7 = New System.Windows.Forms.Label
        Me.Label8 = New System.Windows.Forms.Label
        Me.Label9 = New System.Windows.Forms.Label
        Me.Label10 = New System.Windows.Forms.Label
        Me.Label11 = New System.Windows.Forms.Label
        Me.Label12 = New System.Windows.Forms.Label
        Me.PartB_InsType_EN = New System.Windows.Forms.Button
        Me.PartB_AttachLitigant_EN = New System.Windows.Forms.Button
        Me.PartB_Litigant_EN = New System.Windows.Forms.Button
        Me.PartB_PriorPending_EN = New System.Windows.Forms.Button
        Me.GroupBox1 = New System.Windows.Forms.GroupBox
        Me.PartB_Emp4_EN = New System.Windows.Forms.Button
        Me.PartB_Emp3_EN = New System.Windows.Forms.Button
        Me.mskEmployer2Zip_Wife = New Infragistics.Win.UltraWinMaskedEdit.UltraMaskedEdit
        Me.mskEmployer1Zip_Wife = New Infragistics.Win.UltraWinMaskedEdit.UltraMaskedEdit
        Me.txtEmployer2State_Wife = New System.Windows.Forms.TextBox
        Me.txtEmployer2City_Wife = New System.Windows.Forms.TextBox
        Me.txtEmployer1State_Wife = New System.Windows.Forms.TextBox
        Me.txtEmployer2Name_Wife = New System.Windows.Forms.TextBox
        Me.txtEmployer1City_Wife = New System.Windows.Forms.TextBox
        Me.txtEmployer2Address_Wife = New System.Windows.Forms.TextBox
        Me.txtEmployer1Name_Wife = New System.Windows.Forms.TextBox
        Me.Label1 = New System.Windows.Forms.Label
        Me.txtEmployer1Address_Wife = New System.Windows.Forms.TextBox
        Me.Label13 = New System.Windows.Forms.Label
        Me.Label14 = New System.Windows.Forms.Label
        Me.Label15 = New System.Windows.Forms.Label
        Me.Label16 = New System.Windows.Forms.Label
        Me.Label17 = New System.Windows.Forms.Label
        Me.Label18 = New System.Windows.Forms.Label
        Me.Label19 = New System.Windows.Forms.Label
        Me.Label20 = New System.Windows.Forms.Label
        Me.Label21 = New System.Windows.Forms.Label
        Me.grpHusbandEmployerInfo.SuspendLayout()
        Me.grpTypeOfIns.SuspendLayout()
        Me.GroupBox1.SuspendLayout()
        Me.SuspendLayout()
        '
        'txtInsObtainedDesc
        '
        Me.txtInsObtainedDesc.Font = New System.Drawing.Font("Courier New", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtInsObtainedDesc.Location = New System.Drawing.Point(116, 144)
        Me.txtInsObtainedDesc.Multiline = True
        Me.txtInsObtainedDesc.Name = "txtInsObtainedDesc"
        Me.txtInsObtainedDesc.ScrollBars = System.Windows.Forms.ScrollBars.Vertical
        Me.txtInsObtainedDesc.Size = New System.Drawing.Size(638, 45)
        Me.txtInsObtainedDesc.TabIndex = 16
        '
        'txtEmployer2State_Hus
        '
        Me.txtEmployer2State_Hus.CharacterCasing = System.Windows.Forms.CharacterCasing.Upper
        Me.txtEmployer2State_Hus.Font = New System.Drawing.Font("Courier New", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtEmployer2State_Hus.Location = New System.Drawing.Point(605, 97)
        Me.txtEmployer2State_Hus.Margin = New System.Windows.Forms.Padding(4)
        Me.txtEmployer2State_Hus.MaxLength = 2
        Me.txtEmployer2State_Hus.Name = "txtEmployer2State_Hus"
        Me.txtEmployer2State_Hus.Size = New System.Drawing.Size(40, 21)
        Me.txtEmployer2State_Hus.TabIndex = 17
        '
        'chkDisabilityYes
        '
        Me.chkDisabilityYes.AutoSize = True
        Me.chkDisabilityYes.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.chkDisabilityYes.Location = New System.Drawing.Point(116, 119)
        Me.chkDisabilityYes.Name = "chkDisabilityYes"
        Me.chkDisabilityYes.Size = New System.Drawing.Size(47, 19)
        Me.chkDisabilityYes.TabIndex = 13
        Me.chkDisabilityYes.Text = "Yes"
        Me.chkDisabilityYes.UseVisualStyleBackColor = True
        '
        'txtEmployer2Name_Hus
        '
        Me.txtEmployer2Name_Hus.Font = New System.Drawing.Font("Courier New", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtEmployer2Name_Hus.Location = New System.Drawing.Point(105, 72)
        Me.txtEmployer2Name_Hus.Margin = New System.Windows.Forms.Padding(4)
        Me.txtEmployer2Name_Hus.MaxLength = 33
        Me.txtEmployer2Name_Hus.Name = "txtEmployer2Name_Hus"
        Me.txtEmployer2Name_Hus.Size = New System.Drawing.Size(257, 21)
        Me.txtEmployer2Name_Hus.TabIndex = 11
        '
        'txtInsAvailableDesc
        '
        Me.txtInsAvailableDesc.Font = New System.Drawing.Font("Courier New", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtInsAvailableDesc.Location = New System.Drawing.Point(118, 527)
        Me.txtInsAvailableDesc.Multiline = True
        Me.txtInsAvailableDesc.Name = "txtInsAvailableDesc"
        Me.txtInsAvailableDesc.ScrollBars = System.Windows.Forms.ScrollBars.Vertical
        Me.txtInsAvailableDesc.Size = New System.Drawing.Size(659, 45)
        Me.txtInsAvailableDesc.TabIndex = 5
        '
        'txtEmployer1City_Hus
        '
        Me.txtEmployer1City_Hus.Font = New System.Drawing.Font("Courier New", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtEmployer1City_Hus.Location = New System.Drawing.Point(435, 46)
        Me.txtEmployer1City_Hus.Margin = New System.Windows.Forms.Padding(4)
        Me.txtEmployer1City_Hus.Name = "txtEmployer1City_Hus"
        Me.txtEmployer1City_Hus.Size = New System.Drawing.Size(126, 21)
        Me.txtEmployer1City_Hus.TabIndex = 5
        '
        'txtEmployer1State_Hus
        '
        Me.txtEmployer1State_Hus.CharacterCasing = System.Windows.Forms.CharacterCasing.Upper
        Me.txtEmployer1State_Hus.Font = New System.Drawing.Font("Courier New", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtEmployer1State_Hus.Location = New System.Drawing.Point(605, 46)
        Me.txtEmployer1State_Hus.Margin = New System.Windows.Forms.Padding(4)
        Me.txtEmployer1State_Hus.MaxLength = 2
        Me.txtEmployer1State_Hus.Name = "txtEmployer1State_Hus"
        Me.txtEmployer1State_Hus.Size = New System.Drawing.Size(40, 21)
        Me.txtEmployer1State_Hus.TabIndex = 7
        '
        'chkLifeYes
        '
        Me.chkLifeYes.AutoSize = True
        Me.chkLifeYes.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.chkLifeYes.Location = New System.Drawing.Point(116, 94)
        Me.chkLifeYes.Name = "chkLifeYes"
        Me.chkLifeYes.Size = New System.Drawing.Size(47, 19)
        Me.chkLifeYes.TabIndex = 10
        Me.chkLifeYes.Text = "Yes"
        Me.chkLifeYes.UseVisualStyleBackColor = True
        '
        'chkPrescriptionDrugYes
        '
        Me.chkPrescriptionDrugYes.AutoSize = True
        Me.chkPrescriptionDrugYes.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.chkPrescriptionDrugYes.Location = New System.Drawing.Point(116, 69)
        Me.chkPrescriptionDrugYes.Name = "chkPrescriptionDrugYes"
        Me.chkPrescriptionDrugYes.Size = New System.Drawing.Size(47, 19)
        Me.chkPrescriptionDrugYes.TabIndex = 7
        Me.chkPrescriptionDrugYes.Text = "Yes"
        Me.chkPrescriptionDrugYes.UseVisualStyleBackColor = True
        '
        'chkDentalYes
        '
        Me.chkDentalYes.AutoSize = True
        Me.chkDentalYes.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.chkDentalYes.Location = New System.Drawing.Point(116, 44)
        Me.chkDentalYes.Name = "chkDentalYes"
        Me.chkDentalYes.Size = New System.Drawing.Size(47, 19)
        Me.chkDentalYes.TabIndex = 4
        Me.chkDentalYes.Text = "Yes"
        Me.chkDentalYes.UseVisualStyleBackColor = True
        '
        'chkMedicalYes
        '
        Me.chkMedicalYes.AutoSize = True
        Me.chkMedicalYes.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.chkMedicalYes.Location = New System.Drawing.Point(116, 19)
        Me.chkMedicalYes.Name = "chkMedicalYes"
        Me.chkMedicalYes.Size = New System.Drawing.Size(47, 19)
        Me.chkMedicalYes.TabIndex = 1
        Me.chkMedicalYes.Text = "Yes"
        Me.chkMedicalYes.UseVisualStyleBackColor = True
        '
        'txtEmployer2City_Hus
        '
        Me.txtEmployer2City_Hus.Font = New System.Drawing.Font("Courier New", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtEmployer2City_Hus.Location = New System.Drawing.Point(435, 97)
        Me.txtEmployer2City_Hus.Margin = New System.Windows.Forms.Padding(4)
        Me.txtEmployer2City_Hus.Name = "txtEmployer2City_Hus"
        Me.txtEmployer2City_Hus.Size = New System.Drawing.Size(126, 21)
        Me.txtEmployer2City_Hus.TabIndex = 15
        '
        'lblNotes
        '
        Me.lblNotes.AutoSize = True
        Me.lblNotes.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblNotes.Location = New System.Drawing.Point(4, 710)
        Me.lblNotes.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.lblNotes.Name = "lblNotes"
        Me.lblNotes.Size = New System.Drawing.Size(328, 15)
        Me.lblNotes.TabIndex = 19
        Me.lblNotes.Text = "Notes (for internal use only - will not be printed with CIS) :"
        Me.lblNotes.TextAlign = System.Drawing.ContentAlignment.TopCenter
        '
        'lblExplain
        '
        Me.lblExplain.AutoSize = True
        Me.lblExplain.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblExplain.Location = New System.Drawing.Point(63, 530)
        Me.lblExplain.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.lblExplain.Name = "lblExplain"
        Me.lblExplain.Size = New System.Drawing.Size(48, 15)
        Me.lblExplain.TabIndex = 9
        Me.lblExplain.Text = "Explain"
        '
        'lblOther
        '
        Me.lblOther.AutoSize = True
        Me.lblOther.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblOther.Location = New System.Drawing.Point(18, 143)
        Me.lblOther.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.lblOther.Name = "lblOther"
        Me.lblOther.Size = New System.Drawing.Size(91, 15)
        Me.lblOther.TabIndex = 15
        Me.lblOther.Text = "Other (explain)"
        '
        'lblIsAvailable
        '
        Me.lblIsAvailable.AutoSize = True
        Me.lblIsAvailable.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblIsAvailable.Location = New System.Drawing.Point(19, 506)
        Me.lblIsAvailable.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.lblIsAvailable.Name = "lblIsAvailable"
        Me.lblIsAvailable.Size = New System.Drawing.Size(316, 15)
        Me.lblIsAvailable.TabIndex = 6
        Me.lblIsAvailable.Text = "Is Insurance available through Employment/Business ?"
        '
        'lblInsurance
        '
        Me.lblInsurance.AutoSize = True
        Me.lblInsurance.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblInsurance.Location = New System.Drawing.Point(1, 286)
        Me.lblInsurance.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.lblInsurance.Name = "lblInsurance"
        Me.lblInsurance.Size = New System.Drawing.Size(386, 15)
        Me.lblInsurance.TabIndex = 3
        Me.lblInsurance.Text = "3. Do you have Insurance obtained through Employment/Business ?"
        '
        'txtNotes
        '
        Me.txtNotes.Font = New System.Drawing.Font("Courier New", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtNotes.Location = New System.Drawing.Point(7, 733)
        Me.txtNotes.Multiline = True
        Me.txtNotes.Name = "txtNotes"
        Me.txtNotes.ScrollBars = System.Windows.Forms.ScrollBars.Vertical
        Me.txtNotes.Size = New System.Drawing.Size(770, 78)
        Me.txtNotes.TabIndex = 20
        '
        'grpHusbandEmployerInfo
        '
        Me.grpHusbandEmployerInfo.Controls.Add(Me.PartB_Emp2_EN)
        Me.grpHusbandEmployerInfo.Controls.Add(Me.PartB_Emp1_EN)
        Me.grpHusbandEmployerInfo.Controls.Add(Me.mskEmployer2Zipz_Hus)
        Me.grpHusbandEmployerInfo.Controls.Add(Me.mskEmployer1Zip_Hus)
        Me.grpHusbandEmployerInfo.Controls.Add(Me.txtEmployer2State_Hus)
        Me.grpHusbandEmployerInfo.Controls.Add(Me.txtEmployer2City_Hus)
        Me.grpHusbandEmployerInfo.Controls.Add(Me.txtEmployer1State_Hus)
        Me.grpHusbandEmployerInfo.Controls.Add(Me.txtEmployer2Name_Hus)
        Me.grpHusbandEmployerInfo.Controls.Add(Me.txtEmployer1City_Hus)
        Me.grpHusbandEmployerInfo.Controls.Add(Me.txtEmployer2Address_Hus)
        Me.grpHusbandEmployerInfo.Controls.Add(Me.txtEmployer1Name_Hus)
        Me.grpHusbandEmployerInfo.Controls.Add(Me.lblEmployer2Name)
        Me.grpHusbandEmployerInfo.Controls.Add(Me.txtEmployer1Address_Hus)
        Me.grpHusbandEmployerInfo.Controls.Add(Me.lblEmployer2Zip)
        Me.grpHusbandEmployerInfo.Controls.Add(Me.lblEmployer1Name)
        Me.grpHusbandEmployerInfo.Controls.Add(Me.lblEmployer2Address)
        Me.grpHusbandEmployerInfo.Controls.Add(Me.lblEmployer1Zip)
        Me.grpHusbandEmployerInfo.Controls.Add(Me.lblEmployer2City)
        Me.grpHusbandEmployerInfo.Controls.Add(Me.lblEmployer1Address)
        Me.grpHusbandEmployerInfo.Controls.Add(Me.lblEmployer2State)
        Me.grpHusbandEmployerInfo.Controls.Add(Me.lblEmployer1City)
        Me.grpHusbandEmployerInfo.Controls.Add(Me.lblEmployer1State)
        Me.grpHusbandEmployerInfo.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.grpHusbandEmployerInfo.ForeColor = System.Drawing.Color.Black
        Me.grpHusbandEmployerInfo.Location = New System.Drawing.Point(2, 153)
        Me.grpHusbandEmployerInfo.Name = "grpHusbandEmployerInfo"
        Me.grpHusbandEmployerInfo.Size = New System.Drawing.Size(775, 123)
        Me.grpHusbandEmployerInfo.TabIndex = 2
        Me.grpHusbandEmployerInfo.TabStop = False
        Me.grpHusbandEmployerInfo.Text = "2. Defendant's Employment Information (Provide Name and Address of Business, if s" & _
            "elf-employed"
        '
        'PartB_Emp2_EN
        '
        Me.PartB_Emp2_EN.Location = New System.Drawing.Point(364, 72)
        Me.PartB_Emp2_EN.Name = "PartB_Emp2_EN"
        Me.PartB_Emp2_EN.Size = New System.Drawing.Size(20, 21)
        Me.PartB_Emp2_EN.TabIndex = 165
        Me.PartB_Emp2_EN.TabStop = False
        Me.PartB_Emp2_EN.UseVisualStyleBackColor = True
        '
        'PartB_Emp1_EN
        '
        Me.PartB_Emp1_EN.Location = New System.Drawing.Point(364, 21)
        Me.PartB_Emp1_EN.Name = "PartB_Emp1_EN"
        Me.PartB_Emp1_EN.Size = New System.Drawing.Size(20, 21)
        Me.PartB_Emp1_EN.TabIndex = 165
        Me.PartB_Emp1_EN.TabStop = False
        Me.PartB_Emp1_EN.UseVisualStyleBackColor = True
        '
        'mskEmployer2Zipz_Hus
        '
        Appearance1.FontData.BoldAsString = "False"
        Me.mskEmployer2Zipz_Hus.Appearance = Appearance1
        Me.mskEmployer2Zipz_Hus.DataMode = Infragistics.Win.UltraWinMaskedEdit.MaskMode.IncludeBoth
        Me.mskEmployer2Zipz_Hus.EditAs = Infragistics.Win.UltraWinMaskedEdit.EditAsType.PlainText
        Me.mskEmployer2Zipz_Hus.InputMask = "99999-9999"
        Me.mskEmployer2Zipz_Hus.Location = New System.Drawing.Point(678, 96)
        Me.mskEmployer2Zipz_Hus.Name = "mskEmployer2Zipz_Hus"
        Me.mskEmployer2Zipz_Hus.PromptChar = Global.Microsoft.VisualBasic.ChrW(32)
        Me.mskEmployer2Zipz_Hus.Size = New System.Drawing.Size(87, 21)
        Me.mskEmployer2Zipz_Hus.TabIndex = 19
        Me.mskEmployer2Zipz_Hus.TabNavigation = Infragistics.Win.UltraWinMaskedEdit.MaskedEditTabNavigation.NextSection
        Me.mskEmployer2Zipz_Hus.Text = "-"
        '
        'mskEmployer1Zip_Hus
        '
        Appearance2.FontData.BoldAsString = "False"
        Me.mskEmployer1Zip_Hus.Appearance = Appearance2
        Me.mskEmployer1Zip_Hus.DataMode = Infragistics.Win.UltraWinMaskedEdit.MaskMode.IncludeBoth
        Me.mskEmployer1Zip_Hus.EditAs = Infragistics.Win.UltraWinMaskedEdit.EditAsType.PlainText
        Me.mskEmployer1Zip_Hus.InputMask = "99999-9999"
        Me.mskEmployer1Zip_Hus.Location = New System.Drawing.Point(678, 47)
        Me.mskEmployer1Zip_Hus.Name = "mskEmployer1Zip_Hus"
        Me.mskEmployer1Zip_Hus.PromptChar = Global.Microsoft.VisualBasic.ChrW(32)
        Me.mskEmployer1Zip_Hus.Size = New System.Drawing.Size(87, 21)
        Me.mskEmployer1Zip_Hus.TabIndex = 9
        Me.mskEmployer1Zip_Hus.TabNavigation = Infragistics.Win.UltraWinMaskedEdit.MaskedEditTabNavigation.NextSection
        Me.mskEmployer1Zip_Hus.Text = "-"
        '
        'txtEmployer2Address_Hus
        '
        Me.txtEmployer2Address_Hus.Font = New System.Drawing.Font("Courier New", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtEmployer2Address_Hus.Location = New System.Drawing.Point(435, 71)
        Me.txtEmployer2Address_Hus.Margin = New System.Windows.Forms.Padding(4)
        Me.txtEmployer2Address_Hus.MaxLength = 33
        Me.txtEmployer2Address_Hus.Name = "txtEmployer2Address_Hus"
        Me.txtEmployer2Address_Hus.Size = New System.Drawing.Size(330, 21)
        Me.txtEmployer2Address_Hus.TabIndex = 13
        '
        'txtEmployer1Name_Hus
        '
        Me.txtEmployer1Name_Hus.Font = New System.Drawing.Font("Courier New", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtEmployer1Name_Hus.Location = New System.Drawing.Point(105, 20)
        Me.txtEmployer1Name_Hus.Margin = New System.Windows.Forms.Padding(4)
        Me.txtEmployer1Name_Hus.MaxLength = 33
        Me.txtEmployer1Name_Hus.Name = "txtEmployer1Name_Hus"
        Me.txtEmployer1Name_Hus.Size = New System.Drawing.Size(257, 21)
        Me.txtEmployer1Name_Hus.TabIndex = 1
        '
        'lblEmployer2Name
        '
        Me.lblEmployer2Name.AutoSize = True
        Me.lblEmployer2Name.Location = New System.Drawing.Point(7, 75)
        Me.lblEmployer2Name.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.lblEmployer2Name.Name = "lblEmployer2Name"
        Me.lblEmployer2Name.Size = New System.Drawing.Size(96, 15)
        Me.lblEmployer2Name.TabIndex = 10
        Me.lblEmployer2Name.Text = "Employer Name"
        '
        'txtEmployer1Address_Hus
        '
        Me.txtEmployer1Address_Hus.Font = New System.Drawing.Font("Courier New", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtEmployer1Address_Hus.Location = New System.Drawing.Point(435, 20)
        Me.txtEmployer1Address_Hus.Margin = New System.Windows.Forms.Padding(4)
        Me.txtEmployer1Address_Hus.MaxLength = 33
        Me.txtEmployer1Address_Hus.Name = "txtEmployer1Address_Hus"
        Me.txtEmployer1Address_Hus.Size = New System.Drawing.Size(330, 21)
        Me.txtEmployer1Address_Hus.TabIndex = 3
        '
        'lblEmployer2Zip
        '
        Me.lblEmployer2Zip.AutoSize = True
        Me.lblEmployer2Zip.Location = New System.Drawing.Point(653, 101)
        Me.lblEmployer2Zip.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.lblEmployer2Zip.Name = "lblEmployer2Zip"
        Me.lblEmployer2Zip.Size = New System.Drawing.Size(24, 15)
        Me.lblEmployer2Zip.TabIndex = 18
        Me.lblEmployer2Zip.Text = "Zip"
        '
        'lblEmployer1Name
        '
        Me.lblEmployer1Name.AutoSize = True
        Me.lblEmployer1Name.Location = New System.Drawing.Point(7, 24)
        Me.lblEmployer1Name.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.lblEmployer1Name.Name = "lblEmployer1Name"
        Me.lblEmployer1Name.Size = New System.Drawing.Size(96, 15)
        Me.lblEmployer1Name.TabIndex = 0
        Me.lblEmployer1Name.Text = "Employer Name"
        '
        'lblEmployer2Address
        '
        Me.lblEmployer2Address.AutoSize = True
        Me.lblEmployer2Address.Location = New System.Drawing.Point(382, 75)
        Me.lblEmployer2Address.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.lblEmployer2Address.Name = "lblEmployer2Address"
        Me.lblEmployer2Address.Size = New System.Drawing.Size(55, 15)
        Me.lblEmployer2Address.TabIndex = 12
        Me.lblEmployer2Address.Text = "Address"
        '
        'lblEmployer1Zip
        '
        Me.lblEmployer1Zip.AutoSize = True
        Me.lblEmployer1Zip.Location = New System.Drawing.Point(653, 50)
        Me.lblEmployer1Zip.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.lblEmployer1Zip.Name = "lblEmployer1Zip"
        Me.lblEmployer1Zip.Size = New System.Drawing.Size(24, 15)
        Me.lblEmployer1Zip.TabIndex = 8
        Me.lblEmployer1Zip.Text = "Zip"
        '
        'lblEmployer2City
        '
        Me.lblEmployer2City.AutoSize = True
        Me.lblEmployer2City.Location = New System.Drawing.Point(403, 101)
        Me.lblEmployer2City.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.lblEmployer2City.Name = "lblEmployer2City"
        Me.lblEmployer2City.Size = New System.Drawing.Size(28, 15)
        Me.lblEmployer2City.TabIndex = 14
        Me.lblEmployer2City.Text = "City"
        '
        'lblEmployer1Address
        '
        Me.lblEmployer1Address.AutoSize = True
        Me.lblEmployer1Address.Location = New System.Drawing.Point(382, 24)
        Me.lblEmployer1Address.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.lblEmployer1Address.Name = "lblEmployer1Address"
        Me.lblEmployer1Address.Size = New System.Drawing.Size(55, 15)
        Me.lblEmployer1Address.TabIndex = 2
        Me.lblEmployer1Address.Text = "Address"
        '
        'lblEmployer2State
        '
        Me.lblEmployer2State.AutoSize = True
        Me.lblEmployer2State.Location = New System.Drawing.Point(569, 101)
        Me.lblEmployer2State.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.lblEmployer2State.Name = "lblEmployer2State"
        Me.lblEmployer2State.Size = New System.Drawing.Size(37, 15)
        Me.lblEmployer2State.TabIndex = 16
        Me.lblEmployer2State.Text = "State"
        '
        'lblEmployer1City
        '
        Me.lblEmployer1City.AutoSize = True
        Me.lblEmployer1City.Location = New System.Drawing.Point(403, 50)
        Me.lblEmployer1City.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.lblEmployer1City.Name = "lblEmployer1City"
        Me.lblEmployer1City.Size = New System.Drawing.Size(28, 15)
        Me.lblEmployer1City.TabIndex = 4
        Me.lblEmployer1City.Text = "City"
        '
        'lblEmployer1State
        '
        Me.lblEmployer1State.AutoSize = True
        Me.lblEmployer1State.Location = New System.Drawing.Point(569, 50)
        Me.lblEmployer1State.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.lblEmployer1State.Name = "lblEmployer1State"
        Me.lblEmployer1State.Size = New System.Drawing.Size(37, 15)
        Me.lblEmployer1State.TabIndex = 6
        Me.lblEmployer1State.Text = "State"
        '
        'lblPartB
        '
        Me.lblPartB.AutoSize = True
        Me.lblPartB.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblPartB.Location = New System.Drawing.Point(1, 0)
        Me.lblPartB.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.lblPartB.Name = "lblPartB"
        Me.lblPartB.Size = New System.Drawing.Size(270, 16)
        Me.lblPartB.TabIndex = 0
        Me.lblPartB.Text = "PART &B. MISCELLANEOUS INFORMATION"
        '
        'chkLitigantFiledYes
        '
        Me.chkLitigantFiledYes.AutoSize = True
        Me.chkLitigantFiledYes.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.chkLitigantFiledYes.Location = New System.Drawing.Point(446, 621)
        Me.chkLitigantFiledYes.Name = "chkLitigantFiledYes"
        Me.chkLitigantFiledYes.Size = New System.Drawing.Size(47, 19)
        Me.chkLitigantFiledYes.TabIndex = 14
        Me.chkLitigantFiledYes.Text = "Yes"
        Me.chkLitigantFiledYes.UseVisualStyleBackColor = True
        '
        'chkInsObtainedYes
        '
        Me.chkInsObtainedYes.AutoSize = True
        Me.chkInsObtainedYes.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.chkInsObtainedYes.Location = New System.Drawing.Point(394, 286)
        Me.chkInsObtainedYes.Name = "chkInsObtainedYes"
        Me.chkInsObtainedYes.Size = New System.Drawing.Size(47, 19)
        Me.chkInsObtainedYes.TabIndex = 3
        Me.chkInsObtainedYes.Text = "Yes"
        Me.chkInsObtainedYes.UseVisualStyleBackColor = True
        '
        'chkInsObtainedNo
        '
        Me.chkInsObtainedNo.AutoSize = True
        Me.chkInsObtainedNo.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.chkInsObtainedNo.Location = New System.Drawing.Point(447, 286)
        Me.chkInsObtainedNo.Name = "chkInsObtainedNo"
        Me.chkInsObtainedNo.Size = New System.Drawing.Size(41, 19)
        Me.chkInsObtainedNo.TabIndex = 4
        Me.chkInsObtainedNo.Text = "No"
        Me.chkInsObtainedNo.UseVisualStyleBackColor = True
        '
        'chkInsAvailNo
        '
        Me.chkInsAvailNo.AutoSize = True
        Me.chkInsAvailNo.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.chkInsAvailNo.Location = New System.Drawing.Point(409, 505)
        Me.chkInsAvailNo.Name = "chkInsAvailNo"
        Me.chkInsAvailNo.Size = New System.Drawing.Size(41, 19)
        Me.chkInsAvailNo.TabIndex = 8
        Me.chkInsAvailNo.Text = "No"
        Me.chkInsAvailNo.UseVisualStyleBackColor = True
        '
        'chkInsAvailYes
        '
        Me.chkInsAvailYes.AutoSize = True
        Me.chkInsAvailYes.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.chkInsAvailYes.Location = New System.Drawing.Point(356, 505)
        Me.chkInsAvailYes.Name = "chkInsAvailYes"
        Me.chkInsAvailYes.Size = New System.Drawing.Size(47, 19)
        Me.chkInsAvailYes.TabIndex = 7
        Me.chkInsAvailYes.Text = "Yes"
        Me.chkInsAvailYes.UseVisualStyleBackColor = True
        '
        'chkLitigantFiledNo
        '
        Me.chkLitigantFiledNo.AutoSize = True
        Me.chkLitigantFiledNo.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.chkLitigantFiledNo.Location = New System.Drawing.Point(499, 621)
        Me.chkLitigantFiledNo.Name = "chkLitigantFiledNo"
        Me.chkLitigantFiledNo.Size = New System.Drawing.Size(41, 19)
        Me.chkLitigantFiledNo.TabIndex = 15
        Me.chkLitigantFiledNo.Text = "No"
        Me.chkLitigantFiledNo.UseVisualStyleBackColor = True
        '
        'grpTypeOfIns
        '
        Me.grpTypeOfIns.Controls.Add(Me.chkDisabilityYes)
        Me.grpTypeOfIns.Controls.Add(Me.txtInsObtainedDesc)
        Me.grpTypeOfIns.Controls.Add(Me.chkMedicalYes)
        Me.grpTypeOfIns.Controls.Add(Me.chkDentalYes)
        Me.grpTypeOfIns.Controls.Add(Me.chkPrescriptionDrugYes)
        Me.grpTypeOfIns.Controls.Add(Me.chkLifeYes)
        Me.grpTypeOfIns.Controls.Add(Me.Label6)
        Me.grpTypeOfIns.Controls.Add(Me.Label5)
        Me.grpTypeOfIns.Controls.Add(Me.Label4)
        Me.grpTypeOfIns.Controls.Add(Me.Label3)
        Me.grpTypeOfIns.Controls.Add(Me.Label2)
        Me.grpTypeOfIns.Controls.Add(Me.lblOther)
        Me.grpTypeOfIns.Controls.Add(Me.chkDisabilityNo)
        Me.grpTypeOfIns.Controls.Add(Me.chkLifeNo)
        Me.grpTypeOfIns.Controls.Add(Me.chkPrescriptionDrugNo)
        Me.grpTypeOfIns.Controls.Add(Me.chkDentalNo)
        Me.grpTypeOfIns.Controls.Add(Me.chkMedicalNo)
        Me.grpTypeOfIns.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.grpTypeOfIns.Location = New System.Drawing.Point(20, 306)
        Me.grpTypeOfIns.Name = "grpTypeOfIns"
        Me.grpTypeOfIns.Size = New System.Drawing.Size(757, 192)
        Me.grpTypeOfIns.TabIndex = 4
        Me.grpTypeOfIns.TabStop = False
        Me.grpTypeOfIns.Text = "Type of Insurance :"
        '
        'Label6
        '
        Me.Label6.AutoSize = True
        Me.Label6.Location = New System.Drawing.Point(51, 119)
        Me.Label6.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label6.Name = "Label6"
        Me.Label6.Size = New System.Drawing.Size(58, 15)
        Me.Label6.TabIndex = 12
        Me.Label6.Text = "Disability"
        '
        'Label5
        '
        Me.Label5.AutoSize = True
        Me.Label5.Location = New System.Drawing.Point(81, 95)
        Me.Label5.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label5.Name = "Label5"
        Me.Label5.Size = New System.Drawing.Size(28, 15)
        Me.Label5.TabIndex = 9
        Me.Label5.Text = "Life"
        '
        'Label4
        '
        Me.Label4.AutoSize = True
        Me.Label4.Location = New System.Drawing.Point(2, 70)
        Me.Label4.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(107, 15)
        Me.Label4.TabIndex = 6
        Me.Label4.Text = "Prescription Drug"
        '
        'Label3
        '
        Me.Label3.AutoSize = True
        Me.Label3.Location = New System.Drawing.Point(66, 45)
        Me.Label3.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(43, 15)
        Me.Label3.TabIndex = 3
        Me.Label3.Text = "Dental"
        '
        'Label2
        '
        Me.Label2.AutoSize = True
        Me.Label2.Location = New System.Drawing.Point(58, 20)
        Me.Label2.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(51, 15)
        Me.Label2.TabIndex = 0
        Me.Label2.Text = "Medical"
        '
        'chkDisabilityNo
        '
        Me.chkDisabilityNo.AutoSize = True
        Me.chkDisabilityNo.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.chkDisabilityNo.Location = New System.Drawing.Point(169, 119)
        Me.chkDisabilityNo.Name = "chkDisabilityNo"
        Me.chkDisabilityNo.Size = New System.Drawing.Size(41, 19)
        Me.chkDisabilityNo.TabIndex = 14
        Me.chkDisabilityNo.Text = "No"
        Me.chkDisabilityNo.UseVisualStyleBackColor = True
        '
        'chkLifeNo
        '
        Me.chkLifeNo.AutoSize = True
        Me.chkLifeNo.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.chkLifeNo.Location = New System.Drawing.Point(169, 94)
        Me.chkLifeNo.Name = "chkLifeNo"
        Me.chkLifeNo.Size = New System.Drawing.Size(41, 19)
        Me.chkLifeNo.TabIndex = 11
        Me.chkLifeNo.Text = "No"
        Me.chkLifeNo.UseVisualStyleBackColor = True
        '
        'chkPrescriptionDrugNo
        '
        Me.chkPrescriptionDrugNo.AutoSize = True
        Me.chkPrescriptionDrugNo.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.chkPrescriptionDrugNo.Location = New System.Drawing.Point(169, 69)
        Me.chkPrescriptionDrugNo.Name = "chkPrescriptionDrugNo"
        Me.chkPrescriptionDrugNo.Size = New System.Drawing.Size(41, 19)
        Me.chkPrescriptionDrugNo.TabIndex = 8
        Me.chkPrescriptionDrugNo.Text = "No"
        Me.chkPrescriptionDrugNo.UseVisualStyleBackColor = True
        '
        'chkDentalNo
        '
        Me.chkDentalNo.AutoSize = True
        Me.chkDentalNo.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.chkDentalNo.Location = New System.Drawing.Point(169, 44)
        Me.chkDentalNo.Name = "chkDentalNo"
        Me.chkDentalNo.Size = New System.Drawing.Size(41, 19)
        Me.chkDentalNo.TabIndex = 5
        Me.chkDentalNo.Text = "No"
        Me.chkDentalNo.UseVisualStyleBackColor = True
        '
        'chkMedicalNo
        '
        Me.chkMedicalNo.AutoSize = True
        Me.chkMedicalNo.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.chkMedicalNo.Location = New System.Drawing.Point(169, 19)
        Me.chkMedicalNo.Name = "chkMedicalNo"
        Me.chkMedicalNo.Size = New System.Drawing.Size(41, 19)
        Me.chkMedicalNo.TabIndex = 2
        Me.chkMedicalNo.Text = "No"
        Me.chkMedicalNo.UseVisualStyleBackColor = True
        '
        'Label7
        '
        Me.Label7.AutoSize = True
        Me.Label7.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label7.Location = New System.Drawing.Point(4, 583)
        Me.Label7.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label7.Name = "Label7"
        Me.Label7.Size = New System.Drawing.Size(509, 15)
        Me.Label7.TabIndex = 11
        Me.Label7.Text = "4. ATTACH Affidavit of Insurance Coverage as required by Court Rule 5:4-2 (f) (Se" & _
            "e Part G)"
        '
        'Label8
        '
        Me.Label8.AutoSize = True
        Me.Label8.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label8.ForeColor = System.Drawing.Color.Blue
        Me.Label8.Location = New System.Drawing.Point(17, 598)
        Me.Label8.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label8.Name = "Label8"
        Me.Label8.Size = New System.Drawing.Size(553, 15)
        Me.Label8.TabIndex = 12
        Me.Label8.Text = "(After completing CIS, click on CIS Attachments to prepare Affidavit of Insurance" & _
            " Coverage Form)"
        '
        'Label9
        '
        Me.Label9.AutoSize = True
        Me.Label9.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label9.Location = New System.Drawing.Point(4, 622)
        Me.Label9.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label9.Name = "Label9"
        Me.Label9.Size = New System.Drawing.Size(415, 15)
        Me.Label9.TabIndex = 13
        Me.Label9.Text = "5. Additional Identification : Confidential Litigant Information Sheet:   Filed"
        '
        'Label10
        '
        Me.Label10.AutoSize = True
        Me.Label10.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label10.ForeColor = System.Drawing.Color.Blue
        Me.Label10.Location = New System.Drawing.Point(17, 639)
        Me.Label10.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label10.Name = "Label10"
        Me.Label10.Size = New System.Drawing.Size(560, 15)
        Me.Label10.TabIndex = 16
        Me.Label10.Text = "(After completing CIS, click on CIS Attachments to prepare Confidential Litigant " & _
            "Information Sheet)"
        '
        'Label11
        '
        Me.Label11.AutoSize = True
        Me.Label11.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label11.Location = New System.Drawing.Point(4, 664)
        Me.Label11.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label11.Name = "Label11"
        Me.Label11.Size = New System.Drawing.Size(657, 15)
        Me.Label11.TabIndex = 17
        Me.Label11.Text = "6. ATTACH a list of all prior/pending family actions involving support, custody, " & _
            "or Domestic Violence, with the Docket"
        '
        'Label12
        '
        Me.Label12.AutoSize = True
        Me.Label12.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label12.ForeColor = System.Drawing.Color.Blue
        Me.Label12.Location = New System.Drawing.Point(17, 680)
        Me.Label12.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label12.Name = "Label12"
        Me.Label12.Size = New System.Drawing.Size(499, 15)
        Me.Label12.TabIndex = 18
        Me.Label12.Text = "(After completing CIS, click on CIS Attachments to prepare Prior/Pending Actions " & _
            "Form)"
        '
        'PartB_InsType_EN
        '
        Me.PartB_InsType_EN.Location = New System.Drawing.Point(484, 284)
        Me.PartB_InsType_EN.Name = "PartB_InsType_EN"
        Me.PartB_InsType_EN.Size = New System.Drawing.Size(20, 21)
        Me.PartB_InsType_EN.TabIndex = 165
        Me.PartB_InsType_EN.TabStop = False
        Me.PartB_InsType_EN.UseVisualStyleBackColor = True
        '
        'PartB_AttachLitigant_EN
        '
        Me.PartB_AttachLitigant_EN.Location = New System.Drawing.Point(543, 580)
        Me.PartB_AttachLitigant_EN.Name = "PartB_AttachLitigant_EN"
        Me.PartB_AttachLitigant_EN.Size = New System.Drawing.Size(20, 21)
        Me.PartB_AttachLitigant_EN.TabIndex = 165
        Me.PartB_AttachLitigant_EN.TabStop = False
        Me.PartB_AttachLitigant_EN.UseVisualStyleBackColor = True
        '
        'PartB_Litigant_EN
        '
        Me.PartB_Litigant_EN.Location = New System.Drawing.Point(543, 618)
        Me.PartB_Litigant_EN.Name = "PartB_Litigant_EN"
        Me.PartB_Litigant_EN.Size = New System.Drawing.Size(20, 21)
        Me.PartB_Litigant_EN.TabIndex = 165
        Me.PartB_Litigant_EN.TabStop = False
        Me.PartB_Litigant_EN.UseVisualStyleBackColor = True
        '
        'PartB_PriorPending_EN
        '
        Me.PartB_PriorPending_EN.Location = New System.Drawing.Point(543, 680)
        Me.PartB_PriorPending_EN.Name = "PartB_PriorPending_EN"
        Me.PartB_PriorPending_EN.Size = New System.Drawing.Size(20, 21)
        Me.PartB_PriorPending_EN.TabIndex = 165
        Me.PartB_PriorPending_EN.TabStop = False
        Me.PartB_PriorPending_EN.UseVisualStyleBackColor = True
        '
        'GroupBox1
        '
        Me.GroupBox1.Controls.Add(Me.PartB_Emp4_EN)
        Me.GroupBox1.Controls.Add(Me.PartB_Emp3_EN)
        Me.GroupBox1.Controls.Add(Me.mskEmployer2Zip_Wife)
        Me.GroupBox1.Controls.Add(Me.mskEmployer1Zip_Wife)
        Me.GroupBox1.Controls.Add(Me.txtEmployer2State_Wife)
        Me.GroupBox1.Controls.Add(Me.txtEmployer2City_Wife)
        Me.GroupBox1.Controls.Add(Me.txtEmployer1State_Wife)
        Me.GroupBox1.Controls.Add(Me.txtEmployer2Name_Wife)
        Me.GroupBox1.Controls.Add(Me.txtEmployer1City_Wife)
        Me.GroupBox1.Controls.Add(Me.txtEmployer2Address_Wife)
        Me.GroupBox1.Controls.Add(Me.txtEmployer1Name_Wife)
        Me.GroupBox1.Controls.Add(Me.Label1)
        Me.GroupBox1.Controls.Add(Me.txtEmployer1Address_Wife)
        Me.GroupBox1.Controls.Add(Me.Label13)
        Me.GroupBox1.Controls.Add(Me.Label14)
        Me.GroupBox1.Controls.Add(Me.Label15)
        Me.GroupBox1.Controls.Add(Me.Label16)
        Me.GroupBox1.Controls.Add(Me.Label17)
        Me.GroupBox1.Controls.Add(Me.Label18)
        Me.GroupBox1.Controls.Add(Me.Label19)
        Me.GroupBox1.Controls.Add(Me.Label20)
        Me.GroupBox1.Controls.Add(Me.Label21)
        Me.GroupBox1.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.GroupBox1.ForeColor = System.Drawing.Color.Black
        Me.GroupBox1.Location = New System.Drawing.Point(2, 22)
        Me.GroupBox1.Name = "GroupBox1"
        Me.GroupBox1.Size = New System.Drawing.Size(775, 123)
        Me.GroupBox1.TabIndex = 1
        Me.GroupBox1.TabStop = False
        Me.GroupBox1.Text = "1. Plaintiff's Employment Information (Provide Name and Address of Business, if s" & _
            "elf-employed"
        '
        'PartB_Emp4_EN
        '
        Me.PartB_Emp4_EN.Location = New System.Drawing.Point(364, 72)
        Me.PartB_Emp4_EN.Name = "PartB_Emp4_EN"
        Me.PartB_Emp4_EN.Size = New System.Drawing.Size(20, 21)
        Me.PartB_Emp4_EN.TabIndex = 165
        Me.PartB_Emp4_EN.TabStop = False
        Me.PartB_Emp4_EN.UseVisualStyleBackColor = True
        '
        'PartB_Emp3_EN
        '
        Me.PartB_Emp3_EN.Location = New System.Drawing.Point(364, 21)
        Me.PartB_Emp3_EN.Name = "PartB_Emp3_EN"
        Me.PartB_Emp3_EN.Size = New System.Drawing.Size(20, 21)
        Me.PartB_Emp3_EN.TabIndex = 165
        Me.PartB_Emp3_EN.TabStop = False
        Me.PartB_Emp3_EN.UseVisualStyleBackColor = True
        '
        'mskEmployer2Zip_Wife
        '
        Appearance4.FontData.BoldAsString = "False"
        Me.mskEmployer2Zip_Wife.Appearance = Appearance4
        Me.mskEmployer2Zip_Wife.DataMode = Infragistics.Win.UltraWinMaskedEdit.MaskMode.IncludeBoth
        Me.mskEmployer2Zip_Wife.EditAs = Infragistics.Win.UltraWinMaskedEdit.EditAsType.PlainText
        Me.mskEmployer2Zip_Wife.InputMask = "99999-9999"
        Me.mskEmployer2Zip_Wife.Location = New System.Drawing.Point(678, 96)
        Me.mskEmployer2Zip_Wife.Name = "mskEmployer2Zip_Wife"
        Me.mskEmployer2Zip_Wife.PromptChar = Global.Microsoft.VisualBasic.ChrW(32)
        Me.mskEmployer2Zip_Wife.Size = New System.Drawing.Size(87, 21)
        Me.mskEmployer2Zip_Wife.TabIndex = 19
        Me.mskEmployer2Zip_Wife.TabNavigation = Infragistics.Win.UltraWinMaskedEdit.MaskedEditTabNavigation.NextSection
        Me.mskEmployer2Zip_Wife.Text = "-"
        '
        'mskEmployer1Zip_Wife
        '
        Appearance3.FontData.BoldAsString = "False"
        Me.mskEmployer1Zip_Wife.Appearance = Appearance3
        Me.mskEmployer1Zip_Wife.DataMode = Infragistics.Win.UltraWinMaskedEdit.MaskMode.IncludeBoth
        Me.mskEmployer1Zip_Wife.EditAs = Infragistics.Win.UltraWinMaskedEdit.EditAsType.PlainText
        Me.mskEmployer1Zip_Wife.InputMask = "99999-9999"
        Me.mskEmployer1Zip_Wife.Location = New System.Drawing.Point(678, 47)
        Me.mskEmployer1Zip_Wife.Name = "mskEmployer1Zip_Wife"
        Me.mskEmployer1Zip_Wife.PromptChar = Global.Microsoft.VisualBasic.ChrW(32)
        Me.mskEmployer1Zip_Wife.Size = New System.Drawing.Size(87, 21)
        Me.mskEmployer1Zip_Wife.TabIndex = 9
        Me.mskEmployer1Zip_Wife.TabNavigation = Infragistics.Win.UltraWinMaskedEdit.MaskedEditTabNavigation.NextSection
        Me.mskEmployer1Zip_Wife.Text = "-"
        '
        'txtEmployer2State_Wife
        '
        Me.txtEmployer2State_Wife.CharacterCasing = System.Windows.Forms.CharacterCasing.Upper
        Me.txtEmployer2State_Wife.Font = New System.Drawing.Font("Courier New", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtEmployer2State_Wife.Location = New System.Drawing.Point(605, 97)
        Me.txtEmployer2State_Wife.Margin = New System.Windows.Forms.Padding(4)
        Me.txtEmployer2State_Wife.MaxLength = 2
        Me.txtEmployer2State_Wife.Name = "txtEmployer2State_Wife"
        Me.txtEmployer2State_Wife.Size = New System.Drawing.Size(40, 21)
        Me.txtEmployer2State_Wife.TabIndex = 17
        '
        'txtEmployer2City_Wife
        '
        Me.txtEmployer2City_Wife.Font = New System.Drawing.Font("Courier New", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtEmployer2City_Wife.Location = New System.Drawing.Point(435, 97)
        Me.txtEmployer2City_Wife.Margin = New System.Windows.Forms.Padding(4)
        Me.txtEmployer2City_Wife.Name = "txtEmployer2City_Wife"
        Me.txtEmployer2City_Wife.Size = New System.Drawing.Size(126, 21)
        Me.txtEmployer2City_Wife.TabIndex = 15
        '
        'txtEmployer1State_Wife
        '
        Me.txtEmployer1State_Wife.CharacterCasing = System.Windows.Forms.CharacterCasing.Upper
        Me.txtEmployer1State_Wife.Font = New System.Drawing.Font("Courier New", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtEmployer1State_Wife.Location = New System.Drawing.Point(605, 46)
        Me.txtEmployer1State_Wife.Margin = New System.Windows.Forms.Padding(4)
        Me.txtEmployer1State_Wife.MaxLength = 2
        Me.txtEmployer1State_Wife.Name = "txtEmployer1State_Wife"
        Me.txtEmployer1State_Wife.Size = New System.Drawing.Size(40, 21)
        Me.txtEmployer1State_Wife.TabIndex = 7
        '
        'txtEmployer2Name_Wife
        '
        Me.txtEmployer2Name_Wife.Font = New System.Drawing.Font("Courier New", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtEmployer2Name_Wife.Location = New System.Drawing.Point(105, 72)
        Me.txtEmployer2Name_Wife.Margin = New System.Windows.Forms.Padding(4)
        Me.txtEmployer2Name_Wife.MaxLength = 33
        Me.txtEmployer2Name_Wife.Name = "txtEmployer2Name_Wife"
        Me.txtEmployer2Name_Wife.Size = New System.Drawing.Size(257, 21)
        Me.txtEmployer2Name_Wife.TabIndex = 11
        '
        'txtEmployer1City_Wife
        '
        Me.txtEmployer1City_Wife.Font = New System.Drawing.Font("Courier New", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtEmployer1City_Wife.Location = New System.Drawing.Point(435, 46)
        Me.txtEmployer1City_Wife.Margin = New System.Windows.Forms.Padding(4)
        Me.txtEmployer1City_Wife.Name = "txtEmployer1City_Wife"
        Me.txtEmployer1City_Wife.Size = New System.Drawing.Size(126, 21)
        Me.txtEmployer1City_Wife.TabIndex = 5
        '
        'txtEmployer2Address_Wife
        '
        Me.txtEmployer2Address_Wife.Font = New System.Drawing.Font("Courier New", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtEmployer2Address_Wife.Location = New System.Drawing.Point(435, 71)
        Me.txtEmployer2Address_Wife.Margin = New System.Windows.Forms.Padding(4)
        Me.txtEmployer2Address_Wife.MaxLength = 33
        Me.txtEmployer2Address_Wife.Name = "txtEmployer2Address_Wife"
        Me.txtEmployer2Address_Wife.Size = New System.Drawing.Size(330, 21)
        Me.txtEmployer2Address_Wife.TabIndex = 13
        '
        'txtEmployer1Name_Wife
        '
        Me.txtEmployer1Name_Wife.Font = New System.Drawing.Font("Courier New", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtEmployer1Name_Wife.Location = New System.Drawing.Point(105, 20)
        Me.txtEmployer1Name_Wife.Margin = New System.Windows.Forms.Padding(4)
        Me.txtEmployer1Name_Wife.MaxLength = 33
        Me.txtEmployer1Name_Wife.Name = "txtEmployer1Name_Wife"
        Me.txtEmployer1Name_Wife.Size = New System.Drawing.Size(257, 21)
        Me.txtEmployer1Name_Wife.TabIndex = 1
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.Location = New System.Drawing.Point(7, 75)
        Me.Label1.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(96, 15)
        Me.Label1.TabIndex = 10
        Me.Label1.Text = "Employer Name"
        '
        'txtEmployer1Address_Wife
        '
        Me.txtEmployer1Address_Wife.Font = New System.Drawing.Font("Courier New", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtEmployer1Address_Wife.Location = New System.Drawing.Point(435, 20)
        Me.txtEmployer1Address_Wife.Margin = New System.Windows.Forms.Padding(4)
        Me.txtEmployer1Address_Wife.MaxLength = 33
        Me.txtEmployer1Address_Wife.Name = "txtEmployer1Address_Wife"
        Me.txtEmployer1Address_Wife.Size = New System.Drawing.Size(330, 21)
        Me.txtEmployer1Address_Wife.TabIndex = 3
        '
        'Label13
        '
        Me.Label13.AutoSize = True
        Me.Label13.Location = New System.Drawing.Point(653, 101)
        Me.Label13.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label13.Name = "Label13"
        Me.Label13.Size = New System.Drawing.Size(24, 15)
        Me.Label13.TabIndex = 18
        Me.Label13.Text = "Zip"
        '
        'Label14
        '
        Me.Label14.AutoSize = True
        Me.Label14.Location = New System.Drawing.Point(7, 24)
        Me.Label14.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label14.Name = "Label14"
        Me.Label14.Size = New System.Drawing.Size(96, 15)
        Me.Label14.TabIndex = 0
        Me.Label14.Text = "Employer Name"
        '
        'Label15
        '
        Me.Label15.AutoSize = True
        Me.Label15.Location = New System.Drawing.Point(382, 75)
        Me.Label15.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label15.Name = "Label15"
        Me.Label15.Size = New System.Drawing.Size(55, 15)
        Me.Label15.TabIndex = 12
        Me.Label15.Text = "Address"
        '
        'Label16
        '
        Me.Label16.AutoSize = True
        Me.Label16.Location = New System.Drawing.Point(653, 50)
        Me.Label16.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label16.Name = "Label16"
        Me.Label16.Size = New System.Drawing.Size(24, 15)
        Me.Label16.TabIndex = 8
        Me.Label16.Text = "Zip"
        '
        'Label17
        '
        Me.Label17.AutoSize = True
        Me.Label17.Location = New System.Drawing.Point(403, 101)
        Me.Label17.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label17.Name = "Label17"
        Me.Label17.Size = New System.Drawing.Size(28, 15)
        Me.Label17.TabIndex = 14
        Me.Label17.Text = "City"
        '
        'Label18
        '
        Me.Label18.AutoSize = True
        Me.Label18.Location = New System.Drawing.Point(382, 24)
        Me.Label18.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label18.Name = "Label18"
        Me.Label18.Size = New System.Drawing.Size(55, 15)
        Me.Label18.TabIndex = 2
        Me.Label18.Text = "Address"
        '
        'Label19
        '
        Me.Label19.AutoSize = True
        Me.Label19.Location = New System.Drawing.Point(569, 101)
        Me.Label19.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label19.Name = "Label19"
        Me.Label19.Size = New System.Drawing.Size(37, 15)
        Me.Label19.TabIndex = 16
        Me.Label19.Text = "State"
        '
        'Label20
        '
        Me.Label20.AutoSize = True
        Me.Label20.Location = New System.Drawing.Point(403, 50)
        Me.Label20.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label20.Name = "Label20"
        Me.Label20.Size = New System.Drawing.Size(28, 15)
        Me.Label20.TabIndex = 4
        Me.Label20.Text = "City"
        '
        'Label21
        '
        Me.Label21.AutoSize = True
        Me.Label21.Location = New System.Drawing.Point(569, 50)
        Me.Label21.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label21.Name = "Label21"
        Me.Label21.Size = New System.Drawing.Size(37, 15)
        Me.Label21.TabIndex = 6
        Me.Label21.Text = "State"
        '
        'PartB
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(96.0!, 96.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Dpi
        Me.AutoScroll = True
        Me.BackColor = System.Drawing.Color.Transparent
        Me.Controls.Add(Me.PartB_PriorPending_EN)
        Me.Controls.Add(Me.PartB_Litigant_EN)
        Me.Controls.Add(Me.PartB_AttachLitigant_EN)
        Me.Controls.Add(Me.PartB_InsType_EN)
        Me.Controls.Add(Me.grpTypeOfIns)
        Me.Controls.Add(Me.txtInsAvailableDesc)
        Me.Controls.Add(Me.chkInsAvailYes)
        Me.Controls.Add(Me.chkInsObtainedYes)
        Me.Controls.Add(Me.chkLitigantFiledNo)
        Me.Controls.Add(Me.chkInsAvailNo)
        Me.Controls.Add(Me.chkInsObtainedNo)
        Me.Controls.Add(Me.lblNotes)
        Me.Controls.Add(Me.lblExplain)
        Me.Controls.Add(Me.Label12)
        Me.Controls.Add(Me.Label10)
        Me.Controls.Add(Me.Label8)
        Me.Controls.Add(Me.Label11)
        Me.Controls.Add(Me.Label9)
        Me.Controls.Add(Me.Label7)
        Me.Controls.Add(Me.lblIsAvailable)
        Me.Controls.Add(Me.lblInsurance)
        Me.Controls.Add(Me.txtNotes)
        Me.Controls.Add(Me.GroupBox1)
        Me.Controls.Add(Me.grpHusbandEmployerInfo)
        Me.Controls.Add(Me.lblPartB)
        Me.Controls.Add(Me.chkLitigantFiledYes)
        Me.Name = "PartB"
        Me.Size = New System.Drawing.Size(780, 823)
        Me.grpHusbandEmployerInfo.ResumeLayout(False)
        Me.grpHusbandEmployerInfo.PerformLayout()
        Me.grpTypeOfIns.ResumeLayout(False)
        Me.grpTypeOfIns.PerformLayout()
        Me.GroupBox1.ResumeLayout(False)
        Me.GroupBox1.PerformLayout()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents txtInsObtainedDesc As System.Windows.Forms.TextBox
    Friend WithEvents txtEmployer2State_Hus As System.Windows.Forms.TextBox
    Friend WithEvents chkDisabilityYes As System.Windows.Forms.CheckBox
    Friend WithEvents txtEmployer2Name_Hus As System.Windows.Forms.TextBox
    Friend WithEvents txtInsAvailableDesc As System.Windows.Forms.TextBox
    Friend WithEvents txtEmployer1City_Hus As System.Windows.Forms.TextBox
    Friend WithEvents txtEmployer1State_Hus As System.Windows.Forms.TextBox
    Friend WithEvents chkLifeYes As System.Windows.Forms.CheckBox
    Friend WithEvents chkPrescriptionDrugYes As System.Windows.Forms.CheckBox
    Friend WithEvents chkDentalYes As System.Windows.Forms.CheckBox
    Friend WithEvents chkMedicalYes As System.Windows.Forms.CheckBox
    Friend WithEvents txtEmployer2City_Hus As System.Windows.Forms.TextBox
    Friend WithEvents lblNotes As System.Windows.Forms.Label
    Friend WithEvents lblExplain As System.Windows.Forms.Label
    Friend WithEvents lblOther As System.Windows.Forms.Label
    Friend WithEvents lblIsAvailable As System.Windows.Forms.Label
    Friend WithEvents lblInsurance As System.Windows.Forms.Label
    Friend WithEvents txtNotes As System.Windows.Forms.TextBox
    Friend WithEvents grpHusbandEmployerInfo As System.Windows.Forms.GroupBox
    Friend WithEvents txtEmployer2Address_Hus As System.Windows.Forms.TextBox
    Friend WithEvents txtEmployer1Name_Hus As System.Windows.Forms.TextBox
    Friend WithEvents lblEmployer2Name As System.Windows.Forms.Label
    Friend WithEvents txtEmployer1Address_Hus As System.Windows.Forms.TextBox
    Friend WithEvents lblEmployer2Zip As System.Windows.Forms.Label
    Friend WithEvents lblEmployer1Name As System.Windows.Forms.Label
    Friend WithEvents lblEmployer2Address As System.Windows.Forms.Label
    Friend WithEvents lblEmployer1Zip As System.Windows.Forms.Label
    Friend WithEvents lblEmployer2City As System.Windows.Forms.Label
    Friend WithEvents lblEmployer1Address As System.Windows.Forms.Label
    Friend WithEvents lblEmployer2State As System.Windows.Forms.Label
    Friend WithEvents lblEmployer1City As System.Windows.Forms.Label
    Friend WithEvents lblEmployer1State As System.Windows.Forms.Label
    Friend WithEvents lblPartB As System.Windows.Forms.Label
    Friend WithEvents chkLitigantFiledYes As System.Windows.Forms.CheckBox
    Friend WithEvents chkInsObtainedYes As System.Windows.Forms.CheckBox
    Friend WithEvents chkInsObtainedNo As System.Windows.Forms.CheckBox
    Friend WithEvents chkInsAvailNo As System.Windows.Forms.CheckBox
    Friend WithEvents chkInsAvailYes As System.Windows.Forms.CheckBox
    Friend WithEvents chkLitigantFiledNo As System.Windows.Forms.CheckBox
    Friend WithEvents grpTypeOfIns As System.Windows.Forms.GroupBox
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents Label6 As System.Windows.Forms.Label
    Friend WithEvents Label5 As System.Windows.Forms.Label
    Friend WithEvents Label4 As System.Windows.Forms.Label
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents chkDisabilityNo As System.Windows.Forms.CheckBox
    Friend WithEvents chkLifeNo As System.Windows.Forms.CheckBox
    Friend WithEvents chkPrescriptionDrugNo As System.Windows.Forms.CheckBox
    Friend WithEvents chkDentalNo As System.Windows.Forms.CheckBox
    Friend WithEvents chkMedicalNo As System.Windows.Forms.CheckBox
    Friend WithEvents Label7 As System.Windows.Forms.Label
    Friend WithEvents Label8 As System.Windows.Forms.Label
    Friend WithEvents Label9 As System.Windows.Forms.Label
    Friend WithEvents Label10 As System.Windows.Forms.Label
    Friend WithEvents Label11 As System.Windows.Forms.Label
    Friend WithEvents Label12 As System.Windows.Forms.Label
    Friend WithEvents mskEmployer2Zipz_Hus As Infragistics.Win.UltraWinMaskedEdit.UltraMaskedEdit
    Friend WithEvents mskEmployer1Zip_Hus As Infragistics.Win.UltraWinMaskedEdit.UltraMaskedEdit
    Friend WithEvents PartB_Emp2_EN As System.Windows.Forms.Button
    Friend WithEvents PartB_Emp1_EN As System.Windows.Forms.Button
    Friend WithEvents PartB_InsType_EN As System.Windows.Forms.Button
    Friend WithEvents PartB_AttachLitigant_EN As System.Windows.Forms.Button
    Friend WithEvents PartB_Litigant_EN As System.Windows.Forms.Button
    Friend WithEvents PartB_PriorPending_EN As System.Windows.Forms.Button
    Friend WithEvents GroupBox1 As System.Windows.Forms.GroupBox
    Friend WithEvents PartB_Emp4_EN As System.Windows.Forms.Button
    Friend WithEvents PartB_Emp3_EN As System.Windows.Forms.Button
    Friend WithEvents mskEmployer2Zip_Wife As Infragistics.Win.UltraWinMaskedEdit.UltraMaskedEdit
    Friend WithEvents mskEmployer1Zip_Wife As Infragistics.Win.UltraWinMaskedEdit.UltraMaskedEdit
    Friend WithEvents txtEmployer2State_Wife As System.Windows.Forms.TextBox
    Friend WithEvents txtEmployer2City_Wife As System.Windows.Forms.TextBox
    Friend WithEvents txtEmployer1State_Wife As System.Windows.Forms.TextBox
    Friend WithEvents txtEmployer2Name_Wife As System.Windows.Forms.TextBox
    Friend WithEvents txtEmployer1City_Wife As System.Windows.Forms.TextBox
    Friend WithEvents txtEmployer2Address_Wife As System.Windows.Forms.TextBox
    Friend WithEvents txtEmployer1Name_Wife As System.Windows.Forms.TextBox
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents txtEmployer1Address_Wife As System.Windows.Forms.TextBox
    Friend WithEvents Label13 As System.Windows.Forms.Label
    Friend WithEvents Label14 As System.Windows.Forms.Label
    Friend WithEvents Label15 As System.Windows.Forms.Label
    Friend WithEvents Label16 As System.Windows.Forms.Label
    Friend WithEvents Label17 As System.Windows.Forms.Label
    Friend WithEvents Label18 As System.Windows.Forms.Label
    Friend WithEvents Label19 As System.Windows.Forms.Label
    Friend WithEvents Label20 As System.Windows.Forms.Label
    Friend WithEvents Label21 As System.Windows.Forms.Label
End Class
End Namespace
