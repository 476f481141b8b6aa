Imports ElbeZa.SupportNY.BO


Namespace Controls
<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class ucCourtInfo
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
        Me.grpJudgeInfo = New System.Windows.Forms.GroupBox
        Me.txtJudgeFax = New System.Windows.Forms.TextBox
        Me.txtJudgePhone = New System.Windows.Forms.TextBox
        Me.txtJudgeEmail = New System.Windows.Forms.TextBox
        Me.txtJudgeAddress2 = New System.Windows.Forms.TextBox
        Me.Label2 = New System.Windows.Forms.Label
        Me.Label1 = New System.Windows.Forms.Label
        Me.mskJudgeZip = New Infragistics.Win.UltraWinMaskedEdit.UltraMaskedEdit
        Me.txtJudgeState = New System.Windows.Forms.TextBox
        Me.Label5 = New System.Windows.Forms.Label
        Me.txtJudgeCity = New System.Windows.Forms.TextBox
        Me.lbl60 = New System.Windows.Forms.Label
        Me.txtJudgeAddress1 = New System.Windows.Forms.TextBox
        Me.Label20 = New System.Windows.Forms.Label
        Me.Label17 = New System.Windows.Forms.Label
        Me.Label18 = New System.Windows.Forms.Label
        Me.Label19 = New System.Windows.Forms.Label
        Me.Label36 = New System.Windows.Forms.Label
        Me.Label37 = New System.Windows.Forms.Label
        Me.Label38 = New System.Windows.Forms.Label
        Me.txtJudge_LastName = New System.Windows.Forms.TextBox
        Me.txtJudge_MiddleName = New System.Windows.Forms.TextBox
        Me.txtJudge_FirstName = New System.Windows.Forms.TextBox
        Me.grpClerkInfo = New System.Windows.Forms.GroupBox
        Me.txtClerkFax = New System.Windows.Forms.TextBox
        Me.txtClerkPhone = New System.Windows.Forms.TextBox
        Me.txtClerkEmail = New System.Windows.Forms.TextBox
        Me.txtClerkAddress2 = New System.Windows.Forms.TextBox
        Me.Label3 = New System.Windows.Forms.Label
        Me.Label4 = New System.Windows.Forms.Label
        Me.mskClerkZip = New Infragistics.Win.UltraWinMaskedEdit.UltraMaskedEdit
        Me.txtClerkState = New System.Windows.Forms.TextBox
        Me.Label6 = New System.Windows.Forms.Label
        Me.txtClerkCity = New System.Windows.Forms.TextBox
        Me.Label7 = New System.Windows.Forms.Label
        Me.txtClerkAddress1 = New System.Windows.Forms.TextBox
        Me.Label8 = New System.Windows.Forms.Label
        Me.Label9 = New System.Windows.Forms.Label
        Me.Label10 = New System.Windows.Forms.Label
        Me.Label11 = New System.Windows.Forms.Label
        Me.Label12 = New System.Windows.Forms.Label
        Me.Label13 = New System.Windows.Forms.Label
        Me.Label14 = New System.Windows.Forms.Label
        Me.txtClerk_LastName = New System.Windows.Forms.TextBox
        Me.txtClerk_MiddleName = New System.Windows.Forms.TextBox
        Me.txtClerk_FirstName = New System.Windows.Forms.TextBox
        Me.cboCounty = New System.Windows.Forms.ComboBox
        Me.lblCounty = New System.Windows.Forms.Label
        Me.grpJudgeInfo.SuspendLayout()
        Me.grpClerkInfo.SuspendLayout()
        Me.SuspendLayout()
        '
        'grpJudgeInfo
        '
        Me.grpJudgeInfo.Controls.Add(Me.txtJudgeFax)
        Me.grpJudgeInfo.Controls.Add(Me.txtJudgePhone)
        Me.grpJudgeInfo.Controls.Add(Me.txtJudgeEmail)
        Me.grpJudgeInfo.Controls.Add(Me.txtJudgeAddress2)
        Me.grpJudgeInfo.Controls.Add(Me.Label2)
        Me.grpJudgeInfo.Controls.Add(Me.Label1)
        Me.grpJudgeInfo.Controls.Add(Me.mskJudgeZip)
        Me.grpJudgeInfo.Controls.Add(Me.txtJudgeState)
        Me.grpJudgeInfo.Controls.Add(Me.Label5)
        Me.grpJudgeInfo.Controls.Add(Me.txtJudgeCity)
        Me.grpJudgeInfo.Controls.Add(Me.lbl60)
        Me.grpJudgeInfo.Controls.Add(Me.txtJudgeAddress1)
        Me.grpJudgeInfo.Controls.Add(Me.Label20)
        Me.grpJudgeInfo.Controls.Add(Me.Label17)
        Me.grpJudgeInfo.Controls.Add(Me.Label18)
        Me.grpJudgeInfo.Controls.Add(Me.Label19)
        Me.grpJudgeInfo.Controls.Add(Me.Label36)
        Me.grpJudgeInfo.Controls.Add(Me.Label37)
        Me.grpJudgeInfo.Controls.Add(Me.Label38)
        Me.grpJudgeInfo.Controls.Add(Me.txtJudge_LastName)
        Me.grpJudgeInfo.Controls.Add(Me.txtJudge_MiddleName)
        Me.grpJudgeInfo.Controls.Add(Me.txtJudge_FirstName)
        Me.grpJudgeInfo.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.grpJudgeInfo.Location = New System.Drawing.Point(0, 0)
        Me.grpJudgeInfo.Name = "grpJudgeInfo"
        Me.grpJudgeInfo.Size = New System.Drawing.Size(777, 196)
        Me.grpJudgeInfo.TabIndex = 0
        Me.grpJudgeInfo.TabStop = False
        Me.grpJudgeInfo.Text = "Judge Info"
        '
        'txtJudgeFax
        '
        Me.txtJudgeFax.Font = New System.Drawing.Font("Courier New", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtJudgeFax.Location = New System.Drawing.Point(327, 136)
        Me.txtJudgeFax.Margin = New System.Windows.Forms.Padding(4)
        Me.txtJudgeFax.Name = "txtJudgeFax"
        Me.txtJudgeFax.Size = New System.Drawing.Size(140, 21)
        Me.txtJudgeFax.TabIndex = 23
        '
        'txtJudgePhone
        '
        Me.txtJudgePhone.Font = New System.Drawing.Font("Courier New", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtJudgePhone.Location = New System.Drawing.Point(115, 136)
        Me.txtJudgePhone.Margin = New System.Windows.Forms.Padding(4)
        Me.txtJudgePhone.Name = "txtJudgePhone"
        Me.txtJudgePhone.Size = New System.Drawing.Size(140, 21)
        Me.txtJudgePhone.TabIndex = 17
        '
        'txtJudgeEmail
        '
        Me.txtJudgeEmail.Font = New System.Drawing.Font("Courier New", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtJudgeEmail.Location = New System.Drawing.Point(115, 165)
        Me.txtJudgeEmail.Margin = New System.Windows.Forms.Padding(4)
        Me.txtJudgeEmail.MaxLength = 33
        Me.txtJudgeEmail.Name = "txtJudgeEmail"
        Me.txtJudgeEmail.Size = New System.Drawing.Size(352, 21)
        Me.txtJudgeEmail.TabIndex = 25
        '
        'txtJudgeAddress2
        '
        Me.txtJudgeAddress2.Font = New System.Drawing.Font("Courier New", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtJudgeAddress2.Location = New System.Drawing.Point(115, 76)
        Me.txtJudgeAddress2.Margin = New System.Windows.Forms.Padding(4)
        Me.txtJudgeAddress2.MaxLength = 33
        Me.txtJudgeAddress2.Name = "txtJudgeAddress2"
        Me.txtJudgeAddress2.Size = New System.Drawing.Size(257, 21)
        Me.txtJudgeAddress2.TabIndex = 9
        '
        'Label2
        '
        Me.Label2.AutoSize = True
        Me.Label2.Location = New System.Drawing.Point(73, 168)
        Me.Label2.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(38, 15)
        Me.Label2.TabIndex = 24
        Me.Label2.Text = "Email"
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.Location = New System.Drawing.Point(49, 79)
        Me.Label1.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(62, 15)
        Me.Label1.TabIndex = 8
        Me.Label1.Text = "Address2"
        '
        'mskJudgeZip
        '
        Appearance3.FontData.BoldAsString = "False"
        Me.mskJudgeZip.Appearance = Appearance3
        Me.mskJudgeZip.DataMode = Infragistics.Win.UltraWinMaskedEdit.MaskMode.Raw
        Me.mskJudgeZip.EditAs = Infragistics.Win.UltraWinMaskedEdit.EditAsType.String
        Me.mskJudgeZip.InputMask = "99999-9999"
        Me.mskJudgeZip.Location = New System.Drawing.Point(545, 106)
        Me.mskJudgeZip.Name = "mskJudgeZip"
        Me.mskJudgeZip.PromptChar = Global.Microsoft.VisualBasic.ChrW(32)
        Me.mskJudgeZip.Size = New System.Drawing.Size(87, 21)
        Me.mskJudgeZip.TabIndex = 15
        Me.mskJudgeZip.TabNavigation = Infragistics.Win.UltraWinMaskedEdit.MaskedEditTabNavigation.NextControl
        Me.mskJudgeZip.Text = "-"
        '
        'txtJudgeState
        '
        Me.txtJudgeState.CharacterCasing = System.Windows.Forms.CharacterCasing.Upper
        Me.txtJudgeState.Font = New System.Drawing.Font("Courier New", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtJudgeState.Location = New System.Drawing.Point(427, 106)
        Me.txtJudgeState.Margin = New System.Windows.Forms.Padding(4)
        Me.txtJudgeState.MaxLength = 2
        Me.txtJudgeState.Name = "txtJudgeState"
        Me.txtJudgeState.Size = New System.Drawing.Size(40, 21)
        Me.txtJudgeState.TabIndex = 13
        '
        'Label5
        '
        Me.Label5.AutoSize = True
        Me.Label5.Location = New System.Drawing.Point(292, 139)
        Me.Label5.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label5.Name = "Label5"
        Me.Label5.Size = New System.Drawing.Size(27, 15)
        Me.Label5.TabIndex = 22
        Me.Label5.Text = "Fax"
        '
        'txtJudgeCity
        '
        Me.txtJudgeCity.Font = New System.Drawing.Font("Courier New", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtJudgeCity.Location = New System.Drawing.Point(115, 106)
        Me.txtJudgeCity.Margin = New System.Windows.Forms.Padding(4)
        Me.txtJudgeCity.Name = "txtJudgeCity"
        Me.txtJudgeCity.Size = New System.Drawing.Size(257, 21)
        Me.txtJudgeCity.TabIndex = 11
        '
        'lbl60
        '
        Me.lbl60.AutoSize = True
        Me.lbl60.Location = New System.Drawing.Point(68, 139)
        Me.lbl60.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.lbl60.Name = "lbl60"
        Me.lbl60.Size = New System.Drawing.Size(43, 15)
        Me.lbl60.TabIndex = 16
        Me.lbl60.Text = "Phone"
        '
        'txtJudgeAddress1
        '
        Me.txtJudgeAddress1.Font = New System.Drawing.Font("Courier New", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtJudgeAddress1.Location = New System.Drawing.Point(115, 46)
        Me.txtJudgeAddress1.Margin = New System.Windows.Forms.Padding(4)
        Me.txtJudgeAddress1.MaxLength = 33
        Me.txtJudgeAddress1.Name = "txtJudgeAddress1"
        Me.txtJudgeAddress1.Size = New System.Drawing.Size(257, 21)
        Me.txtJudgeAddress1.TabIndex = 7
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
        Me.Label17.Location = New System.Drawing.Point(49, 49)
        Me.Label17.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label17.Name = "Label17"
        Me.Label17.Size = New System.Drawing.Size(62, 15)
        Me.Label17.TabIndex = 6
        Me.Label17.Text = "Address1"
        '
        'Label18
        '
        Me.Label18.AutoSize = True
        Me.Label18.Location = New System.Drawing.Point(83, 109)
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
        Me.Label38.Location = New System.Drawing.Point(43, 19)
        Me.Label38.Name = "Label38"
        Me.Label38.Size = New System.Drawing.Size(68, 15)
        Me.Label38.TabIndex = 0
        Me.Label38.Text = "First Name"
        '
        'txtJudge_LastName
        '
        Me.txtJudge_LastName.Font = New System.Drawing.Font("Courier New", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtJudge_LastName.Location = New System.Drawing.Point(545, 16)
        Me.txtJudge_LastName.Margin = New System.Windows.Forms.Padding(4)
        Me.txtJudge_LastName.MaxLength = 33
        Me.txtJudge_LastName.Name = "txtJudge_LastName"
        Me.txtJudge_LastName.Size = New System.Drawing.Size(140, 21)
        Me.txtJudge_LastName.TabIndex = 5
        '
        'txtJudge_MiddleName
        '
        Me.txtJudge_MiddleName.Font = New System.Drawing.Font("Courier New", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtJudge_MiddleName.Location = New System.Drawing.Point(427, 16)
        Me.txtJudge_MiddleName.Margin = New System.Windows.Forms.Padding(4)
        Me.txtJudge_MiddleName.MaxLength = 33
        Me.txtJudge_MiddleName.Name = "txtJudge_MiddleName"
        Me.txtJudge_MiddleName.Size = New System.Drawing.Size(76, 21)
        Me.txtJudge_MiddleName.TabIndex = 3
        '
        'txtJudge_FirstName
        '
        Me.txtJudge_FirstName.Font = New System.Drawing.Font("Courier New", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtJudge_FirstName.Location = New System.Drawing.Point(115, 16)
        Me.txtJudge_FirstName.Margin = New System.Windows.Forms.Padding(4)
        Me.txtJudge_FirstName.MaxLength = 33
        Me.txtJudge_FirstName.Name = "txtJudge_FirstName"
        Me.txtJudge_FirstName.Size = New System.Drawing.Size(257, 21)
        Me.txtJudge_FirstName.TabIndex = 1
        '
        'grpClerkInfo
        '
        Me.grpClerkInfo.Controls.Add(Me.txtClerkFax)
        Me.grpClerkInfo.Controls.Add(Me.txtClerkPhone)
        Me.grpClerkInfo.Controls.Add(Me.txtClerkEmail)
        Me.grpClerkInfo.Controls.Add(Me.txtClerkAddress2)
        Me.grpClerkInfo.Controls.Add(Me.Label3)
        Me.grpClerkInfo.Controls.Add(Me.Label4)
        Me.grpClerkInfo.Controls.Add(Me.mskClerkZip)
        Me.grpClerkInfo.Controls.Add(Me.txtClerkState)
        Me.grpClerkInfo.Controls.Add(Me.Label6)
        Me.grpClerkInfo.Controls.Add(Me.txtClerkCity)
        Me.grpClerkInfo.Controls.Add(Me.Label7)
        Me.grpClerkInfo.Controls.Add(Me.txtClerkAddress1)
        Me.grpClerkInfo.Controls.Add(Me.Label8)
        Me.grpClerkInfo.Controls.Add(Me.Label9)
        Me.grpClerkInfo.Controls.Add(Me.Label10)
        Me.grpClerkInfo.Controls.Add(Me.Label11)
        Me.grpClerkInfo.Controls.Add(Me.Label12)
        Me.grpClerkInfo.Controls.Add(Me.Label13)
        Me.grpClerkInfo.Controls.Add(Me.Label14)
        Me.grpClerkInfo.Controls.Add(Me.txtClerk_LastName)
        Me.grpClerkInfo.Controls.Add(Me.txtClerk_MiddleName)
        Me.grpClerkInfo.Controls.Add(Me.txtClerk_FirstName)
        Me.grpClerkInfo.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.grpClerkInfo.Location = New System.Drawing.Point(0, 202)
        Me.grpClerkInfo.Name = "grpClerkInfo"
        Me.grpClerkInfo.Size = New System.Drawing.Size(777, 196)
        Me.grpClerkInfo.TabIndex = 1
        Me.grpClerkInfo.TabStop = False
        Me.grpClerkInfo.Text = "Clerk Info"
        '
        'txtClerkFax
        '
        Me.txtClerkFax.Font = New System.Drawing.Font("Courier New", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtClerkFax.Location = New System.Drawing.Point(327, 136)
        Me.txtClerkFax.Margin = New System.Windows.Forms.Padding(4)
        Me.txtClerkFax.Name = "txtClerkFax"
        Me.txtClerkFax.Size = New System.Drawing.Size(140, 21)
        Me.txtClerkFax.TabIndex = 23
        '
        'txtClerkPhone
        '
        Me.txtClerkPhone.Font = New System.Drawing.Font("Courier New", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtClerkPhone.Location = New System.Drawing.Point(115, 136)
        Me.txtClerkPhone.Margin = New System.Windows.Forms.Padding(4)
        Me.txtClerkPhone.Name = "txtClerkPhone"
        Me.txtClerkPhone.Size = New System.Drawing.Size(140, 21)
        Me.txtClerkPhone.TabIndex = 17
        '
        'txtClerkEmail
        '
        Me.txtClerkEmail.Font = New System.Drawing.Font("Courier New", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtClerkEmail.Location = New System.Drawing.Point(115, 165)
        Me.txtClerkEmail.Margin = New System.Windows.Forms.Padding(4)
        Me.txtClerkEmail.MaxLength = 33
        Me.txtClerkEmail.Name = "txtClerkEmail"
        Me.txtClerkEmail.Size = New System.Drawing.Size(352, 21)
        Me.txtClerkEmail.TabIndex = 25
        '
        'txtClerkAddress2
        '
        Me.txtClerkAddress2.Font = New System.Drawing.Font("Courier New", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtClerkAddress2.Location = New System.Drawing.Point(115, 76)
        Me.txtClerkAddress2.Margin = New System.Windows.Forms.Padding(4)
        Me.txtClerkAddress2.MaxLength = 33
        Me.txtClerkAddress2.Name = "txtClerkAddress2"
        Me.txtClerkAddress2.Size = New System.Drawing.Size(257, 21)
        Me.txtClerkAddress2.TabIndex = 9
        '
        'Label3
        '
        Me.Label3.AutoSize = True
        Me.Label3.Location = New System.Drawing.Point(73, 168)
        Me.Label3.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(38, 15)
        Me.Label3.TabIndex = 24
        Me.Label3.Text = "Email"
        '
        'Label4
        '
        Me.Label4.AutoSize = True
        Me.Label4.Location = New System.Drawing.Point(49, 79)
        Me.Label4.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(62, 15)
        Me.Label4.TabIndex = 8
        Me.Label4.Text = "Address2"
        '
        'mskClerkZip
        '
        Appearance4.FontData.BoldAsString = "False"
        Me.mskClerkZip.Appearance = Appearance4
        Me.mskClerkZip.DataMode = Infragistics.Win.UltraWinMaskedEdit.MaskMode.Raw
        Me.mskClerkZip.EditAs = Infragistics.Win.UltraWinMaskedEdit.EditAsType.String
        Me.mskClerkZip.InputMask = "99999-9999"
        Me.mskClerkZip.Location = New System.Drawing.Point(545, 106)
        Me.mskClerkZip.Name = "mskClerkZip"
        Me.mskClerkZip.PromptChar = Global.Microsoft.VisualBasic.ChrW(32)
        Me.mskClerkZip.Size = New System.Drawing.Size(87, 21)
        Me.mskClerkZip.TabIndex = 15
        Me.mskClerkZip.TabNavigation = Infragistics.Win.UltraWinMaskedEdit.MaskedEditTabNavigation.NextControl
        Me.mskClerkZip.Text = "-"
        '
        'txtClerkState
        '
        Me.txtClerkState.CharacterCasing = System.Windows.Forms.CharacterCasing.Upper
        Me.txtClerkState.Font = New System.Drawing.Font("Courier New", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtClerkState.Location = New System.Drawing.Point(427, 106)
        Me.txtClerkState.Margin = New System.Windows.Forms.Padding(4)
        Me.txtClerkState.MaxLength = 2
        Me.txtClerkState.Name = "txtClerkState"
        Me.txtClerkState.Size = New System.Drawing.Size(40, 21)
        Me.txtClerkState.TabIndex = 13
        '
        'Label6
        '
        Me.Label6.AutoSize = True
        Me.Label6.Location = New System.Drawing.Point(292, 139)
        Me.Label6.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label6.Name = "Label6"
        Me.Label6.Size = New System.Drawing.Size(27, 15)
        Me.Label6.TabIndex = 22
        Me.Label6.Text = "Fax"
        '
        'txtClerkCity
        '
        Me.txtClerkCity.Font = New System.Drawing.Font("Courier New", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtClerkCity.Location = New System.Drawing.Point(115, 106)
        Me.txtClerkCity.Margin = New System.Windows.Forms.Padding(4)
        Me.txtClerkCity.Name = "txtClerkCity"
        Me.txtClerkCity.Size = New System.Drawing.Size(257, 21)
        Me.txtClerkCity.TabIndex = 11
        '
        'Label7
        '
        Me.Label7.AutoSize = True
        Me.Label7.Location = New System.Drawing.Point(68, 139)
        Me.Label7.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label7.Name = "Label7"
        Me.Label7.Size = New System.Drawing.Size(43, 15)
        Me.Label7.TabIndex = 16
        Me.Label7.Text = "Phone"
        '
        'txtClerkAddress1
        '
        Me.txtClerkAddress1.Font = New System.Drawing.Font("Courier New", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtClerkAddress1.Location = New System.Drawing.Point(115, 46)
        Me.txtClerkAddress1.Margin = New System.Windows.Forms.Padding(4)
        Me.txtClerkAddress1.MaxLength = 33
        Me.txtClerkAddress1.Name = "txtClerkAddress1"
        Me.txtClerkAddress1.Size = New System.Drawing.Size(257, 21)
        Me.txtClerkAddress1.TabIndex = 7
        '
        'Label8
        '
        Me.Label8.AutoSize = True
        Me.Label8.Location = New System.Drawing.Point(517, 109)
        Me.Label8.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label8.Name = "Label8"
        Me.Label8.Size = New System.Drawing.Size(24, 15)
        Me.Label8.TabIndex = 14
        Me.Label8.Text = "Zip"
        '
        'Label9
        '
        Me.Label9.AutoSize = True
        Me.Label9.Location = New System.Drawing.Point(49, 49)
        Me.Label9.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label9.Name = "Label9"
        Me.Label9.Size = New System.Drawing.Size(62, 15)
        Me.Label9.TabIndex = 6
        Me.Label9.Text = "Address1"
        '
        'Label10
        '
        Me.Label10.AutoSize = True
        Me.Label10.Location = New System.Drawing.Point(83, 109)
        Me.Label10.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label10.Name = "Label10"
        Me.Label10.Size = New System.Drawing.Size(28, 15)
        Me.Label10.TabIndex = 10
        Me.Label10.Text = "City"
        '
        'Label11
        '
        Me.Label11.AutoSize = True
        Me.Label11.Location = New System.Drawing.Point(386, 109)
        Me.Label11.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label11.Name = "Label11"
        Me.Label11.Size = New System.Drawing.Size(37, 15)
        Me.Label11.TabIndex = 12
        Me.Label11.Text = "State"
        '
        'Label12
        '
        Me.Label12.AutoSize = True
        Me.Label12.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label12.Location = New System.Drawing.Point(509, 19)
        Me.Label12.Name = "Label12"
        Me.Label12.Size = New System.Drawing.Size(32, 15)
        Me.Label12.TabIndex = 4
        Me.Label12.Text = "Last"
        '
        'Label13
        '
        Me.Label13.AutoSize = True
        Me.Label13.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label13.Location = New System.Drawing.Point(379, 19)
        Me.Label13.Name = "Label13"
        Me.Label13.Size = New System.Drawing.Size(44, 15)
        Me.Label13.TabIndex = 2
        Me.Label13.Text = "Middle"
        '
        'Label14
        '
        Me.Label14.AutoSize = True
        Me.Label14.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label14.Location = New System.Drawing.Point(43, 19)
        Me.Label14.Name = "Label14"
        Me.Label14.Size = New System.Drawing.Size(68, 15)
        Me.Label14.TabIndex = 0
        Me.Label14.Text = "First Name"
        '
        'txtClerk_LastName
        '
        Me.txtClerk_LastName.Font = New System.Drawing.Font("Courier New", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtClerk_LastName.Location = New System.Drawing.Point(545, 16)
        Me.txtClerk_LastName.Margin = New System.Windows.Forms.Padding(4)
        Me.txtClerk_LastName.MaxLength = 33
        Me.txtClerk_LastName.Name = "txtClerk_LastName"
        Me.txtClerk_LastName.Size = New System.Drawing.Size(140, 21)
        Me.txtClerk_LastName.TabIndex = 5
        '
        'txtClerk_MiddleName
        '
        Me.txtClerk_MiddleName.Font = New System.Drawing.Font("Courier New", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtClerk_MiddleName.Location = New System.Drawing.Point(427, 16)
        Me.txtClerk_MiddleName.Margin = New System.Windows.Forms.Padding(4)
        Me.txtClerk_MiddleName.MaxLength = 33
        Me.txtClerk_MiddleName.Name = "txtClerk_MiddleName"
        Me.txtClerk_MiddleName.Size = New System.Drawing.Size(76, 21)
        Me.txtClerk_MiddleName.TabIndex = 3
        '
        'txtClerk_FirstName
        '
        Me.txtClerk_FirstName.Font = New System.Drawing.Font("Courier New", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtClerk_FirstName.Location = New System.Drawing.Point(115, 16)
        Me.txtClerk_FirstName.Margin = New System.Windows.Forms.Padding(4)
        Me.txtClerk_FirstName.MaxLength = 33
        Me.txtClerk_FirstName.Name = "txtClerk_FirstName"
        Me.txtClerk_FirstName.Size = New System.Drawing.Size(257, 21)
        Me.txtClerk_FirstName.TabIndex = 1
        '
        'cboCounty
        '
        Me.cboCounty.Font = New System.Drawing.Font("Courier New", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cboCounty.FormattingEnabled = True
        Me.cboCounty.Location = New System.Drawing.Point(115, 404)
        Me.cboCounty.Name = "cboCounty"
        Me.cboCounty.Size = New System.Drawing.Size(191, 23)
        Me.cboCounty.TabIndex = 3
        '
        'lblCounty
        '
        Me.lblCounty.AutoSize = True
        Me.lblCounty.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Bold)
        Me.lblCounty.Location = New System.Drawing.Point(65, 407)
        Me.lblCounty.Name = "lblCounty"
        Me.lblCounty.Size = New System.Drawing.Size(46, 15)
        Me.lblCounty.TabIndex = 2
        Me.lblCounty.Text = "County"
        '
        'ucCourtInfo
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.BackColor = System.Drawing.Color.Transparent
        Me.Controls.Add(Me.cboCounty)
        Me.Controls.Add(Me.lblCounty)
        Me.Controls.Add(Me.grpClerkInfo)
        Me.Controls.Add(Me.grpJudgeInfo)
        Me.Name = "ucCourtInfo"
        Me.Size = New System.Drawing.Size(780, 441)
        Me.grpJudgeInfo.ResumeLayout(False)
        Me.grpJudgeInfo.PerformLayout()
        Me.grpClerkInfo.ResumeLayout(False)
        Me.grpClerkInfo.PerformLayout()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents grpJudgeInfo As System.Windows.Forms.GroupBox
    Friend WithEvents txtJudgeFax As System.Windows.Forms.TextBox
    Friend WithEvents txtJudgePhone As System.Windows.Forms.TextBox
    Friend WithEvents txtJudgeEmail As System.Windows.Forms.TextBox
    Friend WithEvents txtJudgeAddress2 As System.Windows.Forms.TextBox
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents mskJudgeZip As Infragistics.Win.UltraWinMaskedEdit.UltraMaskedEdit
    Friend WithEvents txtJudgeState As System.Windows.Forms.TextBox
    Friend WithEvents Label5 As System.Windows.Forms.Label
    Friend WithEvents txtJudgeCity As System.Windows.Forms.TextBox
    Friend WithEvents lbl60 As System.Windows.Forms.Label
    Friend WithEvents txtJudgeAddress1 As System.Windows.Forms.TextBox
    Friend WithEvents Label20 As System.Windows.Forms.Label
    Friend WithEvents Label17 As System.Windows.Forms.Label
    Friend WithEvents Label18 As System.Windows.Forms.Label
    Friend WithEvents Label19 As System.Windows.Forms.Label
    Friend WithEvents Label36 As System.Windows.Forms.Label
    Friend WithEvents Label37 As System.Windows.Forms.Label
    Friend WithEvents Label38 As System.Windows.Forms.Label
    Friend WithEvents txtJudge_LastName As System.Windows.Forms.TextBox
    Friend WithEvents txtJudge_MiddleName As System.Windows.Forms.TextBox
    Friend WithEvents txtJudge_FirstName As System.Windows.Forms.TextBox
    Friend WithEvents grpClerkInfo As System.Windows.Forms.GroupBox
    Friend WithEvents txtClerkFax As System.Windows.Forms.TextBox
    Friend WithEvents txtClerkPhone As System.Windows.Forms.TextBox
    Friend WithEvents txtClerkEmail As System.Windows.Forms.TextBox
    Friend WithEvents txtClerkAddress2 As System.Windows.Forms.TextBox
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents Label4 As System.Windows.Forms.Label
    Friend WithEvents mskClerkZip As Infragistics.Win.UltraWinMaskedEdit.UltraMaskedEdit
    Friend WithEvents txtClerkState As System.Windows.Forms.TextBox
    Friend WithEvents Label6 As System.Windows.Forms.Label
    Friend WithEvents txtClerkCity As System.Windows.Forms.TextBox
    Friend WithEvents Label7 As System.Windows.Forms.Label
    Friend WithEvents txtClerkAddress1 As System.Windows.Forms.TextBox
    Friend WithEvents Label8 As System.Windows.Forms.Label
    Friend WithEvents Label9 As System.Windows.Forms.Label
    Friend WithEvents Label10 As System.Windows.Forms.Label
    Friend WithEvents Label11 As System.Windows.Forms.Label
    Friend WithEvents Label12 As System.Windows.Forms.Label
    Friend WithEvents Label13 As System.Windows.Forms.Label
    Friend WithEvents Label14 As System.Windows.Forms.Label
    Friend WithEvents txtClerk_LastName As System.Windows.Forms.TextBox
    Friend WithEvents txtClerk_MiddleName As System.Windows.Forms.TextBox
    Friend WithEvents txtClerk_FirstName As System.Windows.Forms.TextBox
    Friend WithEvents cboCounty As System.Windows.Forms.ComboBox
    Friend WithEvents lblCounty As System.Windows.Forms.Label

End Class
End Namespace
