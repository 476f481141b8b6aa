Namespace Controls
<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class ucHusbandInfo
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
        Dim Appearance3 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim Appearance4 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim Appearance2 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim Appearance5 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim Appearance1 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Me.grpWifeEmployer1 = New System.Windows.Forms.GroupBox
        Me.cboLocality = New System.Windows.Forms.ComboBox
        Me.Label22 = New System.Windows.Forms.Label
        Me.txtHusbandCounty = New System.Windows.Forms.TextBox
        Me.Label31 = New System.Windows.Forms.Label
        Me.txtHusbandFax = New System.Windows.Forms.TextBox
        Me.txtHusbandPhone2 = New System.Windows.Forms.TextBox
        Me.txtHusbandCellPhone = New System.Windows.Forms.TextBox
        Me.txtHusbandPhone1 = New System.Windows.Forms.TextBox
        Me.txtHusbandEmail = New System.Windows.Forms.TextBox
        Me.txtHusbandAddress2 = New System.Windows.Forms.TextBox
        Me.Label2 = New System.Windows.Forms.Label
        Me.Label1 = New System.Windows.Forms.Label
        Me.mskHusbandZip = New Infragistics.Win.UltraWinMaskedEdit.UltraMaskedEdit
        Me.txtHusbandState = New System.Windows.Forms.TextBox
        Me.Label3 = New System.Windows.Forms.Label
        Me.Label5 = New System.Windows.Forms.Label
        Me.txtHusbandCity = New System.Windows.Forms.TextBox
        Me.Label4 = New System.Windows.Forms.Label
        Me.lbl60 = New System.Windows.Forms.Label
        Me.txtHusbandAddress1 = New System.Windows.Forms.TextBox
        Me.Label20 = New System.Windows.Forms.Label
        Me.Label17 = New System.Windows.Forms.Label
        Me.Label18 = New System.Windows.Forms.Label
        Me.Label19 = New System.Windows.Forms.Label
        Me.Label36 = New System.Windows.Forms.Label
        Me.Label37 = New System.Windows.Forms.Label
        Me.Label38 = New System.Windows.Forms.Label
        Me.txtHusband_LastName = New System.Windows.Forms.TextBox
        Me.txtHusband_MiddleName = New System.Windows.Forms.TextBox
        Me.txtHusband_FirstName = New System.Windows.Forms.TextBox
        Me.GroupBox1 = New System.Windows.Forms.GroupBox
        Me.mskSSN = New Infragistics.Win.UltraWinMaskedEdit.UltraMaskedEdit
        Me.Label23 = New System.Windows.Forms.Label
        Me.GroupBox2 = New System.Windows.Forms.GroupBox
        Me.Label26 = New System.Windows.Forms.Label
        Me.Label27 = New System.Windows.Forms.Label
        Me.mskBirthZip = New Infragistics.Win.UltraWinMaskedEdit.UltraMaskedEdit
        Me.txtBirthState = New System.Windows.Forms.TextBox
        Me.txtBirthCity = New System.Windows.Forms.TextBox
        Me.txtBirthAdd2 = New System.Windows.Forms.TextBox
        Me.txtBirthAdd1 = New System.Windows.Forms.TextBox
        Me.Label28 = New System.Windows.Forms.Label
        Me.Label29 = New System.Windows.Forms.Label
        Me.Label30 = New System.Windows.Forms.Label
        Me.dtHusbandDob = New System.Windows.Forms.DateTimePicker
        Me.Label24 = New System.Windows.Forms.Label
        Me.grpEmployerInfo = New System.Windows.Forms.GroupBox
        Me.grpEmployer2Info = New System.Windows.Forms.GroupBox
        Me.Label10 = New System.Windows.Forms.Label
        Me.Label11 = New System.Windows.Forms.Label
        Me.mskEmployer2Zip = New Infragistics.Win.UltraWinMaskedEdit.UltraMaskedEdit
        Me.txtEmployer2State = New System.Windows.Forms.TextBox
        Me.txtEmployer2Phone2 = New System.Windows.Forms.TextBox
        Me.txtEmployer2Phone1 = New System.Windows.Forms.TextBox
        Me.txtEmployer2City = New System.Windows.Forms.TextBox
        Me.txtEmployer2Name = New System.Windows.Forms.TextBox
        Me.txtEmployer2Address2 = New System.Windows.Forms.TextBox
        Me.txtEmployer2Address1 = New System.Windows.Forms.TextBox
        Me.Label12 = New System.Windows.Forms.Label
        Me.Label13 = New System.Windows.Forms.Label
        Me.Label14 = New System.Windows.Forms.Label
        Me.Label15 = New System.Windows.Forms.Label
        Me.Label16 = New System.Windows.Forms.Label
        Me.Label21 = New System.Windows.Forms.Label
        Me.grpEmployer1Info = New System.Windows.Forms.GroupBox
        Me.Label7 = New System.Windows.Forms.Label
        Me.Label6 = New System.Windows.Forms.Label
        Me.mskEmployer1Zip = New Infragistics.Win.UltraWinMaskedEdit.UltraMaskedEdit
        Me.txtEmployer1State = New System.Windows.Forms.TextBox
        Me.txtEmployer1Phone2 = New System.Windows.Forms.TextBox
        Me.txtEmployer1Phone1 = New System.Windows.Forms.TextBox
        Me.txtEmployer1City = New System.Windows.Forms.TextBox
        Me.txtEmployer1Name = New System.Windows.Forms.TextBox
        Me.txtEmployer1Address2 = New System.Windows.Forms.TextBox
        Me.txtEmployer1Address1 = New System.Windows.Forms.TextBox
        Me.lblEmployer1Name = New System.Windows.Forms.Label
        Me.lblEmployer1Zip = New System.Windows.Forms.Label
        Me.Label9 = New System.Windows.Forms.Label
        Me.Label8 = New System.Windows.Forms.Label
        Me.lblEmployer1City = New System.Windows.Forms.Label
        Me.lblEmployer1State = New System.Windows.Forms.Label
        Me.Label25 = New System.Windows.Forms.Label
        Me.txtHusbandNotes = New System.Windows.Forms.TextBox
        Me.GroupBox3 = New System.Windows.Forms.GroupBox
        Me.cboInsProvider_ = New System.Windows.Forms.ComboBox
        Me.PetitionerIs = New System.Windows.Forms.Label
        Me.txtCoverageType = New System.Windows.Forms.TextBox
        Me.Label40 = New System.Windows.Forms.Label
        Me.txtPlanAdmin = New System.Windows.Forms.TextBox
        Me.Label35 = New System.Windows.Forms.Label
        Me.Label33 = New System.Windows.Forms.Label
        Me.Label34 = New System.Windows.Forms.Label
        Me.txtIDNum = New System.Windows.Forms.TextBox
        Me.txtAddress = New System.Windows.Forms.TextBox
        Me.txtGrpHealthPlan = New System.Windows.Forms.TextBox
        Me.Label39 = New System.Windows.Forms.Label
        Me.grpWifeEmployer1.SuspendLayout()
        Me.GroupBox1.SuspendLayout()
        Me.GroupBox2.SuspendLayout()
        Me.grpEmployerInfo.SuspendLayout()
        Me.grpEmployer2Info.SuspendLayout()
        Me.grpEmployer1Info.SuspendLayout()
        Me.GroupBox3.SuspendLayout()
        Me.SuspendLayout()
        '
        'grpWifeEmployer1
        '
        Me.grpWifeEmployer1.Controls.Add(Me.cboLocality)
        Me.grpWifeEmployer1.Controls.Add(Me.Label22)
        Me.grpWifeEmployer1.Controls.Add(Me.txtHusbandCounty)
        Me.grpWifeEmployer1.Controls.Add(Me.Label31)
        Me.grpWifeEmployer1.Controls.Add(Me.txtHusbandFax)
        Me.grpWifeEmployer1.Controls.Add(Me.txtHusbandPhone2)
        Me.grpWifeEmployer1.Controls.Add(Me.txtHusbandCellPhone)
        Me.grpWifeEmployer1.Controls.Add(Me.txtHusbandPhone1)
        Me.grpWifeEmployer1.Controls.Add(Me.txtHusbandEmail)
        Me.grpWifeEmployer1.Controls.Add(Me.txtHusbandAddress2)
        Me.grpWifeEmployer1.Controls.Add(Me.Label2)
        Me.grpWifeEmployer1.Controls.Add(Me.Label1)
        Me.grpWifeEmployer1.Controls.Add(Me.mskHusbandZip)
        Me.grpWifeEmployer1.Controls.Add(Me.txtHusbandState)
        Me.grpWifeEmployer1.Controls.Add(Me.Label3)
        Me.grpWifeEmployer1.Controls.Add(Me.Label5)
        Me.grpWifeEmployer1.Controls.Add(Me.txtHusbandCity)
        Me.grpWifeEmployer1.Controls.Add(Me.Label4)
        Me.grpWifeEmployer1.Controls.Add(Me.lbl60)
        Me.grpWifeEmployer1.Controls.Add(Me.txtHusbandAddress1)
        Me.grpWifeEmployer1.Controls.Add(Me.Label20)
        Me.grpWifeEmployer1.Controls.Add(Me.Label17)
        Me.grpWifeEmployer1.Controls.Add(Me.Label18)
        Me.grpWifeEmployer1.Controls.Add(Me.Label19)
        Me.grpWifeEmployer1.Controls.Add(Me.Label36)
        Me.grpWifeEmployer1.Controls.Add(Me.Label37)
        Me.grpWifeEmployer1.Controls.Add(Me.Label38)
        Me.grpWifeEmployer1.Controls.Add(Me.txtHusband_LastName)
        Me.grpWifeEmployer1.Controls.Add(Me.txtHusband_MiddleName)
        Me.grpWifeEmployer1.Controls.Add(Me.txtHusband_FirstName)
        Me.grpWifeEmployer1.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.grpWifeEmployer1.Location = New System.Drawing.Point(0, 0)
        Me.grpWifeEmployer1.Name = "grpWifeEmployer1"
        Me.grpWifeEmployer1.Size = New System.Drawing.Size(777, 253)
        Me.grpWifeEmployer1.TabIndex = 0
        Me.grpWifeEmployer1.TabStop = False
        '
        'cboLocality
        '
        Me.cboLocality.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cboLocality.Font = New System.Drawing.Font("Courier New", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cboLocality.FormattingEnabled = True
        Me.cboLocality.Location = New System.Drawing.Point(115, 134)
        Me.cboLocality.Name = "cboLocality"
        Me.cboLocality.Size = New System.Drawing.Size(120, 23)
        Me.cboLocality.TabIndex = 17
        '
        'Label22
        '
        Me.Label22.AutoSize = True
        Me.Label22.Location = New System.Drawing.Point(56, 137)
        Me.Label22.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label22.Name = "Label22"
        Me.Label22.Size = New System.Drawing.Size(51, 15)
        Me.Label22.TabIndex = 16
        Me.Label22.Text = "Locality"
        '
        'txtHusbandCounty
        '
        Me.txtHusbandCounty.Font = New System.Drawing.Font("Courier New", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtHusbandCounty.Location = New System.Drawing.Point(296, 134)
        Me.txtHusbandCounty.Margin = New System.Windows.Forms.Padding(4)
        Me.txtHusbandCounty.MaxLength = 33
        Me.txtHusbandCounty.Name = "txtHusbandCounty"
        Me.txtHusbandCounty.Size = New System.Drawing.Size(171, 21)
        Me.txtHusbandCounty.TabIndex = 19
        '
        'Label31
        '
        Me.Label31.AutoSize = True
        Me.Label31.Location = New System.Drawing.Point(242, 137)
        Me.Label31.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label31.Name = "Label31"
        Me.Label31.Size = New System.Drawing.Size(46, 15)
        Me.Label31.TabIndex = 18
        Me.Label31.Text = "County"
        '
        'txtHusbandFax
        '
        Me.txtHusbandFax.Font = New System.Drawing.Font("Courier New", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtHusbandFax.Location = New System.Drawing.Point(427, 194)
        Me.txtHusbandFax.Margin = New System.Windows.Forms.Padding(4)
        Me.txtHusbandFax.Name = "txtHusbandFax"
        Me.txtHusbandFax.Size = New System.Drawing.Size(140, 21)
        Me.txtHusbandFax.TabIndex = 27
        '
        'txtHusbandPhone2
        '
        Me.txtHusbandPhone2.Font = New System.Drawing.Font("Courier New", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtHusbandPhone2.Location = New System.Drawing.Point(427, 164)
        Me.txtHusbandPhone2.Margin = New System.Windows.Forms.Padding(4)
        Me.txtHusbandPhone2.Name = "txtHusbandPhone2"
        Me.txtHusbandPhone2.Size = New System.Drawing.Size(140, 21)
        Me.txtHusbandPhone2.TabIndex = 23
        '
        'txtHusbandCellPhone
        '
        Me.txtHusbandCellPhone.Font = New System.Drawing.Font("Courier New", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtHusbandCellPhone.Location = New System.Drawing.Point(115, 194)
        Me.txtHusbandCellPhone.Margin = New System.Windows.Forms.Padding(4)
        Me.txtHusbandCellPhone.Name = "txtHusbandCellPhone"
        Me.txtHusbandCellPhone.Size = New System.Drawing.Size(140, 21)
        Me.txtHusbandCellPhone.TabIndex = 25
        '
        'txtHusbandPhone1
        '
        Me.txtHusbandPhone1.Font = New System.Drawing.Font("Courier New", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtHusbandPhone1.Location = New System.Drawing.Point(115, 164)
        Me.txtHusbandPhone1.Margin = New System.Windows.Forms.Padding(4)
        Me.txtHusbandPhone1.Name = "txtHusbandPhone1"
        Me.txtHusbandPhone1.Size = New System.Drawing.Size(140, 21)
        Me.txtHusbandPhone1.TabIndex = 21
        '
        'txtHusbandEmail
        '
        Me.txtHusbandEmail.Font = New System.Drawing.Font("Courier New", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtHusbandEmail.Location = New System.Drawing.Point(115, 224)
        Me.txtHusbandEmail.Margin = New System.Windows.Forms.Padding(4)
        Me.txtHusbandEmail.MaxLength = 33
        Me.txtHusbandEmail.Name = "txtHusbandEmail"
        Me.txtHusbandEmail.Size = New System.Drawing.Size(257, 21)
        Me.txtHusbandEmail.TabIndex = 29
        '
        'txtHusbandAddress2
        '
        Me.txtHusbandAddress2.Font = New System.Drawing.Font("Courier New", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtHusbandAddress2.Location = New System.Drawing.Point(115, 76)
        Me.txtHusbandAddress2.Margin = New System.Windows.Forms.Padding(4)
        Me.txtHusbandAddress2.MaxLength = 33
        Me.txtHusbandAddress2.Name = "txtHusbandAddress2"
        Me.txtHusbandAddress2.Size = New System.Drawing.Size(257, 21)
        Me.txtHusbandAddress2.TabIndex = 9
        '
        'Label2
        '
        Me.Label2.AutoSize = True
        Me.Label2.Location = New System.Drawing.Point(69, 227)
        Me.Label2.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(38, 15)
        Me.Label2.TabIndex = 28
        Me.Label2.Text = "Email"
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.Location = New System.Drawing.Point(45, 79)
        Me.Label1.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(62, 15)
        Me.Label1.TabIndex = 8
        Me.Label1.Text = "Address2"
        '
        'mskHusbandZip
        '
        Appearance3.FontData.BoldAsString = "False"
        Me.mskHusbandZip.Appearance = Appearance3
        Me.mskHusbandZip.DataMode = CType(0, Infragistics.Win.UltraWinMaskedEdit.MaskMode)
        Me.mskHusbandZip.EditAs = CType(1, Infragistics.Win.UltraWinMaskedEdit.EditAsType)
        Me.mskHusbandZip.InputMask = "99999-9999"
        Me.mskHusbandZip.Location = New System.Drawing.Point(545, 106)
        Me.mskHusbandZip.Name = "mskHusbandZip"
        Me.mskHusbandZip.PromptChar = Global.Microsoft.VisualBasic.ChrW(32)
        Me.mskHusbandZip.Size = New System.Drawing.Size(87, 21)
        Me.mskHusbandZip.TabIndex = 15
        Me.mskHusbandZip.TabNavigation = CType(0, Infragistics.Win.UltraWinMaskedEdit.MaskedEditTabNavigation)
        Me.mskHusbandZip.Text = "-"
        '
        'txtHusbandState
        '
        Me.txtHusbandState.CharacterCasing = System.Windows.Forms.CharacterCasing.Upper
        Me.txtHusbandState.Font = New System.Drawing.Font("Courier New", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtHusbandState.Location = New System.Drawing.Point(427, 106)
        Me.txtHusbandState.Margin = New System.Windows.Forms.Padding(4)
        Me.txtHusbandState.MaxLength = 2
        Me.txtHusbandState.Name = "txtHusbandState"
        Me.txtHusbandState.Size = New System.Drawing.Size(40, 21)
        Me.txtHusbandState.TabIndex = 13
        '
        'Label3
        '
        Me.Label3.AutoSize = True
        Me.Label3.Location = New System.Drawing.Point(373, 167)
        Me.Label3.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(50, 15)
        Me.Label3.TabIndex = 22
        Me.Label3.Text = "Phone2"
        '
        'Label5
        '
        Me.Label5.AutoSize = True
        Me.Label5.Location = New System.Drawing.Point(396, 194)
        Me.Label5.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label5.Name = "Label5"
        Me.Label5.Size = New System.Drawing.Size(27, 15)
        Me.Label5.TabIndex = 26
        Me.Label5.Text = "Fax"
        '
        'txtHusbandCity
        '
        Me.txtHusbandCity.Font = New System.Drawing.Font("Courier New", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtHusbandCity.Location = New System.Drawing.Point(115, 106)
        Me.txtHusbandCity.Margin = New System.Windows.Forms.Padding(4)
        Me.txtHusbandCity.Name = "txtHusbandCity"
        Me.txtHusbandCity.Size = New System.Drawing.Size(257, 21)
        Me.txtHusbandCity.TabIndex = 11
        '
        'Label4
        '
        Me.Label4.AutoSize = True
        Me.Label4.Location = New System.Drawing.Point(40, 194)
        Me.Label4.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(67, 15)
        Me.Label4.TabIndex = 24
        Me.Label4.Text = "Cell Phone"
        '
        'lbl60
        '
        Me.lbl60.AutoSize = True
        Me.lbl60.Location = New System.Drawing.Point(57, 167)
        Me.lbl60.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.lbl60.Name = "lbl60"
        Me.lbl60.Size = New System.Drawing.Size(50, 15)
        Me.lbl60.TabIndex = 20
        Me.lbl60.Text = "Phone1"
        '
        'txtHusbandAddress1
        '
        Me.txtHusbandAddress1.Font = New System.Drawing.Font("Courier New", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtHusbandAddress1.Location = New System.Drawing.Point(115, 46)
        Me.txtHusbandAddress1.Margin = New System.Windows.Forms.Padding(4)
        Me.txtHusbandAddress1.MaxLength = 33
        Me.txtHusbandAddress1.Name = "txtHusbandAddress1"
        Me.txtHusbandAddress1.Size = New System.Drawing.Size(257, 21)
        Me.txtHusbandAddress1.TabIndex = 7
        '
        'Label20
        '
        Me.Label20.AutoSize = True
        Me.Label20.Location = New System.Drawing.Point(517, 109)
        Me.Label20.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label20.Name = "Label20"
        Me.Label20.Size = New System.Drawing.Size(24, 15)
        Me.Label20.TabIndex = 14
        Me.Label20.Text = "Zip"
        '
        'Label17
        '
        Me.Label17.AutoSize = True
        Me.Label17.Location = New System.Drawing.Point(45, 49)
        Me.Label17.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label17.Name = "Label17"
        Me.Label17.Size = New System.Drawing.Size(62, 15)
        Me.Label17.TabIndex = 6
        Me.Label17.Text = "Address1"
        '
        'Label18
        '
        Me.Label18.AutoSize = True
        Me.Label18.Location = New System.Drawing.Point(79, 109)
        Me.Label18.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label18.Name = "Label18"
        Me.Label18.Size = New System.Drawing.Size(28, 15)
        Me.Label18.TabIndex = 10
        Me.Label18.Text = "City"
        '
        'Label19
        '
        Me.Label19.AutoSize = True
        Me.Label19.Location = New System.Drawing.Point(386, 109)
        Me.Label19.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label19.Name = "Label19"
        Me.Label19.Size = New System.Drawing.Size(37, 15)
        Me.Label19.TabIndex = 12
        Me.Label19.Text = "State"
        '
        'Label36
        '
        Me.Label36.AutoSize = True
        Me.Label36.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label36.Location = New System.Drawing.Point(509, 19)
        Me.Label36.Name = "Label36"
        Me.Label36.Size = New System.Drawing.Size(32, 15)
        Me.Label36.TabIndex = 4
        Me.Label36.Text = "Last"
        '
        'Label37
        '
        Me.Label37.AutoSize = True
        Me.Label37.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label37.Location = New System.Drawing.Point(379, 19)
        Me.Label37.Name = "Label37"
        Me.Label37.Size = New System.Drawing.Size(44, 15)
        Me.Label37.TabIndex = 2
        Me.Label37.Text = "Middle"
        '
        'Label38
        '
        Me.Label38.AutoSize = True
        Me.Label38.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label38.Location = New System.Drawing.Point(39, 19)
        Me.Label38.Name = "Label38"
        Me.Label38.Size = New System.Drawing.Size(68, 15)
        Me.Label38.TabIndex = 0
        Me.Label38.Text = "First Name"
        '
        'txtHusband_LastName
        '
        Me.txtHusband_LastName.Font = New System.Drawing.Font("Courier New", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtHusband_LastName.Location = New System.Drawing.Point(545, 16)
        Me.txtHusband_LastName.Margin = New System.Windows.Forms.Padding(4)
        Me.txtHusband_LastName.MaxLength = 33
        Me.txtHusband_LastName.Name = "txtHusband_LastName"
        Me.txtHusband_LastName.Size = New System.Drawing.Size(140, 21)
        Me.txtHusband_LastName.TabIndex = 5
        '
        'txtHusband_MiddleName
        '
        Me.txtHusband_MiddleName.Font = New System.Drawing.Font("Courier New", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtHusband_MiddleName.Location = New System.Drawing.Point(427, 16)
        Me.txtHusband_MiddleName.Margin = New System.Windows.Forms.Padding(4)
        Me.txtHusband_MiddleName.MaxLength = 33
        Me.txtHusband_MiddleName.Name = "txtHusband_MiddleName"
        Me.txtHusband_MiddleName.Size = New System.Drawing.Size(76, 21)
        Me.txtHusband_MiddleName.TabIndex = 3
        '
        'txtHusband_FirstName
        '
        Me.txtHusband_FirstName.Font = New System.Drawing.Font("Courier New", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtHusband_FirstName.Location = New System.Drawing.Point(115, 16)
        Me.txtHusband_FirstName.Margin = New System.Windows.Forms.Padding(4)
        Me.txtHusband_FirstName.MaxLength = 33
        Me.txtHusband_FirstName.Name = "txtHusband_FirstName"
        Me.txtHusband_FirstName.Size = New System.Drawing.Size(257, 21)
        Me.txtHusband_FirstName.TabIndex = 1
        '
        'GroupBox1
        '
        Me.GroupBox1.Controls.Add(Me.mskSSN)
        Me.GroupBox1.Controls.Add(Me.Label23)
        Me.GroupBox1.Controls.Add(Me.GroupBox2)
        Me.GroupBox1.Controls.Add(Me.dtHusbandDob)
        Me.GroupBox1.Controls.Add(Me.Label24)
        Me.GroupBox1.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.GroupBox1.Location = New System.Drawing.Point(0, 259)
        Me.GroupBox1.Name = "GroupBox1"
        Me.GroupBox1.Size = New System.Drawing.Size(777, 185)
        Me.GroupBox1.TabIndex = 1
        Me.GroupBox1.TabStop = False
        '
        'mskSSN
        '
        Appearance4.FontData.BoldAsString = "False"
        Me.mskSSN.Appearance = Appearance4
        Me.mskSSN.DataMode = CType(0, Infragistics.Win.UltraWinMaskedEdit.MaskMode)
        Me.mskSSN.EditAs = CType(1, Infragistics.Win.UltraWinMaskedEdit.EditAsType)
        Me.mskSSN.InputMask = "999-99-9999"
        Me.mskSSN.Location = New System.Drawing.Point(112, 44)
        Me.mskSSN.Name = "mskSSN"
        Me.mskSSN.PromptChar = Global.Microsoft.VisualBasic.ChrW(32)
        Me.mskSSN.Size = New System.Drawing.Size(97, 21)
        Me.mskSSN.TabIndex = 2
        Me.mskSSN.TabNavigation = CType(0, Infragistics.Win.UltraWinMaskedEdit.MaskedEditTabNavigation)
        Me.mskSSN.Text = "-"
        '
        'Label23
        '
        Me.Label23.AutoSize = True
        Me.Label23.Location = New System.Drawing.Point(76, 47)
        Me.Label23.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label23.Name = "Label23"
        Me.Label23.Size = New System.Drawing.Size(31, 15)
        Me.Label23.TabIndex = 25
        Me.Label23.Text = "SSN"
        '
        'GroupBox2
        '
        Me.GroupBox2.Controls.Add(Me.Label26)
        Me.GroupBox2.Controls.Add(Me.Label27)
        Me.GroupBox2.Controls.Add(Me.mskBirthZip)
        Me.GroupBox2.Controls.Add(Me.txtBirthState)
        Me.GroupBox2.Controls.Add(Me.txtBirthCity)
        Me.GroupBox2.Controls.Add(Me.txtBirthAdd2)
        Me.GroupBox2.Controls.Add(Me.txtBirthAdd1)
        Me.GroupBox2.Controls.Add(Me.Label28)
        Me.GroupBox2.Controls.Add(Me.Label29)
        Me.GroupBox2.Controls.Add(Me.Label30)
        Me.GroupBox2.Location = New System.Drawing.Point(12, 71)
        Me.GroupBox2.Name = "GroupBox2"
        Me.GroupBox2.Size = New System.Drawing.Size(759, 107)
        Me.GroupBox2.TabIndex = 3
        Me.GroupBox2.TabStop = False
        Me.GroupBox2.Text = "Birth Place"
        '
        'Label26
        '
        Me.Label26.AutoSize = True
        Me.Label26.Location = New System.Drawing.Point(36, 55)
        Me.Label26.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label26.Name = "Label26"
        Me.Label26.Size = New System.Drawing.Size(62, 15)
        Me.Label26.TabIndex = 14
        Me.Label26.Text = "Address2"
        '
        'Label27
        '
        Me.Label27.AutoSize = True
        Me.Label27.Location = New System.Drawing.Point(35, 24)
        Me.Label27.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label27.Name = "Label27"
        Me.Label27.Size = New System.Drawing.Size(62, 15)
        Me.Label27.TabIndex = 12
        Me.Label27.Text = "Address1"
        '
        'mskBirthZip
        '
        Appearance2.FontData.BoldAsString = "False"
        Me.mskBirthZip.Appearance = Appearance2
        Me.mskBirthZip.DataMode = CType(0, Infragistics.Win.UltraWinMaskedEdit.MaskMode)
        Me.mskBirthZip.EditAs = CType(1, Infragistics.Win.UltraWinMaskedEdit.EditAsType)
        Me.mskBirthZip.InputMask = "99999-9999"
        Me.mskBirthZip.Location = New System.Drawing.Point(529, 79)
        Me.mskBirthZip.Name = "mskBirthZip"
        Me.mskBirthZip.PromptChar = Global.Microsoft.VisualBasic.ChrW(32)
        Me.mskBirthZip.Size = New System.Drawing.Size(87, 21)
        Me.mskBirthZip.TabIndex = 21
        Me.mskBirthZip.TabNavigation = CType(0, Infragistics.Win.UltraWinMaskedEdit.MaskedEditTabNavigation)
        Me.mskBirthZip.Text = "-"
        '
        'txtBirthState
        '
        Me.txtBirthState.CharacterCasing = System.Windows.Forms.CharacterCasing.Upper
        Me.txtBirthState.Font = New System.Drawing.Font("Courier New", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtBirthState.Location = New System.Drawing.Point(411, 79)
        Me.txtBirthState.Margin = New System.Windows.Forms.Padding(4)
        Me.txtBirthState.MaxLength = 2
        Me.txtBirthState.Name = "txtBirthState"
        Me.txtBirthState.Size = New System.Drawing.Size(40, 21)
        Me.txtBirthState.TabIndex = 19
        '
        'txtBirthCity
        '
        Me.txtBirthCity.Font = New System.Drawing.Font("Courier New", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtBirthCity.Location = New System.Drawing.Point(99, 80)
        Me.txtBirthCity.Margin = New System.Windows.Forms.Padding(4)
        Me.txtBirthCity.Name = "txtBirthCity"
        Me.txtBirthCity.Size = New System.Drawing.Size(257, 21)
        Me.txtBirthCity.TabIndex = 17
        '
        'txtBirthAdd2
        '
        Me.txtBirthAdd2.Font = New System.Drawing.Font("Courier New", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtBirthAdd2.Location = New System.Drawing.Point(99, 52)
        Me.txtBirthAdd2.Margin = New System.Windows.Forms.Padding(4)
        Me.txtBirthAdd2.Name = "txtBirthAdd2"
        Me.txtBirthAdd2.Size = New System.Drawing.Size(257, 21)
        Me.txtBirthAdd2.TabIndex = 15
        '
        'txtBirthAdd1
        '
        Me.txtBirthAdd1.Font = New System.Drawing.Font("Courier New", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtBirthAdd1.Location = New System.Drawing.Point(99, 21)
        Me.txtBirthAdd1.Margin = New System.Windows.Forms.Padding(4)
        Me.txtBirthAdd1.Name = "txtBirthAdd1"
        Me.txtBirthAdd1.Size = New System.Drawing.Size(257, 21)
        Me.txtBirthAdd1.TabIndex = 13
        '
        'Label28
        '
        Me.Label28.AutoSize = True
        Me.Label28.Location = New System.Drawing.Point(501, 82)
        Me.Label28.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label28.Name = "Label28"
        Me.Label28.Size = New System.Drawing.Size(24, 15)
        Me.Label28.TabIndex = 20
        Me.Label28.Text = "Zip"
        '
        'Label29
        '
        Me.Label29.AutoSize = True
        Me.Label29.Location = New System.Drawing.Point(69, 83)
        Me.Label29.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label29.Name = "Label29"
        Me.Label29.Size = New System.Drawing.Size(28, 15)
        Me.Label29.TabIndex = 16
        Me.Label29.Text = "City"
        '
        'Label30
        '
        Me.Label30.AutoSize = True
        Me.Label30.Location = New System.Drawing.Point(370, 83)
        Me.Label30.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label30.Name = "Label30"
        Me.Label30.Size = New System.Drawing.Size(37, 15)
        Me.Label30.TabIndex = 18
        Me.Label30.Text = "State"
        '
        'dtHusbandDob
        '
        Me.dtHusbandDob.Font = New System.Drawing.Font("Courier New", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.dtHusbandDob.Format = System.Windows.Forms.DateTimePickerFormat.[Short]
        Me.dtHusbandDob.Location = New System.Drawing.Point(112, 17)
        Me.dtHusbandDob.Name = "dtHusbandDob"
        Me.dtHusbandDob.ShowCheckBox = True
        Me.dtHusbandDob.Size = New System.Drawing.Size(113, 21)
        Me.dtHusbandDob.TabIndex = 1
        '
        'Label24
        '
        Me.Label24.AutoSize = True
        Me.Label24.Location = New System.Drawing.Point(28, 20)
        Me.Label24.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label24.Name = "Label24"
        Me.Label24.Size = New System.Drawing.Size(79, 15)
        Me.Label24.TabIndex = 0
        Me.Label24.Text = "Date Of Birth"
        '
        'grpEmployerInfo
        '
        Me.grpEmployerInfo.Controls.Add(Me.grpEmployer2Info)
        Me.grpEmployerInfo.Controls.Add(Me.grpEmployer1Info)
        Me.grpEmployerInfo.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.grpEmployerInfo.Location = New System.Drawing.Point(0, 595)
        Me.grpEmployerInfo.Name = "grpEmployerInfo"
        Me.grpEmployerInfo.Size = New System.Drawing.Size(777, 369)
        Me.grpEmployerInfo.TabIndex = 3
        Me.grpEmployerInfo.TabStop = False
        Me.grpEmployerInfo.Text = "Employment"
        '
        'grpEmployer2Info
        '
        Me.grpEmployer2Info.Controls.Add(Me.Label10)
        Me.grpEmployer2Info.Controls.Add(Me.Label11)
        Me.grpEmployer2Info.Controls.Add(Me.mskEmployer2Zip)
        Me.grpEmployer2Info.Controls.Add(Me.txtEmployer2State)
        Me.grpEmployer2Info.Controls.Add(Me.txtEmployer2Phone2)
        Me.grpEmployer2Info.Controls.Add(Me.txtEmployer2Phone1)
        Me.grpEmployer2Info.Controls.Add(Me.txtEmployer2City)
        Me.grpEmployer2Info.Controls.Add(Me.txtEmployer2Name)
        Me.grpEmployer2Info.Controls.Add(Me.txtEmployer2Address2)
        Me.grpEmployer2Info.Controls.Add(Me.txtEmployer2Address1)
        Me.grpEmployer2Info.Controls.Add(Me.Label12)
        Me.grpEmployer2Info.Controls.Add(Me.Label13)
        Me.grpEmployer2Info.Controls.Add(Me.Label14)
        Me.grpEmployer2Info.Controls.Add(Me.Label15)
        Me.grpEmployer2Info.Controls.Add(Me.Label16)
        Me.grpEmployer2Info.Controls.Add(Me.Label21)
        Me.grpEmployer2Info.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.grpEmployer2Info.Location = New System.Drawing.Point(12, 192)
        Me.grpEmployer2Info.Name = "grpEmployer2Info"
        Me.grpEmployer2Info.Size = New System.Drawing.Size(759, 169)
        Me.grpEmployer2Info.TabIndex = 1
        Me.grpEmployer2Info.TabStop = False
        Me.grpEmployer2Info.Text = "Employer2"
        '
        'Label10
        '
        Me.Label10.AutoSize = True
        Me.Label10.Location = New System.Drawing.Point(39, 86)
        Me.Label10.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label10.Name = "Label10"
        Me.Label10.Size = New System.Drawing.Size(62, 15)
        Me.Label10.TabIndex = 4
        Me.Label10.Text = "Address2"
        '
        'Label11
        '
        Me.Label11.AutoSize = True
        Me.Label11.Location = New System.Drawing.Point(38, 55)
        Me.Label11.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label11.Name = "Label11"
        Me.Label11.Size = New System.Drawing.Size(62, 15)
        Me.Label11.TabIndex = 2
        Me.Label11.Text = "Address1"
        '
        'mskEmployer2Zip
        '
        Appearance5.FontData.BoldAsString = "False"
        Me.mskEmployer2Zip.Appearance = Appearance5
        Me.mskEmployer2Zip.DataMode = CType(0, Infragistics.Win.UltraWinMaskedEdit.MaskMode)
        Me.mskEmployer2Zip.EditAs = CType(1, Infragistics.Win.UltraWinMaskedEdit.EditAsType)
        Me.mskEmployer2Zip.InputMask = "99999-9999"
        Me.mskEmployer2Zip.Location = New System.Drawing.Point(532, 111)
        Me.mskEmployer2Zip.Name = "mskEmployer2Zip"
        Me.mskEmployer2Zip.PromptChar = Global.Microsoft.VisualBasic.ChrW(32)
        Me.mskEmployer2Zip.Size = New System.Drawing.Size(87, 21)
        Me.mskEmployer2Zip.TabIndex = 11
        Me.mskEmployer2Zip.TabNavigation = CType(0, Infragistics.Win.UltraWinMaskedEdit.MaskedEditTabNavigation)
        Me.mskEmployer2Zip.Text = "-"
        '
        'txtEmployer2State
        '
        Me.txtEmployer2State.CharacterCasing = System.Windows.Forms.CharacterCasing.Upper
        Me.txtEmployer2State.Font = New System.Drawing.Font("Courier New", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtEmployer2State.Location = New System.Drawing.Point(414, 111)
        Me.txtEmployer2State.Margin = New System.Windows.Forms.Padding(4)
        Me.txtEmployer2State.MaxLength = 2
        Me.txtEmployer2State.Name = "txtEmployer2State"
        Me.txtEmployer2State.Size = New System.Drawing.Size(40, 21)
        Me.txtEmployer2State.TabIndex = 9
        '
        'txtEmployer2Phone2
        '
        Me.txtEmployer2Phone2.Font = New System.Drawing.Font("Courier New", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtEmployer2Phone2.Location = New System.Drawing.Point(414, 141)
        Me.txtEmployer2Phone2.Margin = New System.Windows.Forms.Padding(4)
        Me.txtEmployer2Phone2.Name = "txtEmployer2Phone2"
        Me.txtEmployer2Phone2.Size = New System.Drawing.Size(140, 21)
        Me.txtEmployer2Phone2.TabIndex = 15
        '
        'txtEmployer2Phone1
        '
        Me.txtEmployer2Phone1.Font = New System.Drawing.Font("Courier New", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtEmployer2Phone1.Location = New System.Drawing.Point(102, 141)
        Me.txtEmployer2Phone1.Margin = New System.Windows.Forms.Padding(4)
        Me.txtEmployer2Phone1.Name = "txtEmployer2Phone1"
        Me.txtEmployer2Phone1.Size = New System.Drawing.Size(140, 21)
        Me.txtEmployer2Phone1.TabIndex = 13
        '
        'txtEmployer2City
        '
        Me.txtEmployer2City.Font = New System.Drawing.Font("Courier New", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtEmployer2City.Location = New System.Drawing.Point(102, 111)
        Me.txtEmployer2City.Margin = New System.Windows.Forms.Padding(4)
        Me.txtEmployer2City.Name = "txtEmployer2City"
        Me.txtEmployer2City.Size = New System.Drawing.Size(257, 21)
        Me.txtEmployer2City.TabIndex = 7
        '
        'txtEmployer2Name
        '
        Me.txtEmployer2Name.Font = New System.Drawing.Font("Courier New", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtEmployer2Name.Location = New System.Drawing.Point(102, 21)
        Me.txtEmployer2Name.Margin = New System.Windows.Forms.Padding(4)
        Me.txtEmployer2Name.Name = "txtEmployer2Name"
        Me.txtEmployer2Name.Size = New System.Drawing.Size(257, 21)
        Me.txtEmployer2Name.TabIndex = 1
        '
        'txtEmployer2Address2
        '
        Me.txtEmployer2Address2.Font = New System.Drawing.Font("Courier New", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtEmployer2Address2.Location = New System.Drawing.Point(102, 83)
        Me.txtEmployer2Address2.Margin = New System.Windows.Forms.Padding(4)
        Me.txtEmployer2Address2.Name = "txtEmployer2Address2"
        Me.txtEmployer2Address2.Size = New System.Drawing.Size(257, 21)
        Me.txtEmployer2Address2.TabIndex = 5
        '
        'txtEmployer2Address1
        '
        Me.txtEmployer2Address1.Font = New System.Drawing.Font("Courier New", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtEmployer2Address1.Location = New System.Drawing.Point(102, 52)
        Me.txtEmployer2Address1.Margin = New System.Windows.Forms.Padding(4)
        Me.txtEmployer2Address1.Name = "txtEmployer2Address1"
        Me.txtEmployer2Address1.Size = New System.Drawing.Size(257, 21)
        Me.txtEmployer2Address1.TabIndex = 3
        '
        'Label12
        '
        Me.Label12.AutoSize = True
        Me.Label12.Location = New System.Drawing.Point(4, 24)
        Me.Label12.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label12.Name = "Label12"
        Me.Label12.Size = New System.Drawing.Size(96, 15)
        Me.Label12.TabIndex = 0
        Me.Label12.Text = "Employer Name"
        '
        'Label13
        '
        Me.Label13.AutoSize = True
        Me.Label13.Location = New System.Drawing.Point(504, 114)
        Me.Label13.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label13.Name = "Label13"
        Me.Label13.Size = New System.Drawing.Size(24, 15)
        Me.Label13.TabIndex = 10
        Me.Label13.Text = "Zip"
        '
        'Label14
        '
        Me.Label14.AutoSize = True
        Me.Label14.Location = New System.Drawing.Point(356, 144)
        Me.Label14.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label14.Name = "Label14"
        Me.Label14.Size = New System.Drawing.Size(50, 15)
        Me.Label14.TabIndex = 14
        Me.Label14.Text = "Phone2"
        '
        'Label15
        '
        Me.Label15.AutoSize = True
        Me.Label15.Location = New System.Drawing.Point(50, 144)
        Me.Label15.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label15.Name = "Label15"
        Me.Label15.Size = New System.Drawing.Size(50, 15)
        Me.Label15.TabIndex = 12
        Me.Label15.Text = "Phone1"
        '
        'Label16
        '
        Me.Label16.AutoSize = True
        Me.Label16.Location = New System.Drawing.Point(72, 114)
        Me.Label16.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label16.Name = "Label16"
        Me.Label16.Size = New System.Drawing.Size(28, 15)
        Me.Label16.TabIndex = 6
        Me.Label16.Text = "City"
        '
        'Label21
        '
        Me.Label21.AutoSize = True
        Me.Label21.Location = New System.Drawing.Point(373, 114)
        Me.Label21.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label21.Name = "Label21"
        Me.Label21.Size = New System.Drawing.Size(37, 15)
        Me.Label21.TabIndex = 8
        Me.Label21.Text = "State"
        '
        'grpEmployer1Info
        '
        Me.grpEmployer1Info.Controls.Add(Me.Label7)
        Me.grpEmployer1Info.Controls.Add(Me.Label6)
        Me.grpEmployer1Info.Controls.Add(Me.mskEmployer1Zip)
        Me.grpEmployer1Info.Controls.Add(Me.txtEmployer1State)
        Me.grpEmployer1Info.Controls.Add(Me.txtEmployer1Phone2)
        Me.grpEmployer1Info.Controls.Add(Me.txtEmployer1Phone1)
        Me.grpEmployer1Info.Controls.Add(Me.txtEmployer1City)
        Me.grpEmployer1Info.Controls.Add(Me.txtEmployer1Name)
        Me.grpEmployer1Info.Controls.Add(Me.txtEmployer1Address2)
        Me.grpEmployer1Info.Controls.Add(Me.txtEmployer1Address1)
        Me.grpEmployer1Info.Controls.Add(Me.lblEmployer1Name)
        Me.grpEmployer1Info.Controls.Add(Me.lblEmployer1Zip)
        Me.grpEmployer1Info.Controls.Add(Me.Label9)
        Me.grpEmployer1Info.Controls.Add(Me.Label8)
        Me.grpEmployer1Info.Controls.Add(Me.lblEmployer1City)
        Me.grpEmployer1Info.Controls.Add(Me.lblEmployer1State)
        Me.grpEmployer1Info.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.grpEmployer1Info.Location = New System.Drawing.Point(12, 17)
        Me.grpEmployer1Info.Name = "grpEmployer1Info"
        Me.grpEmployer1Info.Size = New System.Drawing.Size(759, 169)
        Me.grpEmployer1Info.TabIndex = 0
        Me.grpEmployer1Info.TabStop = False
        Me.grpEmployer1Info.Text = "Employer1"
        '
        'Label7
        '
        Me.Label7.AutoSize = True
        Me.Label7.Location = New System.Drawing.Point(37, 86)
        Me.Label7.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label7.Name = "Label7"
        Me.Label7.Size = New System.Drawing.Size(62, 15)
        Me.Label7.TabIndex = 4
        Me.Label7.Text = "Address2"
        '
        'Label6
        '
        Me.Label6.AutoSize = True
        Me.Label6.Location = New System.Drawing.Point(36, 55)
        Me.Label6.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label6.Name = "Label6"
        Me.Label6.Size = New System.Drawing.Size(62, 15)
        Me.Label6.TabIndex = 2
        Me.Label6.Text = "Address1"
        '
        'mskEmployer1Zip
        '
        Appearance1.FontData.BoldAsString = "False"
        Me.mskEmployer1Zip.Appearance = Appearance1
        Me.mskEmployer1Zip.DataMode = CType(0, Infragistics.Win.UltraWinMaskedEdit.MaskMode)
        Me.mskEmployer1Zip.EditAs = CType(1, Infragistics.Win.UltraWinMaskedEdit.EditAsType)
        Me.mskEmployer1Zip.InputMask = "99999-9999"
        Me.mskEmployer1Zip.Location = New System.Drawing.Point(530, 110)
        Me.mskEmployer1Zip.Name = "mskEmployer1Zip"
        Me.mskEmployer1Zip.PromptChar = Global.Microsoft.VisualBasic.ChrW(32)
        Me.mskEmployer1Zip.Size = New System.Drawing.Size(87, 21)
        Me.mskEmployer1Zip.TabIndex = 11
        Me.mskEmployer1Zip.TabNavigation = CType(0, Infragistics.Win.UltraWinMaskedEdit.MaskedEditTabNavigation)
        Me.mskEmployer1Zip.Text = "-"
        '
        'txtEmployer1State
        '
        Me.txtEmployer1State.CharacterCasing = System.Windows.Forms.CharacterCasing.Upper
        Me.txtEmployer1State.Font = New System.Drawing.Font("Courier New", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtEmployer1State.Location = New System.Drawing.Point(412, 110)
        Me.txtEmployer1State.Margin = New System.Windows.Forms.Padding(4)
        Me.txtEmployer1State.MaxLength = 2
        Me.txtEmployer1State.Name = "txtEmployer1State"
        Me.txtEmployer1State.Size = New System.Drawing.Size(40, 21)
        Me.txtEmployer1State.TabIndex = 9
        '
        'txtEmployer1Phone2
        '
        Me.txtEmployer1Phone2.Font = New System.Drawing.Font("Courier New", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtEmployer1Phone2.Location = New System.Drawing.Point(412, 142)
        Me.txtEmployer1Phone2.Margin = New System.Windows.Forms.Padding(4)
        Me.txtEmployer1Phone2.Name = "txtEmployer1Phone2"
        Me.txtEmployer1Phone2.Size = New System.Drawing.Size(140, 21)
        Me.txtEmployer1Phone2.TabIndex = 15
        '
        'txtEmployer1Phone1
        '
        Me.txtEmployer1Phone1.Font = New System.Drawing.Font("Courier New", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtEmployer1Phone1.Location = New System.Drawing.Point(100, 141)
        Me.txtEmployer1Phone1.Margin = New System.Windows.Forms.Padding(4)
        Me.txtEmployer1Phone1.Name = "txtEmployer1Phone1"
        Me.txtEmployer1Phone1.Size = New System.Drawing.Size(140, 21)
        Me.txtEmployer1Phone1.TabIndex = 13
        '
        'txtEmployer1City
        '
        Me.txtEmployer1City.Font = New System.Drawing.Font("Courier New", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtEmployer1City.Location = New System.Drawing.Point(100, 111)
        Me.txtEmployer1City.Margin = New System.Windows.Forms.Padding(4)
        Me.txtEmployer1City.Name = "txtEmployer1City"
        Me.txtEmployer1City.Size = New System.Drawing.Size(257, 21)
        Me.txtEmployer1City.TabIndex = 7
        '
        'txtEmployer1Name
        '
        Me.txtEmployer1Name.Font = New System.Drawing.Font("Courier New", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtEmployer1Name.Location = New System.Drawing.Point(100, 21)
        Me.txtEmployer1Name.Margin = New System.Windows.Forms.Padding(4)
        Me.txtEmployer1Name.Name = "txtEmployer1Name"
        Me.txtEmployer1Name.Size = New System.Drawing.Size(257, 21)
        Me.txtEmployer1Name.TabIndex = 1
        '
        'txtEmployer1Address2
        '
        Me.txtEmployer1Address2.Font = New System.Drawing.Font("Courier New", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtEmployer1Address2.Location = New System.Drawing.Point(100, 83)
        Me.txtEmployer1Address2.Margin = New System.Windows.Forms.Padding(4)
        Me.txtEmployer1Address2.Name = "txtEmployer1Address2"
        Me.txtEmployer1Address2.Size = New System.Drawing.Size(257, 21)
        Me.txtEmployer1Address2.TabIndex = 5
        '
        'txtEmployer1Address1
        '
        Me.txtEmployer1Address1.Font = New System.Drawing.Font("Courier New", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtEmployer1Address1.Location = New System.Drawing.Point(100, 52)
        Me.txtEmployer1Address1.Margin = New System.Windows.Forms.Padding(4)
        Me.txtEmployer1Address1.Name = "txtEmployer1Address1"
        Me.txtEmployer1Address1.Size = New System.Drawing.Size(257, 21)
        Me.txtEmployer1Address1.TabIndex = 3
        '
        'lblEmployer1Name
        '
        Me.lblEmployer1Name.AutoSize = True
        Me.lblEmployer1Name.Location = New System.Drawing.Point(2, 24)
        Me.lblEmployer1Name.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.lblEmployer1Name.Name = "lblEmployer1Name"
        Me.lblEmployer1Name.Size = New System.Drawing.Size(96, 15)
        Me.lblEmployer1Name.TabIndex = 0
        Me.lblEmployer1Name.Text = "Employer Name"
        '
        'lblEmployer1Zip
        '
        Me.lblEmployer1Zip.AutoSize = True
        Me.lblEmployer1Zip.Location = New System.Drawing.Point(502, 113)
        Me.lblEmployer1Zip.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.lblEmployer1Zip.Name = "lblEmployer1Zip"
        Me.lblEmployer1Zip.Size = New System.Drawing.Size(24, 15)
        Me.lblEmployer1Zip.TabIndex = 10
        Me.lblEmployer1Zip.Text = "Zip"
        '
        'Label9
        '
        Me.Label9.AutoSize = True
        Me.Label9.Location = New System.Drawing.Point(358, 145)
        Me.Label9.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label9.Name = "Label9"
        Me.Label9.Size = New System.Drawing.Size(50, 15)
        Me.Label9.TabIndex = 14
        Me.Label9.Text = "Phone2"
        '
        'Label8
        '
        Me.Label8.AutoSize = True
        Me.Label8.Location = New System.Drawing.Point(48, 144)
        Me.Label8.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label8.Name = "Label8"
        Me.Label8.Size = New System.Drawing.Size(50, 15)
        Me.Label8.TabIndex = 12
        Me.Label8.Text = "Phone1"
        '
        'lblEmployer1City
        '
        Me.lblEmployer1City.AutoSize = True
        Me.lblEmployer1City.Location = New System.Drawing.Point(70, 114)
        Me.lblEmployer1City.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.lblEmployer1City.Name = "lblEmployer1City"
        Me.lblEmployer1City.Size = New System.Drawing.Size(28, 15)
        Me.lblEmployer1City.TabIndex = 6
        Me.lblEmployer1City.Text = "City"
        '
        'lblEmployer1State
        '
        Me.lblEmployer1State.AutoSize = True
        Me.lblEmployer1State.Location = New System.Drawing.Point(371, 114)
        Me.lblEmployer1State.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.lblEmployer1State.Name = "lblEmployer1State"
        Me.lblEmployer1State.Size = New System.Drawing.Size(37, 15)
        Me.lblEmployer1State.TabIndex = 8
        Me.lblEmployer1State.Text = "State"
        '
        'Label25
        '
        Me.Label25.AutoSize = True
        Me.Label25.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label25.Location = New System.Drawing.Point(8, 966)
        Me.Label25.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label25.Name = "Label25"
        Me.Label25.Size = New System.Drawing.Size(279, 15)
        Me.Label25.TabIndex = 4
        Me.Label25.Text = "Notes (for internal use only - will not be printed) :"
        Me.Label25.TextAlign = System.Drawing.ContentAlignment.TopCenter
        '
        'txtHusbandNotes
        '
        Me.txtHusbandNotes.Font = New System.Drawing.Font("Courier New", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtHusbandNotes.Location = New System.Drawing.Point(11, 984)
        Me.txtHusbandNotes.Multiline = True
        Me.txtHusbandNotes.Name = "txtHusbandNotes"
        Me.txtHusbandNotes.ScrollBars = System.Windows.Forms.ScrollBars.Vertical
        Me.txtHusbandNotes.Size = New System.Drawing.Size(761, 78)
        Me.txtHusbandNotes.TabIndex = 5
        '
        'GroupBox3
        '
        Me.GroupBox3.Controls.Add(Me.cboInsProvider_)
        Me.GroupBox3.Controls.Add(Me.PetitionerIs)
        Me.GroupBox3.Controls.Add(Me.txtCoverageType)
        Me.GroupBox3.Controls.Add(Me.Label40)
        Me.GroupBox3.Controls.Add(Me.txtPlanAdmin)
        Me.GroupBox3.Controls.Add(Me.Label35)
        Me.GroupBox3.Controls.Add(Me.Label33)
        Me.GroupBox3.Controls.Add(Me.Label34)
        Me.GroupBox3.Controls.Add(Me.txtIDNum)
        Me.GroupBox3.Controls.Add(Me.txtAddress)
        Me.GroupBox3.Controls.Add(Me.txtGrpHealthPlan)
        Me.GroupBox3.Controls.Add(Me.Label39)
        Me.GroupBox3.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.GroupBox3.Location = New System.Drawing.Point(0, 450)
        Me.GroupBox3.Name = "GroupBox3"
        Me.GroupBox3.Size = New System.Drawing.Size(777, 139)
        Me.GroupBox3.TabIndex = 2
        Me.GroupBox3.TabStop = False
        Me.GroupBox3.Text = "Group Insurance Coverage"
        '
        'cboInsProvider_
        '
        Me.cboInsProvider_.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cboInsProvider_.Font = New System.Drawing.Font("Courier New", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cboInsProvider_.FormattingEnabled = True
        Me.cboInsProvider_.Location = New System.Drawing.Point(411, 107)
        Me.cboInsProvider_.Name = "cboInsProvider_"
        Me.cboInsProvider_.Size = New System.Drawing.Size(191, 23)
        Me.cboInsProvider_.TabIndex = 27
        '
        'PetitionerIs
        '
        Me.PetitionerIs.AutoSize = True
        Me.PetitionerIs.Location = New System.Drawing.Point(14, 111)
        Me.PetitionerIs.Name = "PetitionerIs"
        Me.PetitionerIs.Size = New System.Drawing.Size(391, 13)
        Me.PetitionerIs.TabIndex = 26
        Me.PetitionerIs.Text = "Insurance coverage for unemancipated children, if any, provided by"
        '
        'txtCoverageType
        '
        Me.txtCoverageType.Font = New System.Drawing.Font("Courier New", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtCoverageType.Location = New System.Drawing.Point(625, 79)
        Me.txtCoverageType.Margin = New System.Windows.Forms.Padding(4)
        Me.txtCoverageType.Name = "txtCoverageType"
        Me.txtCoverageType.Size = New System.Drawing.Size(143, 21)
        Me.txtCoverageType.TabIndex = 21
        '
        'Label40
        '
        Me.Label40.AutoSize = True
        Me.Label40.Location = New System.Drawing.Point(509, 83)
        Me.Label40.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label40.Name = "Label40"
        Me.Label40.Size = New System.Drawing.Size(108, 13)
        Me.Label40.TabIndex = 20
        Me.Label40.Text = "Type of Coverage"
        '
        'txtPlanAdmin
        '
        Me.txtPlanAdmin.Font = New System.Drawing.Font("Courier New", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtPlanAdmin.Location = New System.Drawing.Point(350, 79)
        Me.txtPlanAdmin.Margin = New System.Windows.Forms.Padding(4)
        Me.txtPlanAdmin.Name = "txtPlanAdmin"
        Me.txtPlanAdmin.Size = New System.Drawing.Size(143, 21)
        Me.txtPlanAdmin.TabIndex = 19
        '
        'Label35
        '
        Me.Label35.AutoSize = True
        Me.Label35.Location = New System.Drawing.Point(233, 83)
        Me.Label35.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label35.Name = "Label35"
        Me.Label35.Size = New System.Drawing.Size(109, 13)
        Me.Label35.TabIndex = 18
        Me.Label35.Text = "Plan Administrator"
        '
        'Label33
        '
        Me.Label33.AutoSize = True
        Me.Label33.Location = New System.Drawing.Point(55, 54)
        Me.Label33.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label33.Name = "Label33"
        Me.Label33.Size = New System.Drawing.Size(52, 13)
        Me.Label33.TabIndex = 14
        Me.Label33.Text = "Address"
        '
        'Label34
        '
        Me.Label34.AutoSize = True
        Me.Label34.Location = New System.Drawing.Point(10, 25)
        Me.Label34.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label34.Name = "Label34"
        Me.Label34.Size = New System.Drawing.Size(97, 13)
        Me.Label34.TabIndex = 12
        Me.Label34.Text = "Grp Health Plan"
        '
        'txtIDNum
        '
        Me.txtIDNum.Font = New System.Drawing.Font("Courier New", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtIDNum.Location = New System.Drawing.Point(112, 79)
        Me.txtIDNum.Margin = New System.Windows.Forms.Padding(4)
        Me.txtIDNum.Name = "txtIDNum"
        Me.txtIDNum.Size = New System.Drawing.Size(113, 21)
        Me.txtIDNum.TabIndex = 17
        '
        'txtAddress
        '
        Me.txtAddress.Font = New System.Drawing.Font("Courier New", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtAddress.Location = New System.Drawing.Point(112, 50)
        Me.txtAddress.Margin = New System.Windows.Forms.Padding(4)
        Me.txtAddress.Name = "txtAddress"
        Me.txtAddress.Size = New System.Drawing.Size(257, 21)
        Me.txtAddress.TabIndex = 15
        '
        'txtGrpHealthPlan
        '
        Me.txtGrpHealthPlan.Font = New System.Drawing.Font("Courier New", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtGrpHealthPlan.Location = New System.Drawing.Point(112, 21)
        Me.txtGrpHealthPlan.Margin = New System.Windows.Forms.Padding(4)
        Me.txtGrpHealthPlan.Name = "txtGrpHealthPlan"
        Me.txtGrpHealthPlan.Size = New System.Drawing.Size(257, 21)
        Me.txtGrpHealthPlan.TabIndex = 13
        '
        'Label39
        '
        Me.Label39.AutoSize = True
        Me.Label39.Location = New System.Drawing.Point(75, 83)
        Me.Label39.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label39.Name = "Label39"
        Me.Label39.Size = New System.Drawing.Size(32, 13)
        Me.Label39.TabIndex = 16
        Me.Label39.Text = "ID #"
        '
        'ucHusbandInfo
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(96.0!, 96.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Dpi
        Me.AutoScroll = True
        Me.BackColor = System.Drawing.Color.Transparent
        Me.Controls.Add(Me.GroupBox3)
        Me.Controls.Add(Me.Label25)
        Me.Controls.Add(Me.txtHusbandNotes)
        Me.Controls.Add(Me.grpEmployerInfo)
        Me.Controls.Add(Me.GroupBox1)
        Me.Controls.Add(Me.grpWifeEmployer1)
        Me.Name = "ucHusbandInfo"
        Me.Size = New System.Drawing.Size(780, 1070)
        Me.grpWifeEmployer1.ResumeLayout(False)
        Me.grpWifeEmployer1.PerformLayout()
        Me.GroupBox1.ResumeLayout(False)
        Me.GroupBox1.PerformLayout()
        Me.GroupBox2.ResumeLayout(False)
        Me.GroupBox2.PerformLayout()
        Me.grpEmployerInfo.ResumeLayout(False)
        Me.grpEmployer2Info.ResumeLayout(False)
        Me.grpEmployer2Info.PerformLayout()
        Me.grpEmployer1Info.ResumeLayout(False)
        Me.grpEmployer1Info.PerformLayout()
        Me.GroupBox3.ResumeLayout(False)
        Me.GroupBox3.PerformLayout()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents grpWifeEmployer1 As System.Windows.Forms.GroupBox
    Friend WithEvents txtHusbandEmail As System.Windows.Forms.TextBox
    Friend WithEvents txtHusbandAddress2 As System.Windows.Forms.TextBox
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents mskHusbandZip As Infragistics.Win.UltraWinMaskedEdit.UltraMaskedEdit
    Friend WithEvents txtHusbandState As System.Windows.Forms.TextBox
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents Label5 As System.Windows.Forms.Label
    Friend WithEvents txtHusbandCity As System.Windows.Forms.TextBox
    Friend WithEvents Label4 As System.Windows.Forms.Label
    Friend WithEvents lbl60 As System.Windows.Forms.Label
    Friend WithEvents txtHusbandAddress1 As System.Windows.Forms.TextBox
    Friend WithEvents Label20 As System.Windows.Forms.Label
    Friend WithEvents Label17 As System.Windows.Forms.Label
    Friend WithEvents Label18 As System.Windows.Forms.Label
    Friend WithEvents Label19 As System.Windows.Forms.Label
    Friend WithEvents Label36 As System.Windows.Forms.Label
    Friend WithEvents Label37 As System.Windows.Forms.Label
    Friend WithEvents Label38 As System.Windows.Forms.Label
    Friend WithEvents txtHusband_LastName As System.Windows.Forms.TextBox
    Friend WithEvents txtHusband_MiddleName As System.Windows.Forms.TextBox
    Friend WithEvents txtHusband_FirstName As System.Windows.Forms.TextBox
    Friend WithEvents GroupBox1 As System.Windows.Forms.GroupBox
    Friend WithEvents dtHusbandDob As System.Windows.Forms.DateTimePicker
    Friend WithEvents Label24 As System.Windows.Forms.Label
    Friend WithEvents grpEmployerInfo As System.Windows.Forms.GroupBox
    Friend WithEvents grpEmployer2Info As System.Windows.Forms.GroupBox
    Friend WithEvents Label10 As System.Windows.Forms.Label
    Friend WithEvents Label11 As System.Windows.Forms.Label
    Friend WithEvents mskEmployer2Zip As Infragistics.Win.UltraWinMaskedEdit.UltraMaskedEdit
    Friend WithEvents txtEmployer2State As System.Windows.Forms.TextBox
    Friend WithEvents txtEmployer2Phone2 As System.Windows.Forms.TextBox
    Friend WithEvents txtEmployer2Phone1 As System.Windows.Forms.TextBox
    Friend WithEvents txtEmployer2City As System.Windows.Forms.TextBox
    Friend WithEvents txtEmployer2Name As System.Windows.Forms.TextBox
    Friend WithEvents txtEmployer2Address2 As System.Windows.Forms.TextBox
    Friend WithEvents txtEmployer2Address1 As System.Windows.Forms.TextBox
    Friend WithEvents Label12 As System.Windows.Forms.Label
    Friend WithEvents Label13 As System.Windows.Forms.Label
    Friend WithEvents Label14 As System.Windows.Forms.Label
    Friend WithEvents Label15 As System.Windows.Forms.Label
    Friend WithEvents Label16 As System.Windows.Forms.Label
    Friend WithEvents Label21 As System.Windows.Forms.Label
    Friend WithEvents grpEmployer1Info As System.Windows.Forms.GroupBox
    Friend WithEvents Label7 As System.Windows.Forms.Label
    Friend WithEvents Label6 As System.Windows.Forms.Label
    Friend WithEvents mskEmployer1Zip As Infragistics.Win.UltraWinMaskedEdit.UltraMaskedEdit
    Friend WithEvents txtEmployer1State As System.Windows.Forms.TextBox
    Friend WithEvents txtEmployer1Phone2 As System.Windows.Forms.TextBox
    Friend WithEvents txtEmployer1Phone1 As System.Windows.Forms.TextBox
    Friend WithEvents txtEmployer1City As System.Windows.Forms.TextBox
    Friend WithEvents txtEmployer1Name As System.Windows.Forms.TextBox
    Friend WithEvents txtEmployer1Address2 As System.Windows.Forms.TextBox
    Friend WithEvents txtEmployer1Address1 As System.Windows.Forms.TextBox
    Friend WithEvents lblEmployer1Name As System.Windows.Forms.Label
    Friend WithEvents lblEmployer1Zip As System.Windows.Forms.Label
    Friend WithEvents Label9 As System.Windows.Forms.Label
    Friend WithEvents Label8 As System.Windows.Forms.Label
    Friend WithEvents lblEmployer1City As System.Windows.Forms.Label
    Friend WithEvents lblEmployer1State As System.Windows.Forms.Label
    Friend WithEvents Label25 As System.Windows.Forms.Label
    Friend WithEvents txtHusbandNotes As System.Windows.Forms.TextBox
    Friend WithEvents txtHusbandFax As System.Windows.Forms.TextBox
    Friend WithEvents txtHusbandPhone2 As System.Windows.Forms.TextBox
    Friend WithEvents txtHusbandCellPhone As System.Windows.Forms.TextBox
    Friend WithEvents txtHusbandPhone1 As System.Windows.Forms.TextBox
    Friend WithEvents GroupBox2 As System.Windows.Forms.GroupBox
    Friend WithEvents Label26 As System.Windows.Forms.Label
    Friend WithEvents Label27 As System.Windows.Forms.Label
    Friend WithEvents mskBirthZip As Infragistics.Win.UltraWinMaskedEdit.UltraMaskedEdit
    Friend WithEvents txtBirthState As System.Windows.Forms.TextBox
    Friend WithEvents txtBirthCity As System.Windows.Forms.TextBox
    Friend WithEvents txtBirthAdd2 As System.Windows.Forms.TextBox
    Friend WithEvents txtBirthAdd1 As System.Windows.Forms.TextBox
    Friend WithEvents Label28 As System.Windows.Forms.Label
    Friend WithEvents Label29 As System.Windows.Forms.Label
    Friend WithEvents Label30 As System.Windows.Forms.Label
    Friend WithEvents mskSSN As Infragistics.Win.UltraWinMaskedEdit.UltraMaskedEdit
    Friend WithEvents Label23 As System.Windows.Forms.Label
    Friend WithEvents txtHusbandCounty As System.Windows.Forms.TextBox
    Friend WithEvents Label31 As System.Windows.Forms.Label
    Friend WithEvents cboLocality As System.Windows.Forms.ComboBox
    Friend WithEvents Label22 As System.Windows.Forms.Label
    Friend WithEvents GroupBox3 As System.Windows.Forms.GroupBox
    Friend WithEvents txtCoverageType As System.Windows.Forms.TextBox
    Friend WithEvents Label40 As System.Windows.Forms.Label
    Friend WithEvents txtPlanAdmin As System.Windows.Forms.TextBox
    Friend WithEvents Label35 As System.Windows.Forms.Label
    Friend WithEvents Label33 As System.Windows.Forms.Label
    Friend WithEvents Label34 As System.Windows.Forms.Label
    Friend WithEvents txtIDNum As System.Windows.Forms.TextBox
    Friend WithEvents txtAddress As System.Windows.Forms.TextBox
    Friend WithEvents txtGrpHealthPlan As System.Windows.Forms.TextBox
    Friend WithEvents Label39 As System.Windows.Forms.Label
    Friend WithEvents cboInsProvider_ As System.Windows.Forms.ComboBox
    Friend WithEvents PetitionerIs As System.Windows.Forms.Label

End Class
End Namespace
