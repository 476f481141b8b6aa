<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class ucSeller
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
        Dim UltraAppearance1 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim UltraAppearance2 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim UltraAppearance3 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Me.mskSellerZip = New Infragistics.Win.UltraWinMaskedEdit.UltraMaskedEdit()
        Me.Label5 = New System.Windows.Forms.Label()
        Me.Label6 = New System.Windows.Forms.Label()
        Me.cboSellerState = New System.Windows.Forms.ComboBox()
        Me.Label7 = New System.Windows.Forms.Label()
        Me.txtSellerCity = New System.Windows.Forms.TextBox()
        Me.Label8 = New System.Windows.Forms.Label()
        Me.txtSellerAddress = New System.Windows.Forms.TextBox()
        Me.txtName2 = New System.Windows.Forms.TextBox()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.txtName1 = New System.Windows.Forms.TextBox()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.Label4 = New System.Windows.Forms.Label()
        Me.txtConfirmationNum = New System.Windows.Forms.TextBox()
        Me.Label9 = New System.Windows.Forms.Label()
        Me.cboSubmitType = New System.Windows.Forms.ComboBox()
        Me.Label10 = New System.Windows.Forms.Label()
        Me.chkForeignAddress = New System.Windows.Forms.CheckBox()
        Me.mskGrossAllocation = New Infragistics.Win.UltraWinMaskedEdit.UltraMaskedEdit()
        Me.Label11 = New System.Windows.Forms.Label()
        Me.chkExchangeProp = New System.Windows.Forms.CheckBox()
        Me.txtAccountNum = New System.Windows.Forms.TextBox()
        Me.Label12 = New System.Windows.Forms.Label()
        Me.Label13 = New System.Windows.Forms.Label()
        Me.txtTaxID = New System.Windows.Forms.TextBox()
        Me.grpSellerAddress = New Infragistics.Win.Misc.UltraGroupBox()
        Me.Label3 = New System.Windows.Forms.Label()
        Me.grpGross = New Infragistics.Win.Misc.UltraGroupBox()
        Me.mskGrossPct = New Infragistics.Win.UltraWinMaskedEdit.UltraMaskedEdit()
        Me.Label14 = New System.Windows.Forms.Label()
        CType(Me.grpSellerAddress, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.grpSellerAddress.SuspendLayout()
        CType(Me.grpGross, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.grpGross.SuspendLayout()
        Me.SuspendLayout()
        '
        'mskSellerZip
        '
        UltraAppearance1.FontData.BoldAsString = "False"
        Me.mskSellerZip.Appearance = UltraAppearance1
        Me.mskSellerZip.DataMode = Infragistics.Win.UltraWinMaskedEdit.MaskMode.Raw
        Me.mskSellerZip.EditAs = Infragistics.Win.UltraWinMaskedEdit.EditAsType.UseSpecifiedMask
        Me.mskSellerZip.InputMask = "99999-9999"
        Me.mskSellerZip.Location = New System.Drawing.Point(406, 45)
        Me.mskSellerZip.Name = "mskSellerZip"
        Me.mskSellerZip.PromptChar = Global.Microsoft.VisualBasic.ChrW(32)
        Me.mskSellerZip.Size = New System.Drawing.Size(71, 20)
        Me.mskSellerZip.TabIndex = 7
        Me.mskSellerZip.Text = "UltraMaskedEdit2"
        '
        'Label5
        '
        Me.Label5.AutoSize = True
        Me.Label5.BackColor = System.Drawing.Color.Transparent
        Me.Label5.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label5.Location = New System.Drawing.Point(375, 48)
        Me.Label5.Name = "Label5"
        Me.Label5.Size = New System.Drawing.Size(25, 13)
        Me.Label5.TabIndex = 6
        Me.Label5.Text = "Zip"
        '
        'Label6
        '
        Me.Label6.AutoSize = True
        Me.Label6.BackColor = System.Drawing.Color.Transparent
        Me.Label6.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label6.Location = New System.Drawing.Point(269, 48)
        Me.Label6.Name = "Label6"
        Me.Label6.Size = New System.Drawing.Size(37, 13)
        Me.Label6.TabIndex = 4
        Me.Label6.Text = "State"
        '
        'cboSellerState
        '
        Me.cboSellerState.AutoCompleteSource = System.Windows.Forms.AutoCompleteSource.ListItems
        Me.cboSellerState.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cboSellerState.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cboSellerState.FormattingEnabled = True
        Me.cboSellerState.Location = New System.Drawing.Point(312, 45)
        Me.cboSellerState.Name = "cboSellerState"
        Me.cboSellerState.Size = New System.Drawing.Size(56, 21)
        Me.cboSellerState.TabIndex = 5
        '
        'Label7
        '
        Me.Label7.AutoSize = True
        Me.Label7.BackColor = System.Drawing.Color.Transparent
        Me.Label7.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label7.Location = New System.Drawing.Point(30, 48)
        Me.Label7.Name = "Label7"
        Me.Label7.Size = New System.Drawing.Size(28, 13)
        Me.Label7.TabIndex = 2
        Me.Label7.Text = "City"
        '
        'txtSellerCity
        '
        Me.txtSellerCity.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtSellerCity.Location = New System.Drawing.Point(64, 45)
        Me.txtSellerCity.Name = "txtSellerCity"
        Me.txtSellerCity.Size = New System.Drawing.Size(199, 20)
        Me.txtSellerCity.TabIndex = 3
        '
        'Label8
        '
        Me.Label8.AutoSize = True
        Me.Label8.BackColor = System.Drawing.Color.Transparent
        Me.Label8.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label8.Location = New System.Drawing.Point(6, 22)
        Me.Label8.Name = "Label8"
        Me.Label8.Size = New System.Drawing.Size(52, 13)
        Me.Label8.TabIndex = 0
        Me.Label8.Text = "Address"
        Me.Label8.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'txtSellerAddress
        '
        Me.txtSellerAddress.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtSellerAddress.Location = New System.Drawing.Point(64, 19)
        Me.txtSellerAddress.Name = "txtSellerAddress"
        Me.txtSellerAddress.Size = New System.Drawing.Size(413, 20)
        Me.txtSellerAddress.TabIndex = 1
        '
        'txtName2
        '
        Me.txtName2.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtName2.Location = New System.Drawing.Point(111, 81)
        Me.txtName2.Name = "txtName2"
        Me.txtName2.Size = New System.Drawing.Size(375, 20)
        Me.txtName2.TabIndex = 10
        '
        'Label2
        '
        Me.Label2.AutoSize = True
        Me.Label2.BackColor = System.Drawing.Color.Transparent
        Me.Label2.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label2.Location = New System.Drawing.Point(19, 84)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(86, 13)
        Me.Label2.TabIndex = 9
        Me.Label2.Text = "Seller Name 2"
        '
        'txtName1
        '
        Me.txtName1.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtName1.Location = New System.Drawing.Point(111, 29)
        Me.txtName1.Name = "txtName1"
        Me.txtName1.Size = New System.Drawing.Size(375, 20)
        Me.txtName1.TabIndex = 5
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.BackColor = System.Drawing.Color.Transparent
        Me.Label1.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label1.Location = New System.Drawing.Point(19, 32)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(86, 13)
        Me.Label1.TabIndex = 4
        Me.Label1.Text = "Seller Name 1"
        '
        'Label4
        '
        Me.Label4.AutoSize = True
        Me.Label4.BackColor = System.Drawing.Color.Transparent
        Me.Label4.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label4.Location = New System.Drawing.Point(16, 5)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(89, 13)
        Me.Label4.TabIndex = 0
        Me.Label4.Text = "Confirmation #"
        '
        'txtConfirmationNum
        '
        Me.txtConfirmationNum.Location = New System.Drawing.Point(111, 3)
        Me.txtConfirmationNum.Name = "txtConfirmationNum"
        Me.txtConfirmationNum.ReadOnly = True
        Me.txtConfirmationNum.Size = New System.Drawing.Size(181, 20)
        Me.txtConfirmationNum.TabIndex = 1
        '
        'Label9
        '
        Me.Label9.AutoSize = True
        Me.Label9.BackColor = System.Drawing.Color.Transparent
        Me.Label9.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label9.Location = New System.Drawing.Point(298, 6)
        Me.Label9.Name = "Label9"
        Me.Label9.Size = New System.Drawing.Size(77, 13)
        Me.Label9.TabIndex = 2
        Me.Label9.Text = "Submit Type"
        '
        'cboSubmitType
        '
        Me.cboSubmitType.AutoCompleteSource = System.Windows.Forms.AutoCompleteSource.ListItems
        Me.cboSubmitType.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cboSubmitType.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cboSubmitType.FormattingEnabled = True
        Me.cboSubmitType.Location = New System.Drawing.Point(381, 2)
        Me.cboSubmitType.Name = "cboSubmitType"
        Me.cboSubmitType.Size = New System.Drawing.Size(105, 21)
        Me.cboSubmitType.TabIndex = 3
        '
        'Label10
        '
        Me.Label10.AutoSize = True
        Me.Label10.BackColor = System.Drawing.Color.Transparent
        Me.Label10.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label10.Location = New System.Drawing.Point(3, 58)
        Me.Label10.Name = "Label10"
        Me.Label10.Size = New System.Drawing.Size(102, 13)
        Me.Label10.TabIndex = 6
        Me.Label10.Text = "Seller's Tax ID #"
        '
        'chkForeignAddress
        '
        Me.chkForeignAddress.AutoSize = True
        Me.chkForeignAddress.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.chkForeignAddress.Location = New System.Drawing.Point(64, 71)
        Me.chkForeignAddress.Name = "chkForeignAddress"
        Me.chkForeignAddress.Size = New System.Drawing.Size(153, 17)
        Me.chkForeignAddress.TabIndex = 8
        Me.chkForeignAddress.Text = "Is it a Foreign Address"
        Me.chkForeignAddress.UseVisualStyleBackColor = True
        '
        'mskGrossAllocation
        '
        UltraAppearance2.FontData.BoldAsString = "False"
        Me.mskGrossAllocation.Appearance = UltraAppearance2
        Me.mskGrossAllocation.EditAs = Infragistics.Win.UltraWinMaskedEdit.EditAsType.UseSpecifiedMask
        Me.mskGrossAllocation.InputMask = "{LOC}n,nnn,nnn,nnn.nn"
        Me.mskGrossAllocation.Location = New System.Drawing.Point(64, 19)
        Me.mskGrossAllocation.Name = "mskGrossAllocation"
        Me.mskGrossAllocation.PromptChar = Global.Microsoft.VisualBasic.ChrW(32)
        Me.mskGrossAllocation.Size = New System.Drawing.Size(95, 20)
        Me.mskGrossAllocation.TabIndex = 1
        '
        'Label11
        '
        Me.Label11.AutoSize = True
        Me.Label11.BackColor = System.Drawing.Color.Transparent
        Me.Label11.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label11.Location = New System.Drawing.Point(9, 22)
        Me.Label11.Name = "Label11"
        Me.Label11.Size = New System.Drawing.Size(49, 13)
        Me.Label11.TabIndex = 0
        Me.Label11.Text = "Amount"
        '
        'chkExchangeProp
        '
        Me.chkExchangeProp.AutoSize = True
        Me.chkExchangeProp.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.chkExchangeProp.Location = New System.Drawing.Point(256, 255)
        Me.chkExchangeProp.Name = "chkExchangeProp"
        Me.chkExchangeProp.Size = New System.Drawing.Size(238, 17)
        Me.chkExchangeProp.TabIndex = 14
        Me.chkExchangeProp.Text = "Exchange of Other Property/Services"
        Me.chkExchangeProp.UseVisualStyleBackColor = True
        '
        'txtAccountNum
        '
        Me.txtAccountNum.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtAccountNum.Location = New System.Drawing.Point(140, 286)
        Me.txtAccountNum.Name = "txtAccountNum"
        Me.txtAccountNum.Size = New System.Drawing.Size(181, 20)
        Me.txtAccountNum.TabIndex = 16
        '
        'Label12
        '
        Me.Label12.AutoSize = True
        Me.Label12.BackColor = System.Drawing.Color.Transparent
        Me.Label12.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label12.Location = New System.Drawing.Point(9, 289)
        Me.Label12.Name = "Label12"
        Me.Label12.Size = New System.Drawing.Size(125, 13)
        Me.Label12.TabIndex = 15
        Me.Label12.Text = "Account # (Optional)"
        '
        'Label13
        '
        Me.Label13.Location = New System.Drawing.Point(108, 104)
        Me.Label13.Name = "Label13"
        Me.Label13.Size = New System.Drawing.Size(399, 28)
        Me.Label13.TabIndex = 11
        Me.Label13.Text = "Name2 is to be used for spouse, trustee or business name of sole proprietorship. U" & _
            "se a separate form (click on Add New Seller) to prepare multiple seller 1099-S."
        '
        'txtTaxID
        '
        Me.txtTaxID.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtTaxID.Location = New System.Drawing.Point(111, 55)
        Me.txtTaxID.Name = "txtTaxID"
        Me.txtTaxID.Size = New System.Drawing.Size(78, 20)
        Me.txtTaxID.TabIndex = 7
        '
        'grpSellerAddress
        '
        Me.grpSellerAddress.Controls.Add(Me.txtSellerAddress)
        Me.grpSellerAddress.Controls.Add(Me.Label8)
        Me.grpSellerAddress.Controls.Add(Me.txtSellerCity)
        Me.grpSellerAddress.Controls.Add(Me.Label7)
        Me.grpSellerAddress.Controls.Add(Me.cboSellerState)
        Me.grpSellerAddress.Controls.Add(Me.Label6)
        Me.grpSellerAddress.Controls.Add(Me.Label5)
        Me.grpSellerAddress.Controls.Add(Me.mskSellerZip)
        Me.grpSellerAddress.Controls.Add(Me.chkForeignAddress)
        Me.grpSellerAddress.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.grpSellerAddress.Location = New System.Drawing.Point(3, 135)
        Me.grpSellerAddress.Name = "grpSellerAddress"
        Me.grpSellerAddress.Size = New System.Drawing.Size(483, 93)
        Me.grpSellerAddress.TabIndex = 12
        Me.grpSellerAddress.Text = "Seller's Forwarding Address (as of 1/31 next year)"
        '
        'Label3
        '
        Me.Label3.AutoSize = True
        Me.Label3.Location = New System.Drawing.Point(195, 58)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(140, 13)
        Me.Label3.TabIndex = 8
        Me.Label3.Text = "Enter Seller Name1's Tax ID"
        '
        'grpGross
        '
        Me.grpGross.Controls.Add(Me.mskGrossPct)
        Me.grpGross.Controls.Add(Me.Label14)
        Me.grpGross.Controls.Add(Me.mskGrossAllocation)
        Me.grpGross.Controls.Add(Me.Label11)
        Me.grpGross.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.grpGross.Location = New System.Drawing.Point(3, 234)
        Me.grpGross.Name = "grpGross"
        Me.grpGross.Size = New System.Drawing.Size(247, 46)
        Me.grpGross.TabIndex = 13
        Me.grpGross.Text = "Seller’s Gross Allocation"
        '
        'mskGrossPct
        '
        UltraAppearance3.FontData.BoldAsString = "False"
        Me.mskGrossPct.Appearance = UltraAppearance3
        Me.mskGrossPct.EditAs = Infragistics.Win.UltraWinMaskedEdit.EditAsType.UseSpecifiedMask
        Me.mskGrossPct.InputMask = "{LOC}nnn.nn"
        Me.mskGrossPct.Location = New System.Drawing.Point(189, 19)
        Me.mskGrossPct.Name = "mskGrossPct"
        Me.mskGrossPct.PromptChar = Global.Microsoft.VisualBasic.ChrW(32)
        Me.mskGrossPct.Size = New System.Drawing.Size(42, 20)
        Me.mskGrossPct.TabIndex = 3
        '
        'Label14
        '
        Me.Label14.AutoSize = True
        Me.Label14.BackColor = System.Drawing.Color.Transparent
        Me.Label14.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label14.Location = New System.Drawing.Point(167, 22)
        Me.Label14.Name = "Label14"
        Me.Label14.Size = New System.Drawing.Size(16, 13)
        Me.Label14.TabIndex = 2
        Me.Label14.Text = "%"
        '
        'ucSeller
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(96.0!, 96.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Dpi
        Me.BackColor = System.Drawing.Color.Transparent
        Me.Controls.Add(Me.grpGross)
        Me.Controls.Add(Me.Label3)
        Me.Controls.Add(Me.grpSellerAddress)
        Me.Controls.Add(Me.txtTaxID)
        Me.Controls.Add(Me.Label13)
        Me.Controls.Add(Me.txtAccountNum)
        Me.Controls.Add(Me.Label12)
        Me.Controls.Add(Me.chkExchangeProp)
        Me.Controls.Add(Me.Label10)
        Me.Controls.Add(Me.Label9)
        Me.Controls.Add(Me.cboSubmitType)
        Me.Controls.Add(Me.Label4)
        Me.Controls.Add(Me.txtConfirmationNum)
        Me.Controls.Add(Me.txtName2)
        Me.Controls.Add(Me.Label2)
        Me.Controls.Add(Me.txtName1)
        Me.Controls.Add(Me.Label1)
        Me.Name = "ucSeller"
        Me.Size = New System.Drawing.Size(491, 315)
        CType(Me.grpSellerAddress, System.ComponentModel.ISupportInitialize).EndInit()
        Me.grpSellerAddress.ResumeLayout(False)
        Me.grpSellerAddress.PerformLayout()
        CType(Me.grpGross, System.ComponentModel.ISupportInitialize).EndInit()
        Me.grpGross.ResumeLayout(False)
        Me.grpGross.PerformLayout()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents mskSellerZip As Infragistics.Win.UltraWinMaskedEdit.UltraMaskedEdit
    Friend WithEvents Label5 As System.Windows.Forms.Label
    Friend WithEvents Label6 As System.Windows.Forms.Label
    Public WithEvents cboSellerState As System.Windows.Forms.ComboBox
    Friend WithEvents Label7 As System.Windows.Forms.Label
    Friend WithEvents txtSellerCity As System.Windows.Forms.TextBox
    Friend WithEvents Label8 As System.Windows.Forms.Label
    Friend WithEvents txtSellerAddress As System.Windows.Forms.TextBox
    Friend WithEvents txtName2 As System.Windows.Forms.TextBox
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents txtName1 As System.Windows.Forms.TextBox
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents Label4 As System.Windows.Forms.Label
    Friend WithEvents txtConfirmationNum As System.Windows.Forms.TextBox
    Friend WithEvents Label9 As System.Windows.Forms.Label
    Public WithEvents cboSubmitType As System.Windows.Forms.ComboBox
    Friend WithEvents Label10 As System.Windows.Forms.Label
    Friend WithEvents chkForeignAddress As System.Windows.Forms.CheckBox
    Friend WithEvents mskGrossAllocation As Infragistics.Win.UltraWinMaskedEdit.UltraMaskedEdit
    Friend WithEvents Label11 As System.Windows.Forms.Label
    Friend WithEvents chkExchangeProp As System.Windows.Forms.CheckBox
    Friend WithEvents txtAccountNum As System.Windows.Forms.TextBox
    Friend WithEvents Label12 As System.Windows.Forms.Label
    Friend WithEvents Label13 As System.Windows.Forms.Label
    Friend WithEvents txtTaxID As System.Windows.Forms.TextBox
    Friend WithEvents grpSellerAddress As Infragistics.Win.Misc.UltraGroupBox
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents grpGross As Infragistics.Win.Misc.UltraGroupBox
    Friend WithEvents mskGrossPct As Infragistics.Win.UltraWinMaskedEdit.UltraMaskedEdit
    Friend WithEvents Label14 As System.Windows.Forms.Label

End Class
