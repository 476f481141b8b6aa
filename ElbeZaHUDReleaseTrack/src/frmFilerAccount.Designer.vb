<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmFilerAccount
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
        Dim Appearance1 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim Appearance2 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Me.txtEmail = New System.Windows.Forms.TextBox
        Me.grpFiler = New Infragistics.Win.Misc.UltraGroupBox
        Me.mskFilerZip = New Infragistics.Win.UltraWinMaskedEdit.UltraMaskedEdit
        Me.txtPhone = New System.Windows.Forms.TextBox
        Me.Label14 = New System.Windows.Forms.Label
        Me.Label2 = New System.Windows.Forms.Label
        Me.txtReNewPwd = New System.Windows.Forms.TextBox
        Me.Label9 = New System.Windows.Forms.Label
        Me.txtNewPwd = New System.Windows.Forms.TextBox
        Me.Label11 = New System.Windows.Forms.Label
        Me.mskFedID = New Infragistics.Win.UltraWinMaskedEdit.UltraMaskedEdit
        Me.Label13 = New System.Windows.Forms.Label
        Me.cboFedIDType = New System.Windows.Forms.ComboBox
        Me.Label12 = New System.Windows.Forms.Label
        Me.txtContactName = New System.Windows.Forms.TextBox
        Me.Label4 = New System.Windows.Forms.Label
        Me.Label3 = New System.Windows.Forms.Label
        Me.Label5 = New System.Windows.Forms.Label
        Me.Label6 = New System.Windows.Forms.Label
        Me.cboFilerState = New System.Windows.Forms.ComboBox
        Me.Label7 = New System.Windows.Forms.Label
        Me.txtFilerCity = New System.Windows.Forms.TextBox
        Me.Label8 = New System.Windows.Forms.Label
        Me.txtFilerAddress = New System.Windows.Forms.TextBox
        Me.txtCompany = New System.Windows.Forms.TextBox
        Me.Label1 = New System.Windows.Forms.Label
        Me.btnSubmit = New System.Windows.Forms.Button
        Me.btnCancel = New System.Windows.Forms.Button
        Me.chkSaveAsDefault = New System.Windows.Forms.CheckBox
        Me.chkAgreeTerms = New System.Windows.Forms.CheckBox
        Me.lnkTerms = New System.Windows.Forms.LinkLabel
        CType(Me.grpFiler, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.grpFiler.SuspendLayout()
        Me.SuspendLayout()
        '
        'txtEmail
        '
        Me.txtEmail.BackColor = System.Drawing.Color.PaleGoldenrod
        Me.txtEmail.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtEmail.Location = New System.Drawing.Point(98, 73)
        Me.txtEmail.Name = "txtEmail"
        Me.txtEmail.Size = New System.Drawing.Size(398, 20)
        Me.txtEmail.TabIndex = 7
        '
        'grpFiler
        '
        Me.grpFiler.Controls.Add(Me.mskFilerZip)
        Me.grpFiler.Controls.Add(Me.txtPhone)
        Me.grpFiler.Controls.Add(Me.chkSaveAsDefault)
        Me.grpFiler.Controls.Add(Me.Label14)
        Me.grpFiler.Controls.Add(Me.Label2)
        Me.grpFiler.Controls.Add(Me.txtReNewPwd)
        Me.grpFiler.Controls.Add(Me.Label9)
        Me.grpFiler.Controls.Add(Me.txtNewPwd)
        Me.grpFiler.Controls.Add(Me.Label11)
        Me.grpFiler.Controls.Add(Me.mskFedID)
        Me.grpFiler.Controls.Add(Me.Label13)
        Me.grpFiler.Controls.Add(Me.cboFedIDType)
        Me.grpFiler.Controls.Add(Me.Label12)
        Me.grpFiler.Controls.Add(Me.txtEmail)
        Me.grpFiler.Controls.Add(Me.txtContactName)
        Me.grpFiler.Controls.Add(Me.Label4)
        Me.grpFiler.Controls.Add(Me.Label3)
        Me.grpFiler.Controls.Add(Me.Label5)
        Me.grpFiler.Controls.Add(Me.Label6)
        Me.grpFiler.Controls.Add(Me.cboFilerState)
        Me.grpFiler.Controls.Add(Me.Label7)
        Me.grpFiler.Controls.Add(Me.txtFilerCity)
        Me.grpFiler.Controls.Add(Me.Label8)
        Me.grpFiler.Controls.Add(Me.txtFilerAddress)
        Me.grpFiler.Controls.Add(Me.txtCompany)
        Me.grpFiler.Controls.Add(Me.Label1)
        Me.grpFiler.Dock = System.Windows.Forms.DockStyle.Top
        Me.grpFiler.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.grpFiler.Location = New System.Drawing.Point(0, 0)
        Me.grpFiler.Name = "grpFiler"
        Me.grpFiler.Size = New System.Drawing.Size(501, 234)
        Me.grpFiler.TabIndex = 0
        Me.grpFiler.Text = "Filer's Information"
        Me.grpFiler.ViewStyle = Infragistics.Win.Misc.GroupBoxViewStyle.Office2003
        '
        'mskFilerZip
        '
        Appearance1.BackColor = System.Drawing.Color.PaleGoldenrod
        Appearance1.FontData.BoldAsString = "False"
        Me.mskFilerZip.Appearance = Appearance1
        Me.mskFilerZip.DataMode = Infragistics.Win.UltraWinMaskedEdit.MaskMode.Raw
        Me.mskFilerZip.EditAs = Infragistics.Win.UltraWinMaskedEdit.EditAsType.FormattedText
        Me.mskFilerZip.InputMask = "99999-9999"
        Me.mskFilerZip.Location = New System.Drawing.Point(409, 125)
        Me.mskFilerZip.Name = "mskFilerZip"
        Me.mskFilerZip.PromptChar = Global.Microsoft.VisualBasic.ChrW(32)
        Me.mskFilerZip.Size = New System.Drawing.Size(87, 20)
        Me.mskFilerZip.TabIndex = 15
        Me.mskFilerZip.Text = "UltraMaskedEdit2"
        '
        'txtPhone
        '
        Me.txtPhone.BackColor = System.Drawing.Color.PaleGoldenrod
        Me.txtPhone.Font = New System.Drawing.Font("Courier New", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtPhone.Location = New System.Drawing.Point(385, 46)
        Me.txtPhone.Margin = New System.Windows.Forms.Padding(4)
        Me.txtPhone.MaxLength = 20
        Me.txtPhone.Name = "txtPhone"
        Me.txtPhone.Size = New System.Drawing.Size(111, 21)
        Me.txtPhone.TabIndex = 5
        '
        'Label14
        '
        Me.Label14.AutoSize = True
        Me.Label14.BackColor = System.Drawing.Color.Transparent
        Me.Label14.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label14.Location = New System.Drawing.Point(335, 50)
        Me.Label14.Name = "Label14"
        Me.Label14.Size = New System.Drawing.Size(43, 13)
        Me.Label14.TabIndex = 4
        Me.Label14.Text = "Phone"
        '
        'Label2
        '
        Me.Label2.AutoSize = True
        Me.Label2.BackColor = System.Drawing.Color.Transparent
        Me.Label2.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label2.Location = New System.Drawing.Point(13, 194)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(79, 13)
        Me.Label2.TabIndex = 21
        Me.Label2.Text = "(6 to 15 Chars.)"
        '
        'txtReNewPwd
        '
        Me.txtReNewPwd.BackColor = System.Drawing.Color.PaleGoldenrod
        Me.txtReNewPwd.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtReNewPwd.Location = New System.Drawing.Point(360, 178)
        Me.txtReNewPwd.Name = "txtReNewPwd"
        Me.txtReNewPwd.PasswordChar = Global.Microsoft.VisualBasic.ChrW(42)
        Me.txtReNewPwd.Size = New System.Drawing.Size(135, 20)
        Me.txtReNewPwd.TabIndex = 24
        '
        'Label9
        '
        Me.Label9.AutoSize = True
        Me.Label9.BackColor = System.Drawing.Color.Transparent
        Me.Label9.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label9.Location = New System.Drawing.Point(240, 181)
        Me.Label9.Name = "Label9"
        Me.Label9.Size = New System.Drawing.Size(114, 13)
        Me.Label9.TabIndex = 23
        Me.Label9.Text = "Re-enter Password"
        '
        'txtNewPwd
        '
        Me.txtNewPwd.BackColor = System.Drawing.Color.PaleGoldenrod
        Me.txtNewPwd.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtNewPwd.Location = New System.Drawing.Point(98, 178)
        Me.txtNewPwd.Name = "txtNewPwd"
        Me.txtNewPwd.PasswordChar = Global.Microsoft.VisualBasic.ChrW(42)
        Me.txtNewPwd.Size = New System.Drawing.Size(135, 20)
        Me.txtNewPwd.TabIndex = 22
        '
        'Label11
        '
        Me.Label11.AutoSize = True
        Me.Label11.BackColor = System.Drawing.Color.Transparent
        Me.Label11.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label11.Location = New System.Drawing.Point(31, 181)
        Me.Label11.Name = "Label11"
        Me.Label11.Size = New System.Drawing.Size(61, 13)
        Me.Label11.TabIndex = 20
        Me.Label11.Text = "Password"
        '
        'mskFedID
        '
        Appearance2.BackColor = System.Drawing.Color.PaleGoldenrod
        Appearance2.FontData.BoldAsString = "False"
        Me.mskFedID.Appearance = Appearance2
        Me.mskFedID.DataMode = Infragistics.Win.UltraWinMaskedEdit.MaskMode.Raw
        Me.mskFedID.EditAs = Infragistics.Win.UltraWinMaskedEdit.EditAsType.FormattedText
        Me.mskFedID.InputMask = "999999999"
        Me.mskFedID.Location = New System.Drawing.Point(98, 151)
        Me.mskFedID.Name = "mskFedID"
        Me.mskFedID.PromptChar = Global.Microsoft.VisualBasic.ChrW(32)
        Me.mskFedID.Size = New System.Drawing.Size(103, 20)
        Me.mskFedID.TabIndex = 17
        Me.mskFedID.Text = "UltraMaskedEdit2"
        '
        'Label13
        '
        Me.Label13.AutoSize = True
        Me.Label13.BackColor = System.Drawing.Color.Transparent
        Me.Label13.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label13.Location = New System.Drawing.Point(232, 154)
        Me.Label13.Name = "Label13"
        Me.Label13.Size = New System.Drawing.Size(77, 13)
        Me.Label13.TabIndex = 18
        Me.Label13.Text = "Tax ID Type"
        '
        'cboFedIDType
        '
        Me.cboFedIDType.AutoCompleteSource = System.Windows.Forms.AutoCompleteSource.ListItems
        Me.cboFedIDType.BackColor = System.Drawing.Color.PaleGoldenrod
        Me.cboFedIDType.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cboFedIDType.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cboFedIDType.FormattingEnabled = True
        Me.cboFedIDType.Location = New System.Drawing.Point(315, 151)
        Me.cboFedIDType.Name = "cboFedIDType"
        Me.cboFedIDType.Size = New System.Drawing.Size(87, 21)
        Me.cboFedIDType.TabIndex = 19
        '
        'Label12
        '
        Me.Label12.AutoSize = True
        Me.Label12.BackColor = System.Drawing.Color.Transparent
        Me.Label12.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label12.Location = New System.Drawing.Point(55, 76)
        Me.Label12.Name = "Label12"
        Me.Label12.Size = New System.Drawing.Size(37, 13)
        Me.Label12.TabIndex = 6
        Me.Label12.Text = "Email"
        '
        'txtContactName
        '
        Me.txtContactName.BackColor = System.Drawing.Color.PaleGoldenrod
        Me.txtContactName.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtContactName.Location = New System.Drawing.Point(98, 47)
        Me.txtContactName.Name = "txtContactName"
        Me.txtContactName.Size = New System.Drawing.Size(231, 20)
        Me.txtContactName.TabIndex = 3
        '
        'Label4
        '
        Me.Label4.AutoSize = True
        Me.Label4.BackColor = System.Drawing.Color.Transparent
        Me.Label4.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label4.Location = New System.Drawing.Point(4, 50)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(87, 13)
        Me.Label4.TabIndex = 2
        Me.Label4.Text = "Contact Name"
        '
        'Label3
        '
        Me.Label3.AutoSize = True
        Me.Label3.BackColor = System.Drawing.Color.Transparent
        Me.Label3.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label3.Location = New System.Drawing.Point(35, 154)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(57, 13)
        Me.Label3.TabIndex = 16
        Me.Label3.Text = "Tax ID #"
        '
        'Label5
        '
        Me.Label5.AutoSize = True
        Me.Label5.BackColor = System.Drawing.Color.Transparent
        Me.Label5.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label5.Location = New System.Drawing.Point(382, 128)
        Me.Label5.Name = "Label5"
        Me.Label5.Size = New System.Drawing.Size(25, 13)
        Me.Label5.TabIndex = 14
        Me.Label5.Text = "Zip"
        '
        'Label6
        '
        Me.Label6.AutoSize = True
        Me.Label6.BackColor = System.Drawing.Color.Transparent
        Me.Label6.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label6.Location = New System.Drawing.Point(277, 128)
        Me.Label6.Name = "Label6"
        Me.Label6.Size = New System.Drawing.Size(37, 13)
        Me.Label6.TabIndex = 12
        Me.Label6.Text = "State"
        '
        'cboFilerState
        '
        Me.cboFilerState.AutoCompleteSource = System.Windows.Forms.AutoCompleteSource.ListItems
        Me.cboFilerState.BackColor = System.Drawing.Color.PaleGoldenrod
        Me.cboFilerState.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cboFilerState.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cboFilerState.FormattingEnabled = True
        Me.cboFilerState.Location = New System.Drawing.Point(320, 125)
        Me.cboFilerState.Name = "cboFilerState"
        Me.cboFilerState.Size = New System.Drawing.Size(56, 21)
        Me.cboFilerState.TabIndex = 13
        '
        'Label7
        '
        Me.Label7.AutoSize = True
        Me.Label7.BackColor = System.Drawing.Color.Transparent
        Me.Label7.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label7.Location = New System.Drawing.Point(64, 128)
        Me.Label7.Name = "Label7"
        Me.Label7.Size = New System.Drawing.Size(28, 13)
        Me.Label7.TabIndex = 10
        Me.Label7.Text = "City"
        '
        'txtFilerCity
        '
        Me.txtFilerCity.BackColor = System.Drawing.Color.PaleGoldenrod
        Me.txtFilerCity.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtFilerCity.Location = New System.Drawing.Point(98, 125)
        Me.txtFilerCity.Name = "txtFilerCity"
        Me.txtFilerCity.Size = New System.Drawing.Size(173, 20)
        Me.txtFilerCity.TabIndex = 11
        '
        'Label8
        '
        Me.Label8.AutoSize = True
        Me.Label8.BackColor = System.Drawing.Color.Transparent
        Me.Label8.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label8.Location = New System.Drawing.Point(40, 102)
        Me.Label8.Name = "Label8"
        Me.Label8.Size = New System.Drawing.Size(52, 13)
        Me.Label8.TabIndex = 8
        Me.Label8.Text = "Address"
        '
        'txtFilerAddress
        '
        Me.txtFilerAddress.BackColor = System.Drawing.Color.PaleGoldenrod
        Me.txtFilerAddress.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtFilerAddress.Location = New System.Drawing.Point(98, 99)
        Me.txtFilerAddress.Name = "txtFilerAddress"
        Me.txtFilerAddress.Size = New System.Drawing.Size(398, 20)
        Me.txtFilerAddress.TabIndex = 9
        '
        'txtCompany
        '
        Me.txtCompany.BackColor = System.Drawing.Color.PaleGoldenrod
        Me.txtCompany.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtCompany.Location = New System.Drawing.Point(98, 21)
        Me.txtCompany.Name = "txtCompany"
        Me.txtCompany.Size = New System.Drawing.Size(398, 20)
        Me.txtCompany.TabIndex = 1
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.BackColor = System.Drawing.Color.Transparent
        Me.Label1.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label1.Location = New System.Drawing.Point(26, 24)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(66, 13)
        Me.Label1.TabIndex = 0
        Me.Label1.Text = "Firm Name"
        '
        'btnSubmit
        '
        Me.btnSubmit.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.btnSubmit.Location = New System.Drawing.Point(363, 278)
        Me.btnSubmit.Name = "btnSubmit"
        Me.btnSubmit.Size = New System.Drawing.Size(63, 23)
        Me.btnSubmit.TabIndex = 2
        Me.btnSubmit.Text = "Submit"
        Me.btnSubmit.UseVisualStyleBackColor = True
        '
        'btnCancel
        '
        Me.btnCancel.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.btnCancel.Location = New System.Drawing.Point(432, 278)
        Me.btnCancel.Name = "btnCancel"
        Me.btnCancel.Size = New System.Drawing.Size(63, 23)
        Me.btnCancel.TabIndex = 3
        Me.btnCancel.Text = "Cancel"
        Me.btnCancel.UseVisualStyleBackColor = True
        '
        'chkSaveAsDefault
        '
        Me.chkSaveAsDefault.AutoSize = True
        Me.chkSaveAsDefault.BackColor = System.Drawing.Color.Transparent
        Me.chkSaveAsDefault.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.chkSaveAsDefault.Location = New System.Drawing.Point(335, 208)
        Me.chkSaveAsDefault.Name = "chkSaveAsDefault"
        Me.chkSaveAsDefault.Size = New System.Drawing.Size(161, 17)
        Me.chkSaveAsDefault.TabIndex = 1
        Me.chkSaveAsDefault.Text = "Save as Default Setting"
        Me.chkSaveAsDefault.UseVisualStyleBackColor = False
        '
        'chkAgreeTerms
        '
        Me.chkAgreeTerms.AutoSize = True
        Me.chkAgreeTerms.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.chkAgreeTerms.Location = New System.Drawing.Point(7, 245)
        Me.chkAgreeTerms.Name = "chkAgreeTerms"
        Me.chkAgreeTerms.Size = New System.Drawing.Size(15, 14)
        Me.chkAgreeTerms.TabIndex = 4
        Me.chkAgreeTerms.UseVisualStyleBackColor = True
        '
        'lnkTerms
        '
        Me.lnkTerms.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lnkTerms.LinkArea = New System.Windows.Forms.LinkArea(74, 20)
        Me.lnkTerms.Location = New System.Drawing.Point(28, 240)
        Me.lnkTerms.Name = "lnkTerms"
        Me.lnkTerms.Size = New System.Drawing.Size(414, 34)
        Me.lnkTerms.TabIndex = 5
        Me.lnkTerms.TabStop = True
        Me.lnkTerms.Text = "By clicking ""Submit"", you acknowledge that you have read and agree to the Terms a" & _
            "nd Conditions of the Service Agreement."
        Me.lnkTerms.UseCompatibleTextRendering = True
        '
        'frmFilerAccount
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(96.0!, 96.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Dpi
        Me.ClientSize = New System.Drawing.Size(501, 308)
        Me.Controls.Add(Me.lnkTerms)
        Me.Controls.Add(Me.chkAgreeTerms)
        Me.Controls.Add(Me.btnCancel)
        Me.Controls.Add(Me.grpFiler)
        Me.Controls.Add(Me.btnSubmit)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedSingle
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "frmFilerAccount"
        Me.ShowIcon = False
        Me.ShowInTaskbar = False
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterParent
        Me.Text = "Filer Information"
        CType(Me.grpFiler, System.ComponentModel.ISupportInitialize).EndInit()
        Me.grpFiler.ResumeLayout(False)
        Me.grpFiler.PerformLayout()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents txtEmail As System.Windows.Forms.TextBox
    Friend WithEvents grpFiler As Infragistics.Win.Misc.UltraGroupBox
    Friend WithEvents Label12 As System.Windows.Forms.Label
    Friend WithEvents txtContactName As System.Windows.Forms.TextBox
    Friend WithEvents Label4 As System.Windows.Forms.Label
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents Label5 As System.Windows.Forms.Label
    Friend WithEvents Label6 As System.Windows.Forms.Label
    Public WithEvents cboFilerState As System.Windows.Forms.ComboBox
    Friend WithEvents Label7 As System.Windows.Forms.Label
    Friend WithEvents txtFilerCity As System.Windows.Forms.TextBox
    Friend WithEvents Label8 As System.Windows.Forms.Label
    Friend WithEvents txtFilerAddress As System.Windows.Forms.TextBox
    Friend WithEvents txtCompany As System.Windows.Forms.TextBox
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents btnSubmit As System.Windows.Forms.Button
    Friend WithEvents Label13 As System.Windows.Forms.Label
    Public WithEvents cboFedIDType As System.Windows.Forms.ComboBox
    Friend WithEvents mskFedID As Infragistics.Win.UltraWinMaskedEdit.UltraMaskedEdit
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents txtReNewPwd As System.Windows.Forms.TextBox
    Friend WithEvents Label9 As System.Windows.Forms.Label
    Friend WithEvents txtNewPwd As System.Windows.Forms.TextBox
    Friend WithEvents Label11 As System.Windows.Forms.Label
    Friend WithEvents btnCancel As System.Windows.Forms.Button
    Friend WithEvents txtPhone As System.Windows.Forms.TextBox
    Friend WithEvents Label14 As System.Windows.Forms.Label
    Friend WithEvents mskFilerZip As Infragistics.Win.UltraWinMaskedEdit.UltraMaskedEdit
    Friend WithEvents chkSaveAsDefault As System.Windows.Forms.CheckBox
    Friend WithEvents chkAgreeTerms As System.Windows.Forms.CheckBox
    Friend WithEvents lnkTerms As System.Windows.Forms.LinkLabel
End Class
