Namespace Forms
<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmOtherDetails
  Inherits System.Windows.Forms.Form

  'Form overrides dispose to clean up the component list.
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
    Me.grpWifeEmployer1 = New System.Windows.Forms.GroupBox()
    Me.Panel3 = New System.Windows.Forms.Panel()
    Me.optMale = New System.Windows.Forms.RadioButton()
    Me.optFemale = New System.Windows.Forms.RadioButton()
    Me.Label6 = New System.Windows.Forms.Label()
    Me.cboLocality = New System.Windows.Forms.ComboBox()
    Me.Label32 = New System.Windows.Forms.Label()
    Me.txtWifeCounty = New System.Windows.Forms.TextBox()
    Me.Label31 = New System.Windows.Forms.Label()
    Me.txtWifeFax = New System.Windows.Forms.TextBox()
    Me.txtWifePhone2 = New System.Windows.Forms.TextBox()
    Me.txtWifeCellPhone = New System.Windows.Forms.TextBox()
    Me.txtWifePhone1 = New System.Windows.Forms.TextBox()
    Me.txtWifeEmail = New System.Windows.Forms.TextBox()
    Me.txtWifeAddress2 = New System.Windows.Forms.TextBox()
    Me.Label2 = New System.Windows.Forms.Label()
    Me.Label1 = New System.Windows.Forms.Label()
    Me.mskWifeZip = New Infragistics.Win.UltraWinMaskedEdit.UltraMaskedEdit()
    Me.txtWifeState = New System.Windows.Forms.TextBox()
    Me.Label3 = New System.Windows.Forms.Label()
    Me.Label5 = New System.Windows.Forms.Label()
    Me.txtWifeCity = New System.Windows.Forms.TextBox()
    Me.Label4 = New System.Windows.Forms.Label()
    Me.lbl60 = New System.Windows.Forms.Label()
    Me.txtWifeAddress1 = New System.Windows.Forms.TextBox()
    Me.Label20 = New System.Windows.Forms.Label()
    Me.Label17 = New System.Windows.Forms.Label()
    Me.Label18 = New System.Windows.Forms.Label()
    Me.Label19 = New System.Windows.Forms.Label()
    Me.Label36 = New System.Windows.Forms.Label()
    Me.Label37 = New System.Windows.Forms.Label()
    Me.Label38 = New System.Windows.Forms.Label()
    Me.txtWife_LastName = New System.Windows.Forms.TextBox()
    Me.txtWife_MiddleName = New System.Windows.Forms.TextBox()
    Me.txtWife_FirstName = New System.Windows.Forms.TextBox()
    Me.btnOk = New System.Windows.Forms.Button()
    Me.txtRelationship = New System.Windows.Forms.TextBox()
    Me.Label7 = New System.Windows.Forms.Label()
    Me.grpWifeEmployer1.SuspendLayout()
    Me.Panel3.SuspendLayout()
    Me.SuspendLayout()
    '
    'grpWifeEmployer1
    '
    Me.grpWifeEmployer1.Controls.Add(Me.txtRelationship)
    Me.grpWifeEmployer1.Controls.Add(Me.Label7)
    Me.grpWifeEmployer1.Controls.Add(Me.Panel3)
    Me.grpWifeEmployer1.Controls.Add(Me.Label6)
    Me.grpWifeEmployer1.Controls.Add(Me.cboLocality)
    Me.grpWifeEmployer1.Controls.Add(Me.Label32)
    Me.grpWifeEmployer1.Controls.Add(Me.txtWifeCounty)
    Me.grpWifeEmployer1.Controls.Add(Me.Label31)
    Me.grpWifeEmployer1.Controls.Add(Me.txtWifeFax)
    Me.grpWifeEmployer1.Controls.Add(Me.txtWifePhone2)
    Me.grpWifeEmployer1.Controls.Add(Me.txtWifeCellPhone)
    Me.grpWifeEmployer1.Controls.Add(Me.txtWifePhone1)
    Me.grpWifeEmployer1.Controls.Add(Me.txtWifeEmail)
    Me.grpWifeEmployer1.Controls.Add(Me.txtWifeAddress2)
    Me.grpWifeEmployer1.Controls.Add(Me.Label2)
    Me.grpWifeEmployer1.Controls.Add(Me.Label1)
    Me.grpWifeEmployer1.Controls.Add(Me.mskWifeZip)
    Me.grpWifeEmployer1.Controls.Add(Me.txtWifeState)
    Me.grpWifeEmployer1.Controls.Add(Me.Label3)
    Me.grpWifeEmployer1.Controls.Add(Me.Label5)
    Me.grpWifeEmployer1.Controls.Add(Me.txtWifeCity)
    Me.grpWifeEmployer1.Controls.Add(Me.Label4)
    Me.grpWifeEmployer1.Controls.Add(Me.lbl60)
    Me.grpWifeEmployer1.Controls.Add(Me.txtWifeAddress1)
    Me.grpWifeEmployer1.Controls.Add(Me.Label20)
    Me.grpWifeEmployer1.Controls.Add(Me.Label17)
    Me.grpWifeEmployer1.Controls.Add(Me.Label18)
    Me.grpWifeEmployer1.Controls.Add(Me.Label19)
    Me.grpWifeEmployer1.Controls.Add(Me.Label36)
    Me.grpWifeEmployer1.Controls.Add(Me.Label37)
    Me.grpWifeEmployer1.Controls.Add(Me.Label38)
    Me.grpWifeEmployer1.Controls.Add(Me.txtWife_LastName)
    Me.grpWifeEmployer1.Controls.Add(Me.txtWife_MiddleName)
    Me.grpWifeEmployer1.Controls.Add(Me.txtWife_FirstName)
    Me.grpWifeEmployer1.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
    Me.grpWifeEmployer1.Location = New System.Drawing.Point(3, 1)
    Me.grpWifeEmployer1.Name = "grpWifeEmployer1"
    Me.grpWifeEmployer1.Size = New System.Drawing.Size(657, 313)
    Me.grpWifeEmployer1.TabIndex = 0
    Me.grpWifeEmployer1.TabStop = False
    '
    'Panel3
    '
    Me.Panel3.Controls.Add(Me.optMale)
    Me.Panel3.Controls.Add(Me.optFemale)
    Me.Panel3.Location = New System.Drawing.Point(80, 44)
    Me.Panel3.Name = "Panel3"
    Me.Panel3.Size = New System.Drawing.Size(140, 26)
    Me.Panel3.TabIndex = 7
    '
    'optMale
    '
    Me.optMale.AutoSize = True
    Me.optMale.Location = New System.Drawing.Point(3, 3)
    Me.optMale.Margin = New System.Windows.Forms.Padding(4)
    Me.optMale.Name = "optMale"
    Me.optMale.Size = New System.Drawing.Size(52, 19)
    Me.optMale.TabIndex = 0
    Me.optMale.Text = "Male"
    Me.optMale.UseVisualStyleBackColor = True
    '
    'optFemale
    '
    Me.optFemale.AutoSize = True
    Me.optFemale.Location = New System.Drawing.Point(63, 3)
    Me.optFemale.Margin = New System.Windows.Forms.Padding(4)
    Me.optFemale.Name = "optFemale"
    Me.optFemale.Size = New System.Drawing.Size(66, 19)
    Me.optFemale.TabIndex = 1
    Me.optFemale.Text = "Female"
    Me.optFemale.UseVisualStyleBackColor = True
    '
    'Label6
    '
    Me.Label6.AutoSize = True
    Me.Label6.Location = New System.Drawing.Point(24, 49)
    Me.Label6.Name = "Label6"
    Me.Label6.Size = New System.Drawing.Size(48, 15)
    Me.Label6.TabIndex = 6
    Me.Label6.Text = "Gender"
    '
    'cboLocality
    '
    Me.cboLocality.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
    Me.cboLocality.Font = New System.Drawing.Font("Courier New", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
    Me.cboLocality.FormattingEnabled = True
    Me.cboLocality.Location = New System.Drawing.Point(80, 165)
    Me.cboLocality.Name = "cboLocality"
    Me.cboLocality.Size = New System.Drawing.Size(120, 23)
    Me.cboLocality.TabIndex = 19
    '
    'Label32
    '
    Me.Label32.AutoSize = True
    Me.Label32.Location = New System.Drawing.Point(21, 168)
    Me.Label32.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
    Me.Label32.Name = "Label32"
    Me.Label32.Size = New System.Drawing.Size(51, 15)
    Me.Label32.TabIndex = 18
    Me.Label32.Text = "Locality"
    '
    'txtWifeCounty
    '
    Me.txtWifeCounty.Font = New System.Drawing.Font("Courier New", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
    Me.txtWifeCounty.Location = New System.Drawing.Point(261, 165)
    Me.txtWifeCounty.Margin = New System.Windows.Forms.Padding(4)
    Me.txtWifeCounty.MaxLength = 33
    Me.txtWifeCounty.Name = "txtWifeCounty"
    Me.txtWifeCounty.Size = New System.Drawing.Size(171, 21)
    Me.txtWifeCounty.TabIndex = 21
    '
    'Label31
    '
    Me.Label31.AutoSize = True
    Me.Label31.Location = New System.Drawing.Point(207, 168)
    Me.Label31.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
    Me.Label31.Name = "Label31"
    Me.Label31.Size = New System.Drawing.Size(46, 15)
    Me.Label31.TabIndex = 20
    Me.Label31.Text = "County"
    '
    'txtWifeFax
    '
    Me.txtWifeFax.Font = New System.Drawing.Font("Courier New", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
    Me.txtWifeFax.Location = New System.Drawing.Point(392, 225)
    Me.txtWifeFax.Margin = New System.Windows.Forms.Padding(4)
    Me.txtWifeFax.Name = "txtWifeFax"
    Me.txtWifeFax.Size = New System.Drawing.Size(140, 21)
    Me.txtWifeFax.TabIndex = 29
    '
    'txtWifePhone2
    '
    Me.txtWifePhone2.Font = New System.Drawing.Font("Courier New", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
    Me.txtWifePhone2.Location = New System.Drawing.Point(392, 195)
    Me.txtWifePhone2.Margin = New System.Windows.Forms.Padding(4)
    Me.txtWifePhone2.Name = "txtWifePhone2"
    Me.txtWifePhone2.Size = New System.Drawing.Size(140, 21)
    Me.txtWifePhone2.TabIndex = 25
    '
    'txtWifeCellPhone
    '
    Me.txtWifeCellPhone.Font = New System.Drawing.Font("Courier New", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
    Me.txtWifeCellPhone.Location = New System.Drawing.Point(80, 225)
    Me.txtWifeCellPhone.Margin = New System.Windows.Forms.Padding(4)
    Me.txtWifeCellPhone.Name = "txtWifeCellPhone"
    Me.txtWifeCellPhone.Size = New System.Drawing.Size(140, 21)
    Me.txtWifeCellPhone.TabIndex = 27
    '
    'txtWifePhone1
    '
    Me.txtWifePhone1.Font = New System.Drawing.Font("Courier New", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
    Me.txtWifePhone1.Location = New System.Drawing.Point(80, 195)
    Me.txtWifePhone1.Margin = New System.Windows.Forms.Padding(4)
    Me.txtWifePhone1.Name = "txtWifePhone1"
    Me.txtWifePhone1.Size = New System.Drawing.Size(140, 21)
    Me.txtWifePhone1.TabIndex = 23
    '
    'txtWifeEmail
    '
    Me.txtWifeEmail.Font = New System.Drawing.Font("Courier New", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
    Me.txtWifeEmail.Location = New System.Drawing.Point(80, 255)
    Me.txtWifeEmail.Margin = New System.Windows.Forms.Padding(4)
    Me.txtWifeEmail.MaxLength = 33
    Me.txtWifeEmail.Name = "txtWifeEmail"
    Me.txtWifeEmail.Size = New System.Drawing.Size(257, 21)
    Me.txtWifeEmail.TabIndex = 31
    '
    'txtWifeAddress2
    '
    Me.txtWifeAddress2.Font = New System.Drawing.Font("Courier New", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
    Me.txtWifeAddress2.Location = New System.Drawing.Point(80, 107)
    Me.txtWifeAddress2.Margin = New System.Windows.Forms.Padding(4)
    Me.txtWifeAddress2.MaxLength = 33
    Me.txtWifeAddress2.Name = "txtWifeAddress2"
    Me.txtWifeAddress2.Size = New System.Drawing.Size(257, 21)
    Me.txtWifeAddress2.TabIndex = 11
    '
    'Label2
    '
    Me.Label2.AutoSize = True
    Me.Label2.Location = New System.Drawing.Point(34, 258)
    Me.Label2.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
    Me.Label2.Name = "Label2"
    Me.Label2.Size = New System.Drawing.Size(38, 15)
    Me.Label2.TabIndex = 30
    Me.Label2.Text = "Email"
    '
    'Label1
    '
    Me.Label1.AutoSize = True
    Me.Label1.Location = New System.Drawing.Point(10, 110)
    Me.Label1.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
    Me.Label1.Name = "Label1"
    Me.Label1.Size = New System.Drawing.Size(62, 15)
    Me.Label1.TabIndex = 10
    Me.Label1.Text = "Address2"
    '
    'mskWifeZip
    '
    Appearance1.FontData.BoldAsString = "False"
    Me.mskWifeZip.Appearance = Appearance1
    Me.mskWifeZip.DataMode = Infragistics.Win.UltraWinMaskedEdit.MaskMode.Raw
    Me.mskWifeZip.EditAs = Infragistics.Win.UltraWinMaskedEdit.EditAsType.String
    Me.mskWifeZip.InputMask = "99999-9999"
    Me.mskWifeZip.Location = New System.Drawing.Point(510, 137)
    Me.mskWifeZip.Name = "mskWifeZip"
    Me.mskWifeZip.PromptChar = Global.Microsoft.VisualBasic.ChrW(32)
    Me.mskWifeZip.Size = New System.Drawing.Size(87, 21)
    Me.mskWifeZip.TabIndex = 17
    Me.mskWifeZip.TabNavigation = Infragistics.Win.UltraWinMaskedEdit.MaskedEditTabNavigation.NextControl
    Me.mskWifeZip.Text = "-"
    '
    'txtWifeState
    '
    Me.txtWifeState.CharacterCasing = System.Windows.Forms.CharacterCasing.Upper
    Me.txtWifeState.Font = New System.Drawing.Font("Courier New", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
    Me.txtWifeState.Location = New System.Drawing.Point(392, 137)
    Me.txtWifeState.Margin = New System.Windows.Forms.Padding(4)
    Me.txtWifeState.MaxLength = 2
    Me.txtWifeState.Name = "txtWifeState"
    Me.txtWifeState.Size = New System.Drawing.Size(40, 21)
    Me.txtWifeState.TabIndex = 15
    '
    'Label3
    '
    Me.Label3.AutoSize = True
    Me.Label3.Location = New System.Drawing.Point(338, 198)
    Me.Label3.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
    Me.Label3.Name = "Label3"
    Me.Label3.Size = New System.Drawing.Size(50, 15)
    Me.Label3.TabIndex = 24
    Me.Label3.Text = "Phone2"
    '
    'Label5
    '
    Me.Label5.AutoSize = True
    Me.Label5.Location = New System.Drawing.Point(361, 225)
    Me.Label5.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
    Me.Label5.Name = "Label5"
    Me.Label5.Size = New System.Drawing.Size(27, 15)
    Me.Label5.TabIndex = 28
    Me.Label5.Text = "Fax"
    '
    'txtWifeCity
    '
    Me.txtWifeCity.Font = New System.Drawing.Font("Courier New", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
    Me.txtWifeCity.Location = New System.Drawing.Point(80, 137)
    Me.txtWifeCity.Margin = New System.Windows.Forms.Padding(4)
    Me.txtWifeCity.Name = "txtWifeCity"
    Me.txtWifeCity.Size = New System.Drawing.Size(257, 21)
    Me.txtWifeCity.TabIndex = 13
    '
    'Label4
    '
    Me.Label4.AutoSize = True
    Me.Label4.Location = New System.Drawing.Point(5, 225)
    Me.Label4.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
    Me.Label4.Name = "Label4"
    Me.Label4.Size = New System.Drawing.Size(67, 15)
    Me.Label4.TabIndex = 26
    Me.Label4.Text = "Cell Phone"
    '
    'lbl60
    '
    Me.lbl60.AutoSize = True
    Me.lbl60.Location = New System.Drawing.Point(22, 198)
    Me.lbl60.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
    Me.lbl60.Name = "lbl60"
    Me.lbl60.Size = New System.Drawing.Size(50, 15)
    Me.lbl60.TabIndex = 22
    Me.lbl60.Text = "Phone1"
    '
    'txtWifeAddress1
    '
    Me.txtWifeAddress1.Font = New System.Drawing.Font("Courier New", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
    Me.txtWifeAddress1.Location = New System.Drawing.Point(80, 77)
    Me.txtWifeAddress1.Margin = New System.Windows.Forms.Padding(4)
    Me.txtWifeAddress1.MaxLength = 33
    Me.txtWifeAddress1.Name = "txtWifeAddress1"
    Me.txtWifeAddress1.Size = New System.Drawing.Size(257, 21)
    Me.txtWifeAddress1.TabIndex = 9
    '
    'Label20
    '
    Me.Label20.AutoSize = True
    Me.Label20.Location = New System.Drawing.Point(482, 140)
    Me.Label20.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
    Me.Label20.Name = "Label20"
    Me.Label20.Size = New System.Drawing.Size(24, 15)
    Me.Label20.TabIndex = 16
    Me.Label20.Text = "Zip"
    '
    'Label17
    '
    Me.Label17.AutoSize = True
    Me.Label17.Location = New System.Drawing.Point(10, 80)
    Me.Label17.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
    Me.Label17.Name = "Label17"
    Me.Label17.Size = New System.Drawing.Size(62, 15)
    Me.Label17.TabIndex = 8
    Me.Label17.Text = "Address1"
    '
    'Label18
    '
    Me.Label18.AutoSize = True
    Me.Label18.Location = New System.Drawing.Point(44, 140)
    Me.Label18.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
    Me.Label18.Name = "Label18"
    Me.Label18.Size = New System.Drawing.Size(28, 15)
    Me.Label18.TabIndex = 12
    Me.Label18.Text = "City"
    '
    'Label19
    '
    Me.Label19.AutoSize = True
    Me.Label19.Location = New System.Drawing.Point(351, 140)
    Me.Label19.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
    Me.Label19.Name = "Label19"
    Me.Label19.Size = New System.Drawing.Size(37, 15)
    Me.Label19.TabIndex = 14
    Me.Label19.Text = "State"
    '
    'Label36
    '
    Me.Label36.AutoSize = True
    Me.Label36.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
    Me.Label36.Location = New System.Drawing.Point(474, 19)
    Me.Label36.Name = "Label36"
    Me.Label36.Size = New System.Drawing.Size(32, 15)
    Me.Label36.TabIndex = 4
    Me.Label36.Text = "Last"
    '
    'Label37
    '
    Me.Label37.AutoSize = True
    Me.Label37.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
    Me.Label37.Location = New System.Drawing.Point(344, 19)
    Me.Label37.Name = "Label37"
    Me.Label37.Size = New System.Drawing.Size(44, 15)
    Me.Label37.TabIndex = 2
    Me.Label37.Text = "Middle"
    '
    'Label38
    '
    Me.Label38.AutoSize = True
    Me.Label38.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
    Me.Label38.Location = New System.Drawing.Point(4, 19)
    Me.Label38.Name = "Label38"
    Me.Label38.Size = New System.Drawing.Size(68, 15)
    Me.Label38.TabIndex = 0
    Me.Label38.Text = "First Name"
    '
    'txtWife_LastName
    '
    Me.txtWife_LastName.Font = New System.Drawing.Font("Courier New", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
    Me.txtWife_LastName.Location = New System.Drawing.Point(510, 16)
    Me.txtWife_LastName.Margin = New System.Windows.Forms.Padding(4)
    Me.txtWife_LastName.MaxLength = 33
    Me.txtWife_LastName.Name = "txtWife_LastName"
    Me.txtWife_LastName.Size = New System.Drawing.Size(140, 21)
    Me.txtWife_LastName.TabIndex = 5
    '
    'txtWife_MiddleName
    '
    Me.txtWife_MiddleName.Font = New System.Drawing.Font("Courier New", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
    Me.txtWife_MiddleName.Location = New System.Drawing.Point(392, 16)
    Me.txtWife_MiddleName.Margin = New System.Windows.Forms.Padding(4)
    Me.txtWife_MiddleName.MaxLength = 33
    Me.txtWife_MiddleName.Name = "txtWife_MiddleName"
    Me.txtWife_MiddleName.Size = New System.Drawing.Size(76, 21)
    Me.txtWife_MiddleName.TabIndex = 3
    '
    'txtWife_FirstName
    '
    Me.txtWife_FirstName.Font = New System.Drawing.Font("Courier New", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
    Me.txtWife_FirstName.Location = New System.Drawing.Point(80, 16)
    Me.txtWife_FirstName.Margin = New System.Windows.Forms.Padding(4)
    Me.txtWife_FirstName.MaxLength = 33
    Me.txtWife_FirstName.Name = "txtWife_FirstName"
    Me.txtWife_FirstName.Size = New System.Drawing.Size(257, 21)
    Me.txtWife_FirstName.TabIndex = 1
    '
    'btnOk
    '
    Me.btnOk.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
    Me.btnOk.Location = New System.Drawing.Point(578, 319)
    Me.btnOk.Name = "btnOk"
    Me.btnOk.Size = New System.Drawing.Size(75, 23)
    Me.btnOk.TabIndex = 1
    Me.btnOk.Text = "&Ok"
    Me.btnOk.UseVisualStyleBackColor = True
    '
    'txtRelationship
    '
    Me.txtRelationship.Font = New System.Drawing.Font("Courier New", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
    Me.txtRelationship.Location = New System.Drawing.Point(169, 284)
    Me.txtRelationship.Margin = New System.Windows.Forms.Padding(4)
    Me.txtRelationship.MaxLength = 33
    Me.txtRelationship.Name = "txtRelationship"
    Me.txtRelationship.Size = New System.Drawing.Size(168, 21)
    Me.txtRelationship.TabIndex = 33
    '
    'Label7
    '
    Me.Label7.AutoSize = True
    Me.Label7.Location = New System.Drawing.Point(5, 287)
    Me.Label7.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
    Me.Label7.Name = "Label7"
    Me.Label7.Size = New System.Drawing.Size(156, 15)
    Me.Label7.TabIndex = 32
    Me.Label7.Text = "Relationship With Children"
    '
    'frmOtherDetails
    '
    Me.AutoScaleDimensions = New System.Drawing.SizeF(96.0!, 96.0!)
    Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Dpi
    Me.ClientSize = New System.Drawing.Size(664, 345)
    Me.Controls.Add(Me.btnOk)
    Me.Controls.Add(Me.grpWifeEmployer1)
    Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedDialog
    Me.MaximizeBox = False
    Me.MinimizeBox = False
    Me.Name = "frmOtherDetails"
    Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterParent
    Me.Text = "Other Details"
    Me.grpWifeEmployer1.ResumeLayout(False)
    Me.grpWifeEmployer1.PerformLayout()
    Me.Panel3.ResumeLayout(False)
    Me.Panel3.PerformLayout()
    Me.ResumeLayout(False)

  End Sub
  Friend WithEvents grpWifeEmployer1 As System.Windows.Forms.GroupBox
  Friend WithEvents cboLocality As System.Windows.Forms.ComboBox
  Friend WithEvents Label32 As System.Windows.Forms.Label
  Friend WithEvents txtWifeCounty As System.Windows.Forms.TextBox
  Friend WithEvents Label31 As System.Windows.Forms.Label
  Friend WithEvents txtWifeFax As System.Windows.Forms.TextBox
  Friend WithEvents txtWifePhone2 As System.Windows.Forms.TextBox
  Friend WithEvents txtWifeCellPhone As System.Windows.Forms.TextBox
  Friend WithEvents txtWifePhone1 As System.Windows.Forms.TextBox
  Friend WithEvents txtWifeEmail As System.Windows.Forms.TextBox
  Friend WithEvents txtWifeAddress2 As System.Windows.Forms.TextBox
  Friend WithEvents Label2 As System.Windows.Forms.Label
  Friend WithEvents Label1 As System.Windows.Forms.Label
  Friend WithEvents mskWifeZip As Infragistics.Win.UltraWinMaskedEdit.UltraMaskedEdit
  Friend WithEvents txtWifeState As System.Windows.Forms.TextBox
  Friend WithEvents Label3 As System.Windows.Forms.Label
  Friend WithEvents Label5 As System.Windows.Forms.Label
  Friend WithEvents txtWifeCity As System.Windows.Forms.TextBox
  Friend WithEvents Label4 As System.Windows.Forms.Label
  Friend WithEvents lbl60 As System.Windows.Forms.Label
  Friend WithEvents txtWifeAddress1 As System.Windows.Forms.TextBox
  Friend WithEvents Label20 As System.Windows.Forms.Label
  Friend WithEvents Label17 As System.Windows.Forms.Label
  Friend WithEvents Label18 As System.Windows.Forms.Label
  Friend WithEvents Label19 As System.Windows.Forms.Label
  Friend WithEvents Label36 As System.Windows.Forms.Label
  Friend WithEvents Label37 As System.Windows.Forms.Label
  Friend WithEvents Label38 As System.Windows.Forms.Label
  Friend WithEvents txtWife_LastName As System.Windows.Forms.TextBox
  Friend WithEvents txtWife_MiddleName As System.Windows.Forms.TextBox
  Friend WithEvents txtWife_FirstName As System.Windows.Forms.TextBox
  Friend WithEvents btnOk As System.Windows.Forms.Button
  Friend WithEvents Panel3 As System.Windows.Forms.Panel
  Friend WithEvents optMale As System.Windows.Forms.RadioButton
  Friend WithEvents optFemale As System.Windows.Forms.RadioButton
  Friend WithEvents Label6 As System.Windows.Forms.Label
  Friend WithEvents txtRelationship As System.Windows.Forms.TextBox
  Friend WithEvents Label7 As System.Windows.Forms.Label
End Class
End Namespace
