<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmDefaultSettings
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
        Dim Appearance9 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim Appearance10 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim Appearance11 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim Appearance12 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Me.txtEmail = New System.Windows.Forms.TextBox
        Me.mskFilerZip = New Infragistics.Win.UltraWinMaskedEdit.UltraMaskedEdit
        Me.grpFiler = New Infragistics.Win.Misc.UltraGroupBox
        Me.mskFedID = New Infragistics.Win.UltraWinMaskedEdit.UltraMaskedEdit
        Me.Label13 = New System.Windows.Forms.Label
        Me.cboFedIDType = New System.Windows.Forms.ComboBox
        Me.Label12 = New System.Windows.Forms.Label
        Me.mskFax = New Infragistics.Win.UltraWinMaskedEdit.UltraMaskedEdit
        Me.Label11 = New System.Windows.Forms.Label
        Me.mskPhone = New Infragistics.Win.UltraWinMaskedEdit.UltraMaskedEdit
        Me.Label10 = New System.Windows.Forms.Label
        Me.Label9 = New System.Windows.Forms.Label
        Me.txtTitle = New System.Windows.Forms.TextBox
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
        Me.txtName2 = New System.Windows.Forms.TextBox
        Me.Label2 = New System.Windows.Forms.Label
        Me.txtName1 = New System.Windows.Forms.TextBox
        Me.Label1 = New System.Windows.Forms.Label
        Me.btnOk = New System.Windows.Forms.Button
        Me.chkSaveAsDefault = New System.Windows.Forms.CheckBox
        CType(Me.grpFiler, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.grpFiler.SuspendLayout()
        Me.SuspendLayout()
        '
        'txtEmail
        '
        Me.txtEmail.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtEmail.Location = New System.Drawing.Point(98, 203)
        Me.txtEmail.Name = "txtEmail"
        Me.txtEmail.Size = New System.Drawing.Size(398, 20)
        Me.txtEmail.TabIndex = 25
        '
        'mskFilerZip
        '
        Appearance9.BackColor = System.Drawing.Color.PaleGoldenrod
        Appearance9.FontData.BoldAsString = "False"
        Me.mskFilerZip.Appearance = Appearance9
        Me.mskFilerZip.DataMode = Infragistics.Win.UltraWinMaskedEdit.MaskMode.Raw
        Me.mskFilerZip.EditAs = Infragistics.Win.UltraWinMaskedEdit.EditAsType.String
        Me.mskFilerZip.InputMask = "99999-9999"
        Me.mskFilerZip.Location = New System.Drawing.Point(408, 99)
        Me.mskFilerZip.Name = "mskFilerZip"
        Me.mskFilerZip.PromptChar = Global.Microsoft.VisualBasic.ChrW(32)
        Me.mskFilerZip.Size = New System.Drawing.Size(87, 20)
        Me.mskFilerZip.TabIndex = 11
        Me.mskFilerZip.Text = "UltraMaskedEdit2"
        '
        'grpFiler
        '
        Me.grpFiler.Controls.Add(Me.mskFedID)
        Me.grpFiler.Controls.Add(Me.Label13)
        Me.grpFiler.Controls.Add(Me.cboFedIDType)
        Me.grpFiler.Controls.Add(Me.Label12)
        Me.grpFiler.Controls.Add(Me.txtEmail)
        Me.grpFiler.Controls.Add(Me.mskFilerZip)
        Me.grpFiler.Controls.Add(Me.mskFax)
        Me.grpFiler.Controls.Add(Me.Label11)
        Me.grpFiler.Controls.Add(Me.mskPhone)
        Me.grpFiler.Controls.Add(Me.Label10)
        Me.grpFiler.Controls.Add(Me.Label9)
        Me.grpFiler.Controls.Add(Me.txtTitle)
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
        Me.grpFiler.Controls.Add(Me.txtName2)
        Me.grpFiler.Controls.Add(Me.Label2)
        Me.grpFiler.Controls.Add(Me.txtName1)
        Me.grpFiler.Controls.Add(Me.Label1)
        Me.grpFiler.Dock = System.Windows.Forms.DockStyle.Top
        Me.grpFiler.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.grpFiler.Location = New System.Drawing.Point(0, 0)
        Me.grpFiler.Name = "grpFiler"
        Me.grpFiler.Size = New System.Drawing.Size(501, 232)
        Me.grpFiler.TabIndex = 0
        Me.grpFiler.Text = "Filer's Information"
        Me.grpFiler.ViewStyle = Infragistics.Win.Misc.GroupBoxViewStyle.Office2003
        '
        'mskFedID
        '
        Appearance10.BackColor = System.Drawing.Color.PaleGoldenrod
        Appearance10.FontData.BoldAsString = "False"
        Me.mskFedID.Appearance = Appearance10
        Me.mskFedID.DataMode = Infragistics.Win.UltraWinMaskedEdit.MaskMode.Raw
        Me.mskFedID.EditAs = Infragistics.Win.UltraWinMaskedEdit.EditAsType.String
        Me.mskFedID.InputMask = "999999999"
        Me.mskFedID.Location = New System.Drawing.Point(98, 125)
        Me.mskFedID.Name = "mskFedID"
        Me.mskFedID.PromptChar = Global.Microsoft.VisualBasic.ChrW(32)
        Me.mskFedID.Size = New System.Drawing.Size(103, 20)
        Me.mskFedID.TabIndex = 13
        Me.mskFedID.Text = "UltraMaskedEdit2"
        '
        'Label13
        '
        Me.Label13.AutoSize = True
        Me.Label13.BackColor = System.Drawing.Color.Transparent
        Me.Label13.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label13.Location = New System.Drawing.Point(232, 128)
        Me.Label13.Name = "Label13"
        Me.Label13.Size = New System.Drawing.Size(77, 13)
        Me.Label13.TabIndex = 14
        Me.Label13.Text = "Tax ID Type"
        '
        'cboFedIDType
        '
        Me.cboFedIDType.AutoCompleteSource = System.Windows.Forms.AutoCompleteSource.ListItems
        Me.cboFedIDType.BackColor = System.Drawing.Color.PaleGoldenrod
        Me.cboFedIDType.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cboFedIDType.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cboFedIDType.FormattingEnabled = True
        Me.cboFedIDType.Location = New System.Drawing.Point(315, 125)
        Me.cboFedIDType.Name = "cboFedIDType"
        Me.cboFedIDType.Size = New System.Drawing.Size(87, 21)
        Me.cboFedIDType.TabIndex = 15
        '
        'Label12
        '
        Me.Label12.AutoSize = True
        Me.Label12.BackColor = System.Drawing.Color.Transparent
        Me.Label12.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label12.Location = New System.Drawing.Point(55, 206)
        Me.Label12.Name = "Label12"
        Me.Label12.Size = New System.Drawing.Size(37, 13)
        Me.Label12.TabIndex = 24
        Me.Label12.Text = "Email"
        '
        'mskFax
        '
        Appearance11.FontData.BoldAsString = "False"
        Me.mskFax.Appearance = Appearance11
        Me.mskFax.DataMode = Infragistics.Win.UltraWinMaskedEdit.MaskMode.Raw
        Me.mskFax.EditAs = Infragistics.Win.UltraWinMaskedEdit.EditAsType.String
        Me.mskFax.InputMask = "(999) 999-9999"
        Me.mskFax.Location = New System.Drawing.Point(408, 177)
        Me.mskFax.Name = "mskFax"
        Me.mskFax.PromptChar = Global.Microsoft.VisualBasic.ChrW(32)
        Me.mskFax.Size = New System.Drawing.Size(87, 20)
        Me.mskFax.TabIndex = 23
        Me.mskFax.Text = "UltraMaskedEdit1"
        '
        'Label11
        '
        Me.Label11.AutoSize = True
        Me.Label11.BackColor = System.Drawing.Color.Transparent
        Me.Label11.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label11.Location = New System.Drawing.Point(375, 180)
        Me.Label11.Name = "Label11"
        Me.Label11.Size = New System.Drawing.Size(27, 13)
        Me.Label11.TabIndex = 22
        Me.Label11.Text = "Fax"
        '
        'mskPhone
        '
        Appearance12.BackColor = System.Drawing.Color.PaleGoldenrod
        Appearance12.FontData.BoldAsString = "False"
        Me.mskPhone.Appearance = Appearance12
        Me.mskPhone.DataMode = Infragistics.Win.UltraWinMaskedEdit.MaskMode.Raw
        Me.mskPhone.EditAs = Infragistics.Win.UltraWinMaskedEdit.EditAsType.String
        Me.mskPhone.InputMask = "(999) 999-9999"
        Me.mskPhone.Location = New System.Drawing.Point(271, 177)
        Me.mskPhone.Name = "mskPhone"
        Me.mskPhone.PromptChar = Global.Microsoft.VisualBasic.ChrW(32)
        Me.mskPhone.Size = New System.Drawing.Size(87, 20)
        Me.mskPhone.TabIndex = 21
        Me.mskPhone.Text = "UltraMaskedEdit1"
        '
        'Label10
        '
        Me.Label10.AutoSize = True
        Me.Label10.BackColor = System.Drawing.Color.Transparent
        Me.Label10.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label10.Location = New System.Drawing.Point(222, 180)
        Me.Label10.Name = "Label10"
        Me.Label10.Size = New System.Drawing.Size(43, 13)
        Me.Label10.TabIndex = 20
        Me.Label10.Text = "Phone"
        '
        'Label9
        '
        Me.Label9.AutoSize = True
        Me.Label9.BackColor = System.Drawing.Color.Transparent
        Me.Label9.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label9.Location = New System.Drawing.Point(60, 180)
        Me.Label9.Name = "Label9"
        Me.Label9.Size = New System.Drawing.Size(32, 13)
        Me.Label9.TabIndex = 18
        Me.Label9.Text = "Title"
        '
        'txtTitle
        '
        Me.txtTitle.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtTitle.Location = New System.Drawing.Point(98, 177)
        Me.txtTitle.Name = "txtTitle"
        Me.txtTitle.Size = New System.Drawing.Size(118, 20)
        Me.txtTitle.TabIndex = 19
        '
        'txtContactName
        '
        Me.txtContactName.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtContactName.Location = New System.Drawing.Point(98, 151)
        Me.txtContactName.Name = "txtContactName"
        Me.txtContactName.Size = New System.Drawing.Size(398, 20)
        Me.txtContactName.TabIndex = 17
        '
        'Label4
        '
        Me.Label4.AutoSize = True
        Me.Label4.BackColor = System.Drawing.Color.Transparent
        Me.Label4.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label4.Location = New System.Drawing.Point(5, 154)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(87, 13)
        Me.Label4.TabIndex = 16
        Me.Label4.Text = "Contact Name"
        '
        'Label3
        '
        Me.Label3.AutoSize = True
        Me.Label3.BackColor = System.Drawing.Color.Transparent
        Me.Label3.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label3.Location = New System.Drawing.Point(35, 128)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(57, 13)
        Me.Label3.TabIndex = 12
        Me.Label3.Text = "Tax ID #"
        '
        'Label5
        '
        Me.Label5.AutoSize = True
        Me.Label5.BackColor = System.Drawing.Color.Transparent
        Me.Label5.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label5.Location = New System.Drawing.Point(377, 102)
        Me.Label5.Name = "Label5"
        Me.Label5.Size = New System.Drawing.Size(25, 13)
        Me.Label5.TabIndex = 10
        Me.Label5.Text = "Zip"
        '
        'Label6
        '
        Me.Label6.AutoSize = True
        Me.Label6.BackColor = System.Drawing.Color.Transparent
        Me.Label6.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label6.Location = New System.Drawing.Point(272, 102)
        Me.Label6.Name = "Label6"
        Me.Label6.Size = New System.Drawing.Size(37, 13)
        Me.Label6.TabIndex = 8
        Me.Label6.Text = "State"
        '
        'cboFilerState
        '
        Me.cboFilerState.AutoCompleteSource = System.Windows.Forms.AutoCompleteSource.ListItems
        Me.cboFilerState.BackColor = System.Drawing.Color.PaleGoldenrod
        Me.cboFilerState.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cboFilerState.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cboFilerState.FormattingEnabled = True
        Me.cboFilerState.Location = New System.Drawing.Point(315, 99)
        Me.cboFilerState.Name = "cboFilerState"
        Me.cboFilerState.Size = New System.Drawing.Size(56, 21)
        Me.cboFilerState.TabIndex = 9
        '
        'Label7
        '
        Me.Label7.AutoSize = True
        Me.Label7.BackColor = System.Drawing.Color.Transparent
        Me.Label7.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label7.Location = New System.Drawing.Point(64, 102)
        Me.Label7.Name = "Label7"
        Me.Label7.Size = New System.Drawing.Size(28, 13)
        Me.Label7.TabIndex = 6
        Me.Label7.Text = "City"
        '
        'txtFilerCity
        '
        Me.txtFilerCity.BackColor = System.Drawing.Color.PaleGoldenrod
        Me.txtFilerCity.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtFilerCity.Location = New System.Drawing.Point(98, 99)
        Me.txtFilerCity.Name = "txtFilerCity"
        Me.txtFilerCity.Size = New System.Drawing.Size(168, 20)
        Me.txtFilerCity.TabIndex = 7
        '
        'Label8
        '
        Me.Label8.AutoSize = True
        Me.Label8.BackColor = System.Drawing.Color.Transparent
        Me.Label8.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label8.Location = New System.Drawing.Point(40, 76)
        Me.Label8.Name = "Label8"
        Me.Label8.Size = New System.Drawing.Size(52, 13)
        Me.Label8.TabIndex = 4
        Me.Label8.Text = "Address"
        '
        'txtFilerAddress
        '
        Me.txtFilerAddress.BackColor = System.Drawing.Color.PaleGoldenrod
        Me.txtFilerAddress.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtFilerAddress.Location = New System.Drawing.Point(98, 73)
        Me.txtFilerAddress.Name = "txtFilerAddress"
        Me.txtFilerAddress.Size = New System.Drawing.Size(398, 20)
        Me.txtFilerAddress.TabIndex = 5
        '
        'txtName2
        '
        Me.txtName2.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtName2.Location = New System.Drawing.Point(98, 47)
        Me.txtName2.Name = "txtName2"
        Me.txtName2.Size = New System.Drawing.Size(398, 20)
        Me.txtName2.TabIndex = 3
        '
        'Label2
        '
        Me.Label2.AutoSize = True
        Me.Label2.BackColor = System.Drawing.Color.Transparent
        Me.Label2.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label2.Location = New System.Drawing.Point(15, 50)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(77, 13)
        Me.Label2.TabIndex = 2
        Me.Label2.Text = "Firm Name 2"
        '
        'txtName1
        '
        Me.txtName1.BackColor = System.Drawing.Color.PaleGoldenrod
        Me.txtName1.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtName1.Location = New System.Drawing.Point(98, 21)
        Me.txtName1.Name = "txtName1"
        Me.txtName1.Size = New System.Drawing.Size(397, 20)
        Me.txtName1.TabIndex = 1
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.BackColor = System.Drawing.Color.Transparent
        Me.Label1.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label1.Location = New System.Drawing.Point(15, 24)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(77, 13)
        Me.Label1.TabIndex = 0
        Me.Label1.Text = "Firm Name 1"
        '
        'btnOk
        '
        Me.btnOk.Location = New System.Drawing.Point(432, 238)
        Me.btnOk.Name = "btnOk"
        Me.btnOk.Size = New System.Drawing.Size(63, 23)
        Me.btnOk.TabIndex = 1
        Me.btnOk.Text = "Ok"
        Me.btnOk.UseVisualStyleBackColor = True
        '
        'chkSaveAsDefault
        '
        Me.chkSaveAsDefault.AutoSize = True
        Me.chkSaveAsDefault.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.chkSaveAsDefault.Location = New System.Drawing.Point(98, 242)
        Me.chkSaveAsDefault.Name = "chkSaveAsDefault"
        Me.chkSaveAsDefault.Size = New System.Drawing.Size(161, 17)
        Me.chkSaveAsDefault.TabIndex = 9
        Me.chkSaveAsDefault.Text = "Save as Default Setting"
        Me.chkSaveAsDefault.UseVisualStyleBackColor = True
        '
        'frmDefaultSettings
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(96.0!, 96.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Dpi
        Me.ClientSize = New System.Drawing.Size(501, 262)
        Me.Controls.Add(Me.chkSaveAsDefault)
        Me.Controls.Add(Me.grpFiler)
        Me.Controls.Add(Me.btnOk)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedSingle
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "frmDefaultSettings"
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
    Friend WithEvents mskFilerZip As Infragistics.Win.UltraWinMaskedEdit.UltraMaskedEdit
    Friend WithEvents grpFiler As Infragistics.Win.Misc.UltraGroupBox
    Friend WithEvents Label12 As System.Windows.Forms.Label
    Friend WithEvents mskFax As Infragistics.Win.UltraWinMaskedEdit.UltraMaskedEdit
    Friend WithEvents Label11 As System.Windows.Forms.Label
    Friend WithEvents mskPhone As Infragistics.Win.UltraWinMaskedEdit.UltraMaskedEdit
    Friend WithEvents Label10 As System.Windows.Forms.Label
    Friend WithEvents Label9 As System.Windows.Forms.Label
    Friend WithEvents txtTitle As System.Windows.Forms.TextBox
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
    Friend WithEvents txtName2 As System.Windows.Forms.TextBox
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents txtName1 As System.Windows.Forms.TextBox
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents btnOk As System.Windows.Forms.Button
    Friend WithEvents Label13 As System.Windows.Forms.Label
    Public WithEvents cboFedIDType As System.Windows.Forms.ComboBox
    Friend WithEvents mskFedID As Infragistics.Win.UltraWinMaskedEdit.UltraMaskedEdit
    Friend WithEvents chkSaveAsDefault As System.Windows.Forms.CheckBox
End Class
