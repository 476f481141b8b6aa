<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class ucTransInfo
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
        Dim Appearance1 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim Appearance2 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim Appearance3 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Me.mskGrossProceed = New Infragistics.Win.UltraWinMaskedEdit.UltraMaskedEdit
        Me.grpPropDesc = New System.Windows.Forms.GroupBox
        Me.txtPropDescription = New System.Windows.Forms.TextBox
        Me.Label8 = New System.Windows.Forms.Label
        Me.grpPropAddress = New System.Windows.Forms.GroupBox
        Me.txtPropInfo2 = New System.Windows.Forms.TextBox
        Me.txtPropInfo1 = New System.Windows.Forms.TextBox
        Me.mskPropZip = New Infragistics.Win.UltraWinMaskedEdit.UltraMaskedEdit
        Me.Label5 = New System.Windows.Forms.Label
        Me.Label6 = New System.Windows.Forms.Label
        Me.cboPropState = New System.Windows.Forms.ComboBox
        Me.Label7 = New System.Windows.Forms.Label
        Me.txtPropCity = New System.Windows.Forms.TextBox
        Me.Label4 = New System.Windows.Forms.Label
        Me.txtPropStreet = New System.Windows.Forms.TextBox
        Me.Label3 = New System.Windows.Forms.Label
        Me.mskTaxCreditAmt = New Infragistics.Win.UltraWinMaskedEdit.UltraMaskedEdit
        Me.Label2 = New System.Windows.Forms.Label
        Me.Label10 = New System.Windows.Forms.Label
        Me.txtFileNum = New System.Windows.Forms.TextBox
        Me.Label1 = New System.Windows.Forms.Label
        Me.dtpClosingDate = New System.Windows.Forms.DateTimePicker
        Me.grpPropDesc.SuspendLayout()
        Me.grpPropAddress.SuspendLayout()
        Me.SuspendLayout()
        '
        'mskGrossProceed
        '
        Appearance1.FontData.BoldAsString = "False"
        Me.mskGrossProceed.Appearance = Appearance1
        Me.mskGrossProceed.EditAs = Infragistics.Win.UltraWinMaskedEdit.EditAsType.Currency
        Me.mskGrossProceed.InputMask = "{LOC}n,nnn,nnn,nnn.nn"
        Me.mskGrossProceed.Location = New System.Drawing.Point(99, 183)
        Me.mskGrossProceed.Name = "mskGrossProceed"
        Me.mskGrossProceed.PromptChar = Global.Microsoft.VisualBasic.ChrW(32)
        Me.mskGrossProceed.Size = New System.Drawing.Size(92, 20)
        Me.mskGrossProceed.TabIndex = 7
        '
        'grpPropDesc
        '
        Me.grpPropDesc.BackColor = System.Drawing.Color.Transparent
        Me.grpPropDesc.Controls.Add(Me.txtPropDescription)
        Me.grpPropDesc.Controls.Add(Me.Label8)
        Me.grpPropDesc.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.grpPropDesc.Location = New System.Drawing.Point(3, 131)
        Me.grpPropDesc.Name = "grpPropDesc"
        Me.grpPropDesc.Size = New System.Drawing.Size(454, 46)
        Me.grpPropDesc.TabIndex = 5
        Me.grpPropDesc.TabStop = False
        Me.grpPropDesc.Text = "Address of Property or Legal Description (Max 39 chars allowed)"
        '
        'txtPropDescription
        '
        Me.txtPropDescription.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtPropDescription.Location = New System.Drawing.Point(77, 19)
        Me.txtPropDescription.Name = "txtPropDescription"
        Me.txtPropDescription.Size = New System.Drawing.Size(369, 20)
        Me.txtPropDescription.TabIndex = 1
        '
        'Label8
        '
        Me.Label8.AutoSize = True
        Me.Label8.BackColor = System.Drawing.Color.Transparent
        Me.Label8.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label8.Location = New System.Drawing.Point(0, 22)
        Me.Label8.Name = "Label8"
        Me.Label8.Size = New System.Drawing.Size(71, 13)
        Me.Label8.TabIndex = 0
        Me.Label8.Text = "Description"
        '
        'grpPropAddress
        '
        Me.grpPropAddress.BackColor = System.Drawing.Color.Transparent
        Me.grpPropAddress.Controls.Add(Me.txtPropInfo2)
        Me.grpPropAddress.Controls.Add(Me.txtPropInfo1)
        Me.grpPropAddress.Controls.Add(Me.mskPropZip)
        Me.grpPropAddress.Controls.Add(Me.Label5)
        Me.grpPropAddress.Controls.Add(Me.Label6)
        Me.grpPropAddress.Controls.Add(Me.cboPropState)
        Me.grpPropAddress.Controls.Add(Me.Label7)
        Me.grpPropAddress.Controls.Add(Me.txtPropCity)
        Me.grpPropAddress.Controls.Add(Me.Label4)
        Me.grpPropAddress.Controls.Add(Me.txtPropStreet)
        Me.grpPropAddress.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.grpPropAddress.Location = New System.Drawing.Point(3, 29)
        Me.grpPropAddress.Name = "grpPropAddress"
        Me.grpPropAddress.Size = New System.Drawing.Size(454, 97)
        Me.grpPropAddress.TabIndex = 4
        Me.grpPropAddress.TabStop = False
        Me.grpPropAddress.Text = "Property Address"
        '
        'txtPropInfo2
        '
        Me.txtPropInfo2.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtPropInfo2.Location = New System.Drawing.Point(282, 72)
        Me.txtPropInfo2.Name = "txtPropInfo2"
        Me.txtPropInfo2.Size = New System.Drawing.Size(164, 20)
        Me.txtPropInfo2.TabIndex = 9
        '
        'txtPropInfo1
        '
        Me.txtPropInfo1.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtPropInfo1.Location = New System.Drawing.Point(77, 71)
        Me.txtPropInfo1.Name = "txtPropInfo1"
        Me.txtPropInfo1.Size = New System.Drawing.Size(152, 20)
        Me.txtPropInfo1.TabIndex = 8
        '
        'mskPropZip
        '
        Appearance2.FontData.BoldAsString = "False"
        Me.mskPropZip.Appearance = Appearance2
        Me.mskPropZip.DataMode = Infragistics.Win.UltraWinMaskedEdit.MaskMode.Raw
        Me.mskPropZip.EditAs = Infragistics.Win.UltraWinMaskedEdit.EditAsType.Currency
        Me.mskPropZip.InputMask = "99999-9999"
        Me.mskPropZip.Location = New System.Drawing.Point(375, 45)
        Me.mskPropZip.Name = "mskPropZip"
        Me.mskPropZip.PromptChar = Global.Microsoft.VisualBasic.ChrW(32)
        Me.mskPropZip.Size = New System.Drawing.Size(71, 20)
        Me.mskPropZip.TabIndex = 7
        '
        'Label5
        '
        Me.Label5.AutoSize = True
        Me.Label5.BackColor = System.Drawing.Color.Transparent
        Me.Label5.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label5.Location = New System.Drawing.Point(344, 48)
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
        Me.Label6.Location = New System.Drawing.Point(239, 48)
        Me.Label6.Name = "Label6"
        Me.Label6.Size = New System.Drawing.Size(37, 13)
        Me.Label6.TabIndex = 4
        Me.Label6.Text = "State"
        '
        'cboPropState
        '
        Me.cboPropState.AutoCompleteSource = System.Windows.Forms.AutoCompleteSource.ListItems
        Me.cboPropState.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cboPropState.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cboPropState.FormattingEnabled = True
        Me.cboPropState.Location = New System.Drawing.Point(282, 45)
        Me.cboPropState.Name = "cboPropState"
        Me.cboPropState.Size = New System.Drawing.Size(56, 21)
        Me.cboPropState.TabIndex = 5
        '
        'Label7
        '
        Me.Label7.AutoSize = True
        Me.Label7.BackColor = System.Drawing.Color.Transparent
        Me.Label7.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label7.Location = New System.Drawing.Point(43, 48)
        Me.Label7.Name = "Label7"
        Me.Label7.Size = New System.Drawing.Size(28, 13)
        Me.Label7.TabIndex = 2
        Me.Label7.Text = "City"
        '
        'txtPropCity
        '
        Me.txtPropCity.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtPropCity.Location = New System.Drawing.Point(77, 45)
        Me.txtPropCity.Name = "txtPropCity"
        Me.txtPropCity.Size = New System.Drawing.Size(152, 20)
        Me.txtPropCity.TabIndex = 3
        '
        'Label4
        '
        Me.Label4.AutoSize = True
        Me.Label4.BackColor = System.Drawing.Color.Transparent
        Me.Label4.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label4.Location = New System.Drawing.Point(19, 22)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(52, 13)
        Me.Label4.TabIndex = 0
        Me.Label4.Text = "Address"
        '
        'txtPropStreet
        '
        Me.txtPropStreet.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtPropStreet.Location = New System.Drawing.Point(77, 19)
        Me.txtPropStreet.Name = "txtPropStreet"
        Me.txtPropStreet.Size = New System.Drawing.Size(369, 20)
        Me.txtPropStreet.TabIndex = 1
        '
        'Label3
        '
        Me.Label3.AutoSize = True
        Me.Label3.BackColor = System.Drawing.Color.Transparent
        Me.Label3.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label3.Location = New System.Drawing.Point(3, 186)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(90, 13)
        Me.Label3.TabIndex = 6
        Me.Label3.Text = "Gross Proceed"
        '
        'mskTaxCreditAmt
        '
        Appearance3.FontData.BoldAsString = "False"
        Me.mskTaxCreditAmt.Appearance = Appearance3
        Me.mskTaxCreditAmt.EditAs = Infragistics.Win.UltraWinMaskedEdit.EditAsType.Currency
        Me.mskTaxCreditAmt.InputMask = "{LOC}nnnnnnnnnn.nn"
        Me.mskTaxCreditAmt.Location = New System.Drawing.Point(364, 183)
        Me.mskTaxCreditAmt.Name = "mskTaxCreditAmt"
        Me.mskTaxCreditAmt.PromptChar = Global.Microsoft.VisualBasic.ChrW(32)
        Me.mskTaxCreditAmt.Size = New System.Drawing.Size(85, 20)
        Me.mskTaxCreditAmt.TabIndex = 9
        '
        'Label2
        '
        Me.Label2.BackColor = System.Drawing.Color.Transparent
        Me.Label2.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label2.Location = New System.Drawing.Point(197, 186)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(161, 28)
        Me.Label2.TabIndex = 8
        Me.Label2.Text = "Seller’s Prepaid Property Tax Credit"
        Me.Label2.TextAlign = System.Drawing.ContentAlignment.TopCenter
        '
        'Label10
        '
        Me.Label10.AutoSize = True
        Me.Label10.BackColor = System.Drawing.Color.Transparent
        Me.Label10.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label10.Location = New System.Drawing.Point(270, 7)
        Me.Label10.Name = "Label10"
        Me.Label10.Size = New System.Drawing.Size(79, 13)
        Me.Label10.TabIndex = 2
        Me.Label10.Text = "Closing Date"
        '
        'txtFileNum
        '
        Me.txtFileNum.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtFileNum.Location = New System.Drawing.Point(80, 4)
        Me.txtFileNum.Name = "txtFileNum"
        Me.txtFileNum.Size = New System.Drawing.Size(189, 20)
        Me.txtFileNum.TabIndex = 1
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.BackColor = System.Drawing.Color.Transparent
        Me.Label1.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label1.Location = New System.Drawing.Point(3, 7)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(71, 13)
        Me.Label1.TabIndex = 0
        Me.Label1.Text = "Case File #"
        '
        'dtpClosingDate
        '
        Me.dtpClosingDate.Font = New System.Drawing.Font("Courier New", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.dtpClosingDate.Format = System.Windows.Forms.DateTimePickerFormat.[Short]
        Me.dtpClosingDate.Location = New System.Drawing.Point(351, 4)
        Me.dtpClosingDate.Name = "dtpClosingDate"
        Me.dtpClosingDate.ShowCheckBox = True
        Me.dtpClosingDate.Size = New System.Drawing.Size(113, 21)
        Me.dtpClosingDate.TabIndex = 17
        '
        'ucTransInfo
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(96.0!, 96.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Dpi
        Me.BackColor = System.Drawing.Color.Transparent
        Me.Controls.Add(Me.dtpClosingDate)
        Me.Controls.Add(Me.mskGrossProceed)
        Me.Controls.Add(Me.grpPropDesc)
        Me.Controls.Add(Me.txtFileNum)
        Me.Controls.Add(Me.grpPropAddress)
        Me.Controls.Add(Me.Label1)
        Me.Controls.Add(Me.Label3)
        Me.Controls.Add(Me.Label10)
        Me.Controls.Add(Me.Label2)
        Me.Controls.Add(Me.mskTaxCreditAmt)
        Me.Name = "ucTransInfo"
        Me.Size = New System.Drawing.Size(468, 219)
        Me.grpPropDesc.ResumeLayout(False)
        Me.grpPropDesc.PerformLayout()
        Me.grpPropAddress.ResumeLayout(False)
        Me.grpPropAddress.PerformLayout()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents txtFileNum As System.Windows.Forms.TextBox
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents Label10 As System.Windows.Forms.Label
    Friend WithEvents Label8 As System.Windows.Forms.Label
    Friend WithEvents txtPropDescription As System.Windows.Forms.TextBox
    Friend WithEvents mskTaxCreditAmt As Infragistics.Win.UltraWinMaskedEdit.UltraMaskedEdit
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents grpPropAddress As System.Windows.Forms.GroupBox
    Friend WithEvents mskPropZip As Infragistics.Win.UltraWinMaskedEdit.UltraMaskedEdit
    Friend WithEvents Label5 As System.Windows.Forms.Label
    Friend WithEvents Label6 As System.Windows.Forms.Label
    Public WithEvents cboPropState As System.Windows.Forms.ComboBox
    Friend WithEvents Label7 As System.Windows.Forms.Label
    Friend WithEvents txtPropCity As System.Windows.Forms.TextBox
    Friend WithEvents Label4 As System.Windows.Forms.Label
    Friend WithEvents txtPropStreet As System.Windows.Forms.TextBox
    Friend WithEvents txtPropInfo2 As System.Windows.Forms.TextBox
    Friend WithEvents txtPropInfo1 As System.Windows.Forms.TextBox
    Friend WithEvents grpPropDesc As System.Windows.Forms.GroupBox
    Friend WithEvents mskGrossProceed As Infragistics.Win.UltraWinMaskedEdit.UltraMaskedEdit
    Friend WithEvents dtpClosingDate As System.Windows.Forms.DateTimePicker
End Class
