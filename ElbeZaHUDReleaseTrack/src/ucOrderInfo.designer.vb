<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class ucOrderInfo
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
        Me.grpPropAddress = New System.Windows.Forms.GroupBox
        Me.Label18 = New System.Windows.Forms.Label
        Me.txtPropCounty = New System.Windows.Forms.TextBox
        Me.mskPropZip = New Infragistics.Win.UltraWinMaskedEdit.UltraMaskedEdit
        Me.Label5 = New System.Windows.Forms.Label
        Me.Label6 = New System.Windows.Forms.Label
        Me.cboPropState = New System.Windows.Forms.ComboBox
        Me.Label7 = New System.Windows.Forms.Label
        Me.txtPropCity = New System.Windows.Forms.TextBox
        Me.Label4 = New System.Windows.Forms.Label
        Me.txtPropStreet = New System.Windows.Forms.TextBox
        Me.grpBorrower = New System.Windows.Forms.GroupBox
        Me.btnBorrMore = New System.Windows.Forms.Button
        Me.Label8 = New System.Windows.Forms.Label
        Me.txtFName_B2 = New System.Windows.Forms.TextBox
        Me.txtLName_B2 = New System.Windows.Forms.TextBox
        Me.Label2 = New System.Windows.Forms.Label
        Me.Label1 = New System.Windows.Forms.Label
        Me.txtFName_B1 = New System.Windows.Forms.TextBox
        Me.Label3 = New System.Windows.Forms.Label
        Me.txtLName_B1 = New System.Windows.Forms.TextBox
        Me.grpSeller = New System.Windows.Forms.GroupBox
        Me.btnSellerMore = New System.Windows.Forms.Button
        Me.Label9 = New System.Windows.Forms.Label
        Me.txtFName_S2 = New System.Windows.Forms.TextBox
        Me.txtLName_S2 = New System.Windows.Forms.TextBox
        Me.Label10 = New System.Windows.Forms.Label
        Me.Label11 = New System.Windows.Forms.Label
        Me.txtFName_S1 = New System.Windows.Forms.TextBox
        Me.Label12 = New System.Windows.Forms.Label
        Me.txtLName_S1 = New System.Windows.Forms.TextBox
        Me.Label13 = New System.Windows.Forms.Label
        Me.txtConfirmationNum = New System.Windows.Forms.TextBox
        Me.grpSellerAddress = New Infragistics.Win.Misc.UltraGroupBox
        Me.txtSellerAddress = New System.Windows.Forms.TextBox
        Me.Label14 = New System.Windows.Forms.Label
        Me.txtSellerCity = New System.Windows.Forms.TextBox
        Me.Label15 = New System.Windows.Forms.Label
        Me.cboSellerState = New System.Windows.Forms.ComboBox
        Me.Label16 = New System.Windows.Forms.Label
        Me.Label17 = New System.Windows.Forms.Label
        Me.mskSellerZip = New Infragistics.Win.UltraWinMaskedEdit.UltraMaskedEdit
        Me.grpOT_ = New System.Windows.Forms.GroupBox
        Me.optRef = New System.Windows.Forms.RadioButton
        Me.optPurchase = New System.Windows.Forms.RadioButton
        Me.Label19 = New System.Windows.Forms.Label
        Me.grpPropAddress.SuspendLayout()
        Me.grpBorrower.SuspendLayout()
        Me.grpSeller.SuspendLayout()
        CType(Me.grpSellerAddress, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.grpSellerAddress.SuspendLayout()
        Me.grpOT_.SuspendLayout()
        Me.SuspendLayout()
        '
        'grpPropAddress
        '
        Me.grpPropAddress.BackColor = System.Drawing.Color.Transparent
        Me.grpPropAddress.Controls.Add(Me.Label18)
        Me.grpPropAddress.Controls.Add(Me.txtPropCounty)
        Me.grpPropAddress.Controls.Add(Me.mskPropZip)
        Me.grpPropAddress.Controls.Add(Me.Label5)
        Me.grpPropAddress.Controls.Add(Me.Label6)
        Me.grpPropAddress.Controls.Add(Me.cboPropState)
        Me.grpPropAddress.Controls.Add(Me.Label7)
        Me.grpPropAddress.Controls.Add(Me.txtPropCity)
        Me.grpPropAddress.Controls.Add(Me.Label4)
        Me.grpPropAddress.Controls.Add(Me.txtPropStreet)
        Me.grpPropAddress.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.grpPropAddress.Location = New System.Drawing.Point(3, 162)
        Me.grpPropAddress.Name = "grpPropAddress"
        Me.grpPropAddress.Size = New System.Drawing.Size(385, 106)
        Me.grpPropAddress.TabIndex = 5
        Me.grpPropAddress.TabStop = False
        Me.grpPropAddress.Text = "Property Address"
        '
        'Label18
        '
        Me.Label18.AutoSize = True
        Me.Label18.BackColor = System.Drawing.Color.Transparent
        Me.Label18.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label18.Location = New System.Drawing.Point(25, 48)
        Me.Label18.Name = "Label18"
        Me.Label18.Size = New System.Drawing.Size(28, 13)
        Me.Label18.TabIndex = 9
        Me.Label18.Text = "City"
        '
        'txtPropCounty
        '
        Me.txtPropCounty.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtPropCounty.Location = New System.Drawing.Point(59, 72)
        Me.txtPropCounty.Name = "txtPropCounty"
        Me.txtPropCounty.Size = New System.Drawing.Size(198, 20)
        Me.txtPropCounty.TabIndex = 2
        '
        'mskPropZip
        '
        Appearance1.FontData.BoldAsString = "False"
        Me.mskPropZip.Appearance = Appearance1
        Me.mskPropZip.DataMode = Infragistics.Win.UltraWinMaskedEdit.MaskMode.Raw
        Me.mskPropZip.EditAs = Infragistics.Win.UltraWinMaskedEdit.EditAsType.String
        Me.mskPropZip.InputMask = "99999-9999"
        Me.mskPropZip.Location = New System.Drawing.Point(306, 72)
        Me.mskPropZip.Name = "mskPropZip"
        Me.mskPropZip.PromptChar = Global.Microsoft.VisualBasic.ChrW(32)
        Me.mskPropZip.Size = New System.Drawing.Size(71, 20)
        Me.mskPropZip.TabIndex = 8
        '
        'Label5
        '
        Me.Label5.AutoSize = True
        Me.Label5.BackColor = System.Drawing.Color.Transparent
        Me.Label5.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label5.Location = New System.Drawing.Point(275, 75)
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
        Me.Label6.Location = New System.Drawing.Point(263, 48)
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
        Me.cboPropState.Location = New System.Drawing.Point(306, 45)
        Me.cboPropState.Name = "cboPropState"
        Me.cboPropState.Size = New System.Drawing.Size(71, 21)
        Me.cboPropState.TabIndex = 5
        '
        'Label7
        '
        Me.Label7.AutoSize = True
        Me.Label7.BackColor = System.Drawing.Color.Transparent
        Me.Label7.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label7.Location = New System.Drawing.Point(7, 75)
        Me.Label7.Name = "Label7"
        Me.Label7.Size = New System.Drawing.Size(46, 13)
        Me.Label7.TabIndex = 2
        Me.Label7.Text = "County"
        '
        'txtPropCity
        '
        Me.txtPropCity.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtPropCity.Location = New System.Drawing.Point(59, 45)
        Me.txtPropCity.Name = "txtPropCity"
        Me.txtPropCity.Size = New System.Drawing.Size(198, 20)
        Me.txtPropCity.TabIndex = 3
        '
        'Label4
        '
        Me.Label4.AutoSize = True
        Me.Label4.BackColor = System.Drawing.Color.Transparent
        Me.Label4.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label4.Location = New System.Drawing.Point(6, 22)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(52, 13)
        Me.Label4.TabIndex = 0
        Me.Label4.Text = "Address"
        '
        'txtPropStreet
        '
        Me.txtPropStreet.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtPropStreet.Location = New System.Drawing.Point(59, 19)
        Me.txtPropStreet.Name = "txtPropStreet"
        Me.txtPropStreet.Size = New System.Drawing.Size(318, 20)
        Me.txtPropStreet.TabIndex = 1
        '
        'grpBorrower
        '
        Me.grpBorrower.BackColor = System.Drawing.Color.Transparent
        Me.grpBorrower.Controls.Add(Me.btnBorrMore)
        Me.grpBorrower.Controls.Add(Me.Label8)
        Me.grpBorrower.Controls.Add(Me.txtFName_B2)
        Me.grpBorrower.Controls.Add(Me.txtLName_B2)
        Me.grpBorrower.Controls.Add(Me.Label2)
        Me.grpBorrower.Controls.Add(Me.Label1)
        Me.grpBorrower.Controls.Add(Me.txtFName_B1)
        Me.grpBorrower.Controls.Add(Me.Label3)
        Me.grpBorrower.Controls.Add(Me.txtLName_B1)
        Me.grpBorrower.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.grpBorrower.Location = New System.Drawing.Point(3, 41)
        Me.grpBorrower.Name = "grpBorrower"
        Me.grpBorrower.Size = New System.Drawing.Size(385, 115)
        Me.grpBorrower.TabIndex = 6
        Me.grpBorrower.TabStop = False
        Me.grpBorrower.Text = "Buyer(s)"
        '
        'btnBorrMore
        '
        Me.btnBorrMore.BackColor = System.Drawing.Color.PowderBlue
        Me.btnBorrMore.Location = New System.Drawing.Point(318, 82)
        Me.btnBorrMore.Margin = New System.Windows.Forms.Padding(4)
        Me.btnBorrMore.Name = "btnBorrMore"
        Me.btnBorrMore.Size = New System.Drawing.Size(59, 26)
        Me.btnBorrMore.TabIndex = 13
        Me.btnBorrMore.Text = "More..."
        Me.btnBorrMore.UseVisualStyleBackColor = False
        '
        'Label8
        '
        Me.Label8.AutoSize = True
        Me.Label8.BackColor = System.Drawing.Color.Transparent
        Me.Label8.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label8.Location = New System.Drawing.Point(6, 61)
        Me.Label8.Name = "Label8"
        Me.Label8.Size = New System.Drawing.Size(47, 13)
        Me.Label8.TabIndex = 9
        Me.Label8.Text = "Party 2"
        '
        'txtFName_B2
        '
        Me.txtFName_B2.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtFName_B2.Location = New System.Drawing.Point(221, 58)
        Me.txtFName_B2.Name = "txtFName_B2"
        Me.txtFName_B2.Size = New System.Drawing.Size(156, 20)
        Me.txtFName_B2.TabIndex = 8
        '
        'txtLName_B2
        '
        Me.txtLName_B2.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtLName_B2.Location = New System.Drawing.Point(59, 58)
        Me.txtLName_B2.Name = "txtLName_B2"
        Me.txtLName_B2.Size = New System.Drawing.Size(156, 20)
        Me.txtLName_B2.TabIndex = 7
        '
        'Label2
        '
        Me.Label2.AutoSize = True
        Me.Label2.BackColor = System.Drawing.Color.Transparent
        Me.Label2.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label2.Location = New System.Drawing.Point(6, 35)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(47, 13)
        Me.Label2.TabIndex = 6
        Me.Label2.Text = "Party 1"
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.BackColor = System.Drawing.Color.Transparent
        Me.Label1.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label1.Location = New System.Drawing.Point(261, 16)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(67, 13)
        Me.Label1.TabIndex = 4
        Me.Label1.Text = "First Name"
        '
        'txtFName_B1
        '
        Me.txtFName_B1.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtFName_B1.Location = New System.Drawing.Point(221, 32)
        Me.txtFName_B1.Name = "txtFName_B1"
        Me.txtFName_B1.Size = New System.Drawing.Size(156, 20)
        Me.txtFName_B1.TabIndex = 5
        '
        'Label3
        '
        Me.Label3.AutoSize = True
        Me.Label3.BackColor = System.Drawing.Color.Transparent
        Me.Label3.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label3.Location = New System.Drawing.Point(111, 16)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(67, 13)
        Me.Label3.TabIndex = 2
        Me.Label3.Text = "Last Name"
        '
        'txtLName_B1
        '
        Me.txtLName_B1.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtLName_B1.Location = New System.Drawing.Point(59, 32)
        Me.txtLName_B1.Name = "txtLName_B1"
        Me.txtLName_B1.Size = New System.Drawing.Size(156, 20)
        Me.txtLName_B1.TabIndex = 3
        '
        'grpSeller
        '
        Me.grpSeller.BackColor = System.Drawing.Color.Transparent
        Me.grpSeller.Controls.Add(Me.btnSellerMore)
        Me.grpSeller.Controls.Add(Me.Label9)
        Me.grpSeller.Controls.Add(Me.txtFName_S2)
        Me.grpSeller.Controls.Add(Me.txtLName_S2)
        Me.grpSeller.Controls.Add(Me.Label10)
        Me.grpSeller.Controls.Add(Me.Label11)
        Me.grpSeller.Controls.Add(Me.txtFName_S1)
        Me.grpSeller.Controls.Add(Me.Label12)
        Me.grpSeller.Controls.Add(Me.txtLName_S1)
        Me.grpSeller.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.grpSeller.Location = New System.Drawing.Point(394, 41)
        Me.grpSeller.Name = "grpSeller"
        Me.grpSeller.Size = New System.Drawing.Size(385, 115)
        Me.grpSeller.TabIndex = 7
        Me.grpSeller.TabStop = False
        Me.grpSeller.Text = "Seller(s)"
        '
        'btnSellerMore
        '
        Me.btnSellerMore.BackColor = System.Drawing.Color.PowderBlue
        Me.btnSellerMore.Location = New System.Drawing.Point(318, 82)
        Me.btnSellerMore.Margin = New System.Windows.Forms.Padding(4)
        Me.btnSellerMore.Name = "btnSellerMore"
        Me.btnSellerMore.Size = New System.Drawing.Size(59, 26)
        Me.btnSellerMore.TabIndex = 13
        Me.btnSellerMore.Text = "More..."
        Me.btnSellerMore.UseVisualStyleBackColor = False
        '
        'Label9
        '
        Me.Label9.AutoSize = True
        Me.Label9.BackColor = System.Drawing.Color.Transparent
        Me.Label9.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label9.Location = New System.Drawing.Point(6, 61)
        Me.Label9.Name = "Label9"
        Me.Label9.Size = New System.Drawing.Size(47, 13)
        Me.Label9.TabIndex = 9
        Me.Label9.Text = "Party 2"
        '
        'txtFName_S2
        '
        Me.txtFName_S2.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtFName_S2.Location = New System.Drawing.Point(221, 58)
        Me.txtFName_S2.Name = "txtFName_S2"
        Me.txtFName_S2.Size = New System.Drawing.Size(156, 20)
        Me.txtFName_S2.TabIndex = 8
        '
        'txtLName_S2
        '
        Me.txtLName_S2.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtLName_S2.Location = New System.Drawing.Point(59, 58)
        Me.txtLName_S2.Name = "txtLName_S2"
        Me.txtLName_S2.Size = New System.Drawing.Size(156, 20)
        Me.txtLName_S2.TabIndex = 7
        '
        'Label10
        '
        Me.Label10.AutoSize = True
        Me.Label10.BackColor = System.Drawing.Color.Transparent
        Me.Label10.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label10.Location = New System.Drawing.Point(6, 35)
        Me.Label10.Name = "Label10"
        Me.Label10.Size = New System.Drawing.Size(47, 13)
        Me.Label10.TabIndex = 6
        Me.Label10.Text = "Party 1"
        '
        'Label11
        '
        Me.Label11.AutoSize = True
        Me.Label11.BackColor = System.Drawing.Color.Transparent
        Me.Label11.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label11.Location = New System.Drawing.Point(261, 16)
        Me.Label11.Name = "Label11"
        Me.Label11.Size = New System.Drawing.Size(67, 13)
        Me.Label11.TabIndex = 4
        Me.Label11.Text = "First Name"
        '
        'txtFName_S1
        '
        Me.txtFName_S1.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtFName_S1.Location = New System.Drawing.Point(221, 32)
        Me.txtFName_S1.Name = "txtFName_S1"
        Me.txtFName_S1.Size = New System.Drawing.Size(156, 20)
        Me.txtFName_S1.TabIndex = 5
        '
        'Label12
        '
        Me.Label12.AutoSize = True
        Me.Label12.BackColor = System.Drawing.Color.Transparent
        Me.Label12.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label12.Location = New System.Drawing.Point(111, 16)
        Me.Label12.Name = "Label12"
        Me.Label12.Size = New System.Drawing.Size(67, 13)
        Me.Label12.TabIndex = 2
        Me.Label12.Text = "Last Name"
        '
        'txtLName_S1
        '
        Me.txtLName_S1.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtLName_S1.Location = New System.Drawing.Point(59, 32)
        Me.txtLName_S1.Name = "txtLName_S1"
        Me.txtLName_S1.Size = New System.Drawing.Size(156, 20)
        Me.txtLName_S1.TabIndex = 3
        '
        'Label13
        '
        Me.Label13.AutoSize = True
        Me.Label13.BackColor = System.Drawing.Color.Transparent
        Me.Label13.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label13.Location = New System.Drawing.Point(418, 12)
        Me.Label13.Name = "Label13"
        Me.Label13.Size = New System.Drawing.Size(89, 13)
        Me.Label13.TabIndex = 8
        Me.Label13.Text = "Confirmation #"
        '
        'txtConfirmationNum
        '
        Me.txtConfirmationNum.Location = New System.Drawing.Point(513, 9)
        Me.txtConfirmationNum.Name = "txtConfirmationNum"
        Me.txtConfirmationNum.ReadOnly = True
        Me.txtConfirmationNum.Size = New System.Drawing.Size(258, 20)
        Me.txtConfirmationNum.TabIndex = 9
        '
        'grpSellerAddress
        '
        Me.grpSellerAddress.Controls.Add(Me.txtSellerAddress)
        Me.grpSellerAddress.Controls.Add(Me.Label14)
        Me.grpSellerAddress.Controls.Add(Me.txtSellerCity)
        Me.grpSellerAddress.Controls.Add(Me.Label15)
        Me.grpSellerAddress.Controls.Add(Me.cboSellerState)
        Me.grpSellerAddress.Controls.Add(Me.Label16)
        Me.grpSellerAddress.Controls.Add(Me.Label17)
        Me.grpSellerAddress.Controls.Add(Me.mskSellerZip)
        Me.grpSellerAddress.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.grpSellerAddress.Location = New System.Drawing.Point(394, 162)
        Me.grpSellerAddress.Name = "grpSellerAddress"
        Me.grpSellerAddress.Size = New System.Drawing.Size(385, 80)
        Me.grpSellerAddress.TabIndex = 13
        Me.grpSellerAddress.Text = "Seller's Forwarding Address"
        '
        'txtSellerAddress
        '
        Me.txtSellerAddress.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtSellerAddress.Location = New System.Drawing.Point(59, 19)
        Me.txtSellerAddress.Name = "txtSellerAddress"
        Me.txtSellerAddress.Size = New System.Drawing.Size(315, 20)
        Me.txtSellerAddress.TabIndex = 1
        '
        'Label14
        '
        Me.Label14.AutoSize = True
        Me.Label14.BackColor = System.Drawing.Color.Transparent
        Me.Label14.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label14.Location = New System.Drawing.Point(6, 22)
        Me.Label14.Name = "Label14"
        Me.Label14.Size = New System.Drawing.Size(52, 13)
        Me.Label14.TabIndex = 0
        Me.Label14.Text = "Address"
        Me.Label14.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'txtSellerCity
        '
        Me.txtSellerCity.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtSellerCity.Location = New System.Drawing.Point(59, 45)
        Me.txtSellerCity.Name = "txtSellerCity"
        Me.txtSellerCity.Size = New System.Drawing.Size(110, 20)
        Me.txtSellerCity.TabIndex = 3
        '
        'Label15
        '
        Me.Label15.AutoSize = True
        Me.Label15.BackColor = System.Drawing.Color.Transparent
        Me.Label15.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label15.Location = New System.Drawing.Point(25, 48)
        Me.Label15.Name = "Label15"
        Me.Label15.Size = New System.Drawing.Size(28, 13)
        Me.Label15.TabIndex = 2
        Me.Label15.Text = "City"
        '
        'cboSellerState
        '
        Me.cboSellerState.AutoCompleteSource = System.Windows.Forms.AutoCompleteSource.ListItems
        Me.cboSellerState.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cboSellerState.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cboSellerState.FormattingEnabled = True
        Me.cboSellerState.Location = New System.Drawing.Point(218, 45)
        Me.cboSellerState.Name = "cboSellerState"
        Me.cboSellerState.Size = New System.Drawing.Size(48, 21)
        Me.cboSellerState.TabIndex = 5
        '
        'Label16
        '
        Me.Label16.AutoSize = True
        Me.Label16.BackColor = System.Drawing.Color.Transparent
        Me.Label16.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label16.Location = New System.Drawing.Point(175, 48)
        Me.Label16.Name = "Label16"
        Me.Label16.Size = New System.Drawing.Size(37, 13)
        Me.Label16.TabIndex = 4
        Me.Label16.Text = "State"
        '
        'Label17
        '
        Me.Label17.AutoSize = True
        Me.Label17.BackColor = System.Drawing.Color.Transparent
        Me.Label17.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label17.Location = New System.Drawing.Point(272, 48)
        Me.Label17.Name = "Label17"
        Me.Label17.Size = New System.Drawing.Size(25, 13)
        Me.Label17.TabIndex = 6
        Me.Label17.Text = "Zip"
        '
        'mskSellerZip
        '
        Appearance2.FontData.BoldAsString = "False"
        Me.mskSellerZip.Appearance = Appearance2
        Me.mskSellerZip.DataMode = Infragistics.Win.UltraWinMaskedEdit.MaskMode.Raw
        Me.mskSellerZip.EditAs = Infragistics.Win.UltraWinMaskedEdit.EditAsType.String
        Me.mskSellerZip.InputMask = "99999-9999"
        Me.mskSellerZip.Location = New System.Drawing.Point(303, 45)
        Me.mskSellerZip.Name = "mskSellerZip"
        Me.mskSellerZip.PromptChar = Global.Microsoft.VisualBasic.ChrW(32)
        Me.mskSellerZip.Size = New System.Drawing.Size(71, 20)
        Me.mskSellerZip.TabIndex = 7
        Me.mskSellerZip.Text = "UltraMaskedEdit2"
        '
        'grpOT_
        '
        Me.grpOT_.BackColor = System.Drawing.Color.Transparent
        Me.grpOT_.Controls.Add(Me.optRef)
        Me.grpOT_.Controls.Add(Me.optPurchase)
        Me.grpOT_.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.grpOT_.Location = New System.Drawing.Point(3, 0)
        Me.grpOT_.Name = "grpOT_"
        Me.grpOT_.Size = New System.Drawing.Size(385, 35)
        Me.grpOT_.TabIndex = 14
        Me.grpOT_.TabStop = False
        Me.grpOT_.Text = "Transaction Type"
        '
        'optRef
        '
        Me.optRef.AutoSize = True
        Me.optRef.Location = New System.Drawing.Point(217, 12)
        Me.optRef.Margin = New System.Windows.Forms.Padding(4)
        Me.optRef.Name = "optRef"
        Me.optRef.Size = New System.Drawing.Size(83, 17)
        Me.optRef.TabIndex = 3
        Me.optRef.TabStop = True
        Me.optRef.Text = "Refinance"
        Me.optRef.UseVisualStyleBackColor = True
        '
        'optPurchase
        '
        Me.optPurchase.AutoSize = True
        Me.optPurchase.Location = New System.Drawing.Point(100, 12)
        Me.optPurchase.Margin = New System.Windows.Forms.Padding(4)
        Me.optPurchase.Name = "optPurchase"
        Me.optPurchase.Size = New System.Drawing.Size(78, 17)
        Me.optPurchase.TabIndex = 2
        Me.optPurchase.TabStop = True
        Me.optPurchase.Text = "Purchase"
        Me.optPurchase.UseVisualStyleBackColor = True
        '
        'Label19
        '
        Me.Label19.AutoSize = True
        Me.Label19.Font = New System.Drawing.Font("Microsoft Sans Serif", 7.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label19.ForeColor = System.Drawing.Color.Red
        Me.Label19.Location = New System.Drawing.Point(535, 28)
        Me.Label19.Name = "Label19"
        Me.Label19.Size = New System.Drawing.Size(203, 13)
        Me.Label19.TabIndex = 15
        Me.Label19.Text = "(Issued upon successful order submission)"
        '
        'ucOrderInfo
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(96.0!, 96.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Dpi
        Me.BackColor = System.Drawing.Color.Transparent
        Me.Controls.Add(Me.txtConfirmationNum)
        Me.Controls.Add(Me.Label19)
        Me.Controls.Add(Me.grpOT_)
        Me.Controls.Add(Me.grpSellerAddress)
        Me.Controls.Add(Me.Label13)
        Me.Controls.Add(Me.grpBorrower)
        Me.Controls.Add(Me.grpPropAddress)
        Me.Controls.Add(Me.grpSeller)
        Me.Name = "ucOrderInfo"
        Me.Size = New System.Drawing.Size(785, 271)
        Me.grpPropAddress.ResumeLayout(False)
        Me.grpPropAddress.PerformLayout()
        Me.grpBorrower.ResumeLayout(False)
        Me.grpBorrower.PerformLayout()
        Me.grpSeller.ResumeLayout(False)
        Me.grpSeller.PerformLayout()
        CType(Me.grpSellerAddress, System.ComponentModel.ISupportInitialize).EndInit()
        Me.grpSellerAddress.ResumeLayout(False)
        Me.grpSellerAddress.PerformLayout()
        Me.grpOT_.ResumeLayout(False)
        Me.grpOT_.PerformLayout()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents grpPropAddress As System.Windows.Forms.GroupBox
    Friend WithEvents Label5 As System.Windows.Forms.Label
    Friend WithEvents Label6 As System.Windows.Forms.Label
    Public WithEvents cboPropState As System.Windows.Forms.ComboBox
    Friend WithEvents Label7 As System.Windows.Forms.Label
    Friend WithEvents txtPropCity As System.Windows.Forms.TextBox
    Friend WithEvents Label4 As System.Windows.Forms.Label
    Friend WithEvents txtPropStreet As System.Windows.Forms.TextBox
    Friend WithEvents mskPropZip As Infragistics.Win.UltraWinMaskedEdit.UltraMaskedEdit
    Friend WithEvents grpBorrower As System.Windows.Forms.GroupBox
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents txtFName_B1 As System.Windows.Forms.TextBox
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents txtLName_B1 As System.Windows.Forms.TextBox
    Friend WithEvents Label8 As System.Windows.Forms.Label
    Friend WithEvents txtFName_B2 As System.Windows.Forms.TextBox
    Friend WithEvents txtLName_B2 As System.Windows.Forms.TextBox
    Friend WithEvents btnBorrMore As System.Windows.Forms.Button
    Friend WithEvents grpSeller As System.Windows.Forms.GroupBox
    Friend WithEvents btnSellerMore As System.Windows.Forms.Button
    Friend WithEvents Label9 As System.Windows.Forms.Label
    Friend WithEvents txtFName_S2 As System.Windows.Forms.TextBox
    Friend WithEvents txtLName_S2 As System.Windows.Forms.TextBox
    Friend WithEvents Label10 As System.Windows.Forms.Label
    Friend WithEvents Label11 As System.Windows.Forms.Label
    Friend WithEvents txtFName_S1 As System.Windows.Forms.TextBox
    Friend WithEvents Label12 As System.Windows.Forms.Label
    Friend WithEvents txtLName_S1 As System.Windows.Forms.TextBox
    Friend WithEvents Label13 As System.Windows.Forms.Label
    Friend WithEvents txtConfirmationNum As System.Windows.Forms.TextBox
    Friend WithEvents grpSellerAddress As Infragistics.Win.Misc.UltraGroupBox
    Friend WithEvents txtSellerAddress As System.Windows.Forms.TextBox
    Friend WithEvents Label14 As System.Windows.Forms.Label
    Friend WithEvents txtSellerCity As System.Windows.Forms.TextBox
    Friend WithEvents Label15 As System.Windows.Forms.Label
    Public WithEvents cboSellerState As System.Windows.Forms.ComboBox
    Friend WithEvents Label16 As System.Windows.Forms.Label
    Friend WithEvents Label17 As System.Windows.Forms.Label
    Friend WithEvents mskSellerZip As Infragistics.Win.UltraWinMaskedEdit.UltraMaskedEdit
    Friend WithEvents Label18 As System.Windows.Forms.Label
    Friend WithEvents txtPropCounty As System.Windows.Forms.TextBox
    Friend WithEvents grpOT_ As System.Windows.Forms.GroupBox
    Friend WithEvents optRef As System.Windows.Forms.RadioButton
    Friend WithEvents optPurchase As System.Windows.Forms.RadioButton
    Friend WithEvents Label19 As System.Windows.Forms.Label

End Class
