Namespace Forms
<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmW2Calc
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
        Me.grpW2Info = New System.Windows.Forms.GroupBox
        Me.txtW2Tax3Desc = New System.Windows.Forms.TextBox
        Me.txtW2Tax2Desc = New System.Windows.Forms.TextBox
        Me.txtW2Tax1Desc = New System.Windows.Forms.TextBox
        Me.Label11 = New System.Windows.Forms.Label
        Me.Label7 = New System.Windows.Forms.Label
        Me.Label10 = New System.Windows.Forms.Label
        Me.Label6 = New System.Windows.Forms.Label
        Me.Label9 = New System.Windows.Forms.Label
        Me.cbo_W2_Year = New System.Windows.Forms.ComboBox
        Me.Label5 = New System.Windows.Forms.Label
        Me.Label8 = New System.Windows.Forms.Label
        Me.Label3 = New System.Windows.Forms.Label
        Me.Label4 = New System.Windows.Forms.Label
        Me.Label2 = New System.Windows.Forms.Label
        Me.Label1 = New System.Windows.Forms.Label
        Me.grpTaxReturnInfo = New System.Windows.Forms.GroupBox
        Me.optJoint = New System.Windows.Forms.RadioButton
        Me.optSeparate = New System.Windows.Forms.RadioButton
        Me.Label12 = New System.Windows.Forms.Label
        Me.Label14 = New System.Windows.Forms.Label
        Me.Label15 = New System.Windows.Forms.Label
        Me.Label13 = New System.Windows.Forms.Label
        Me.Label19 = New System.Windows.Forms.Label
        Me.Label18 = New System.Windows.Forms.Label
        Me.Label17 = New System.Windows.Forms.Label
        Me.Label16 = New System.Windows.Forms.Label
        Me.btnCancel = New System.Windows.Forms.Button
        Me.btnOk = New System.Windows.Forms.Button
        Me.ucaStatePaidAmt_J = New CISAmountCtl.ucAmount
        Me.ucaFedPaidAmt_J = New CISAmountCtl.ucAmount
        Me.ucaStateRefundAmt_J = New CISAmountCtl.ucAmount
        Me.ucaStatePaidAmt_Y = New CISAmountCtl.ucAmount
        Me.ucaFedPaidAmt_Y = New CISAmountCtl.ucAmount
        Me.ucaFedRefundAmt_J = New CISAmountCtl.ucAmount
        Me.ucaStatePaidAmt_S = New CISAmountCtl.ucAmount
        Me.ucaStateRefundAmt_Y = New CISAmountCtl.ucAmount
        Me.ucaFedPaidAmt_S = New CISAmountCtl.ucAmount
        Me.ucaStateRefundAmt_S = New CISAmountCtl.ucAmount
        Me.ucaFedRefundAmt_Y = New CISAmountCtl.ucAmount
        Me.ucaFedRefundAmt_S = New CISAmountCtl.ucAmount
        Me.ucaW2Tax3Amt_S = New CISAmountCtl.ucAmount
        Me.ucaW2MedicareAmt_S = New CISAmountCtl.ucAmount
        Me.ucaW2Tax3Amt_Y = New CISAmountCtl.ucAmount
        Me.ucaW2MedicareAmt_Y = New CISAmountCtl.ucAmount
        Me.ucaW2Tax2Amt_S = New CISAmountCtl.ucAmount
        Me.ucaW2SocialSecAmt_S = New CISAmountCtl.ucAmount
        Me.ucaW2Tax2Amt_Y = New CISAmountCtl.ucAmount
        Me.ucaW2SocialSecAmt_Y = New CISAmountCtl.ucAmount
        Me.ucaW2Tax1Amt_S = New CISAmountCtl.ucAmount
        Me.ucaW2FedAmt_S = New CISAmountCtl.ucAmount
        Me.ucaW2Tax1Amt_Y = New CISAmountCtl.ucAmount
        Me.ucaW2FedAmt_Y = New CISAmountCtl.ucAmount
        Me.ucaW2StateAmt_S = New CISAmountCtl.ucAmount
        Me.ucaW2WagesAmt_S = New CISAmountCtl.ucAmount
        Me.ucaW2StateAmt_Y = New CISAmountCtl.ucAmount
        Me.ucaW2WagesAmt_Y = New CISAmountCtl.ucAmount
        Me.grpW2Info.SuspendLayout()
        Me.grpTaxReturnInfo.SuspendLayout()
        Me.SuspendLayout()
        '
        'grpW2Info
        '
        Me.grpW2Info.Controls.Add(Me.txtW2Tax3Desc)
        Me.grpW2Info.Controls.Add(Me.txtW2Tax2Desc)
        Me.grpW2Info.Controls.Add(Me.txtW2Tax1Desc)
        Me.grpW2Info.Controls.Add(Me.ucaW2Tax3Amt_S)
        Me.grpW2Info.Controls.Add(Me.ucaW2MedicareAmt_S)
        Me.grpW2Info.Controls.Add(Me.ucaW2Tax3Amt_Y)
        Me.grpW2Info.Controls.Add(Me.ucaW2MedicareAmt_Y)
        Me.grpW2Info.Controls.Add(Me.ucaW2Tax2Amt_S)
        Me.grpW2Info.Controls.Add(Me.ucaW2SocialSecAmt_S)
        Me.grpW2Info.Controls.Add(Me.ucaW2Tax2Amt_Y)
        Me.grpW2Info.Controls.Add(Me.ucaW2SocialSecAmt_Y)
        Me.grpW2Info.Controls.Add(Me.ucaW2Tax1Amt_S)
        Me.grpW2Info.Controls.Add(Me.ucaW2FedAmt_S)
        Me.grpW2Info.Controls.Add(Me.ucaW2Tax1Amt_Y)
        Me.grpW2Info.Controls.Add(Me.ucaW2FedAmt_Y)
        Me.grpW2Info.Controls.Add(Me.ucaW2StateAmt_S)
        Me.grpW2Info.Controls.Add(Me.Label11)
        Me.grpW2Info.Controls.Add(Me.ucaW2WagesAmt_S)
        Me.grpW2Info.Controls.Add(Me.ucaW2StateAmt_Y)
        Me.grpW2Info.Controls.Add(Me.Label7)
        Me.grpW2Info.Controls.Add(Me.Label10)
        Me.grpW2Info.Controls.Add(Me.ucaW2WagesAmt_Y)
        Me.grpW2Info.Controls.Add(Me.Label6)
        Me.grpW2Info.Controls.Add(Me.Label9)
        Me.grpW2Info.Controls.Add(Me.cbo_W2_Year)
        Me.grpW2Info.Controls.Add(Me.Label5)
        Me.grpW2Info.Controls.Add(Me.Label8)
        Me.grpW2Info.Controls.Add(Me.Label3)
        Me.grpW2Info.Controls.Add(Me.Label4)
        Me.grpW2Info.Controls.Add(Me.Label2)
        Me.grpW2Info.Controls.Add(Me.Label1)
        Me.grpW2Info.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.grpW2Info.Location = New System.Drawing.Point(2, 5)
        Me.grpW2Info.Name = "grpW2Info"
        Me.grpW2Info.Size = New System.Drawing.Size(583, 280)
        Me.grpW2Info.TabIndex = 0
        Me.grpW2Info.TabStop = False
        Me.grpW2Info.Text = "W-2 Information"
        '
        'txtW2Tax3Desc
        '
        Me.txtW2Tax3Desc.Font = New System.Drawing.Font("Courier New", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtW2Tax3Desc.Location = New System.Drawing.Point(93, 251)
        Me.txtW2Tax3Desc.Name = "txtW2Tax3Desc"
        Me.txtW2Tax3Desc.Size = New System.Drawing.Size(209, 21)
        Me.txtW2Tax3Desc.TabIndex = 16
        '
        'txtW2Tax2Desc
        '
        Me.txtW2Tax2Desc.Font = New System.Drawing.Font("Courier New", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtW2Tax2Desc.Location = New System.Drawing.Point(93, 224)
        Me.txtW2Tax2Desc.Name = "txtW2Tax2Desc"
        Me.txtW2Tax2Desc.Size = New System.Drawing.Size(209, 21)
        Me.txtW2Tax2Desc.TabIndex = 14
        '
        'txtW2Tax1Desc
        '
        Me.txtW2Tax1Desc.Font = New System.Drawing.Font("Courier New", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtW2Tax1Desc.Location = New System.Drawing.Point(93, 197)
        Me.txtW2Tax1Desc.Name = "txtW2Tax1Desc"
        Me.txtW2Tax1Desc.Size = New System.Drawing.Size(209, 21)
        Me.txtW2Tax1Desc.TabIndex = 12
        '
        'Label11
        '
        Me.Label11.AutoSize = True
        Me.Label11.Location = New System.Drawing.Point(10, 253)
        Me.Label11.Name = "Label11"
        Me.Label11.Size = New System.Drawing.Size(77, 15)
        Me.Label11.TabIndex = 0
        Me.Label11.Text = "Other taxes "
        '
        'Label7
        '
        Me.Label7.AutoSize = True
        Me.Label7.Location = New System.Drawing.Point(10, 145)
        Me.Label7.Name = "Label7"
        Me.Label7.Size = New System.Drawing.Size(132, 15)
        Me.Label7.TabIndex = 0
        Me.Label7.Text = "Medicare tax withheld"
        '
        'Label10
        '
        Me.Label10.AutoSize = True
        Me.Label10.Location = New System.Drawing.Point(10, 226)
        Me.Label10.Name = "Label10"
        Me.Label10.Size = New System.Drawing.Size(77, 15)
        Me.Label10.TabIndex = 0
        Me.Label10.Text = "Other taxes "
        '
        'Label6
        '
        Me.Label6.AutoSize = True
        Me.Label6.Location = New System.Drawing.Point(10, 118)
        Me.Label6.Name = "Label6"
        Me.Label6.Size = New System.Drawing.Size(163, 15)
        Me.Label6.TabIndex = 0
        Me.Label6.Text = "Social security tax withheld"
        '
        'Label9
        '
        Me.Label9.AutoSize = True
        Me.Label9.Location = New System.Drawing.Point(10, 199)
        Me.Label9.Name = "Label9"
        Me.Label9.Size = New System.Drawing.Size(77, 15)
        Me.Label9.TabIndex = 0
        Me.Label9.Text = "Other taxes "
        '
        'cbo_W2_Year
        '
        Me.cbo_W2_Year.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cbo_W2_Year.Font = New System.Drawing.Font("Courier New", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cbo_W2_Year.FormattingEnabled = True
        Me.cbo_W2_Year.Location = New System.Drawing.Point(69, 18)
        Me.cbo_W2_Year.Name = "cbo_W2_Year"
        Me.cbo_W2_Year.Size = New System.Drawing.Size(72, 23)
        Me.cbo_W2_Year.TabIndex = 3
        '
        'Label5
        '
        Me.Label5.AutoSize = True
        Me.Label5.Location = New System.Drawing.Point(10, 91)
        Me.Label5.Name = "Label5"
        Me.Label5.Size = New System.Drawing.Size(166, 15)
        Me.Label5.TabIndex = 0
        Me.Label5.Text = "Federal income tax withheld"
        '
        'Label8
        '
        Me.Label8.AutoSize = True
        Me.Label8.Location = New System.Drawing.Point(10, 172)
        Me.Label8.Name = "Label8"
        Me.Label8.Size = New System.Drawing.Size(154, 15)
        Me.Label8.TabIndex = 0
        Me.Label8.Text = "State income tax withheld"
        '
        'Label3
        '
        Me.Label3.AutoSize = True
        Me.Label3.Location = New System.Drawing.Point(424, 40)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(155, 15)
        Me.Label3.TabIndex = 5
        Me.Label3.Text = "Spouse or Former Spouse"
        '
        'Label4
        '
        Me.Label4.AutoSize = True
        Me.Label4.Location = New System.Drawing.Point(10, 64)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(47, 15)
        Me.Label4.TabIndex = 6
        Me.Label4.Text = "Wages"
        '
        'Label2
        '
        Me.Label2.AutoSize = True
        Me.Label2.Location = New System.Drawing.Point(345, 40)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(40, 15)
        Me.Label2.TabIndex = 4
        Me.Label2.Text = "Yours"
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.Location = New System.Drawing.Point(10, 20)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(53, 15)
        Me.Label1.TabIndex = 2
        Me.Label1.Text = "For year"
        '
        'grpTaxReturnInfo
        '
        Me.grpTaxReturnInfo.Controls.Add(Me.optJoint)
        Me.grpTaxReturnInfo.Controls.Add(Me.optSeparate)
        Me.grpTaxReturnInfo.Controls.Add(Me.Label12)
        Me.grpTaxReturnInfo.Controls.Add(Me.Label14)
        Me.grpTaxReturnInfo.Controls.Add(Me.Label15)
        Me.grpTaxReturnInfo.Controls.Add(Me.Label13)
        Me.grpTaxReturnInfo.Controls.Add(Me.ucaStatePaidAmt_J)
        Me.grpTaxReturnInfo.Controls.Add(Me.Label19)
        Me.grpTaxReturnInfo.Controls.Add(Me.ucaFedPaidAmt_J)
        Me.grpTaxReturnInfo.Controls.Add(Me.Label18)
        Me.grpTaxReturnInfo.Controls.Add(Me.ucaStateRefundAmt_J)
        Me.grpTaxReturnInfo.Controls.Add(Me.ucaStatePaidAmt_Y)
        Me.grpTaxReturnInfo.Controls.Add(Me.Label17)
        Me.grpTaxReturnInfo.Controls.Add(Me.ucaFedPaidAmt_Y)
        Me.grpTaxReturnInfo.Controls.Add(Me.ucaFedRefundAmt_J)
        Me.grpTaxReturnInfo.Controls.Add(Me.ucaStatePaidAmt_S)
        Me.grpTaxReturnInfo.Controls.Add(Me.ucaStateRefundAmt_Y)
        Me.grpTaxReturnInfo.Controls.Add(Me.ucaFedPaidAmt_S)
        Me.grpTaxReturnInfo.Controls.Add(Me.Label16)
        Me.grpTaxReturnInfo.Controls.Add(Me.ucaStateRefundAmt_S)
        Me.grpTaxReturnInfo.Controls.Add(Me.ucaFedRefundAmt_Y)
        Me.grpTaxReturnInfo.Controls.Add(Me.ucaFedRefundAmt_S)
        Me.grpTaxReturnInfo.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.grpTaxReturnInfo.Location = New System.Drawing.Point(2, 288)
        Me.grpTaxReturnInfo.Name = "grpTaxReturnInfo"
        Me.grpTaxReturnInfo.Size = New System.Drawing.Size(583, 173)
        Me.grpTaxReturnInfo.TabIndex = 1
        Me.grpTaxReturnInfo.TabStop = False
        Me.grpTaxReturnInfo.Text = "Tax Return Information"
        '
        'optJoint
        '
        Me.optJoint.AutoSize = True
        Me.optJoint.Location = New System.Drawing.Point(312, 18)
        Me.optJoint.Name = "optJoint"
        Me.optJoint.Size = New System.Drawing.Size(53, 19)
        Me.optJoint.TabIndex = 2
        Me.optJoint.TabStop = True
        Me.optJoint.Text = "Joint"
        Me.optJoint.UseVisualStyleBackColor = True
        '
        'optSeparate
        '
        Me.optSeparate.AutoSize = True
        Me.optSeparate.Location = New System.Drawing.Point(191, 18)
        Me.optSeparate.Name = "optSeparate"
        Me.optSeparate.Size = New System.Drawing.Size(77, 19)
        Me.optSeparate.TabIndex = 1
        Me.optSeparate.TabStop = True
        Me.optSeparate.Text = "Separate"
        Me.optSeparate.UseVisualStyleBackColor = True
        '
        'Label12
        '
        Me.Label12.AutoSize = True
        Me.Label12.Location = New System.Drawing.Point(10, 20)
        Me.Label12.Name = "Label12"
        Me.Label12.Size = New System.Drawing.Size(151, 15)
        Me.Label12.TabIndex = 0
        Me.Label12.Text = "How did you file the taxes"
        '
        'Label14
        '
        Me.Label14.AutoSize = True
        Me.Label14.Location = New System.Drawing.Point(350, 41)
        Me.Label14.Name = "Label14"
        Me.Label14.Size = New System.Drawing.Size(53, 15)
        Me.Label14.TabIndex = 4
        Me.Label14.Text = "Spouse "
        '
        'Label15
        '
        Me.Label15.AutoSize = True
        Me.Label15.Location = New System.Drawing.Point(480, 41)
        Me.Label15.Name = "Label15"
        Me.Label15.Size = New System.Drawing.Size(35, 15)
        Me.Label15.TabIndex = 5
        Me.Label15.Text = "Joint"
        '
        'Label13
        '
        Me.Label13.AutoSize = True
        Me.Label13.Location = New System.Drawing.Point(218, 41)
        Me.Label13.Name = "Label13"
        Me.Label13.Size = New System.Drawing.Size(40, 15)
        Me.Label13.TabIndex = 3
        Me.Label13.Text = "Yours"
        '
        'Label19
        '
        Me.Label19.AutoSize = True
        Me.Label19.Location = New System.Drawing.Point(10, 145)
        Me.Label19.Name = "Label19"
        Me.Label19.Size = New System.Drawing.Size(143, 15)
        Me.Label19.TabIndex = 0
        Me.Label19.Text = "Additional state tax paid"
        '
        'Label18
        '
        Me.Label18.AutoSize = True
        Me.Label18.Location = New System.Drawing.Point(10, 118)
        Me.Label18.Name = "Label18"
        Me.Label18.Size = New System.Drawing.Size(154, 15)
        Me.Label18.TabIndex = 0
        Me.Label18.Text = "Additional federal tax paid"
        '
        'Label17
        '
        Me.Label17.AutoSize = True
        Me.Label17.Location = New System.Drawing.Point(10, 91)
        Me.Label17.Name = "Label17"
        Me.Label17.Size = New System.Drawing.Size(98, 15)
        Me.Label17.TabIndex = 0
        Me.Label17.Text = "State tax refund"
        '
        'Label16
        '
        Me.Label16.AutoSize = True
        Me.Label16.Location = New System.Drawing.Point(10, 64)
        Me.Label16.Name = "Label16"
        Me.Label16.Size = New System.Drawing.Size(110, 15)
        Me.Label16.TabIndex = 6
        Me.Label16.Text = "Federal tax refund"
        '
        'btnCancel
        '
        Me.btnCancel.DialogResult = System.Windows.Forms.DialogResult.Cancel
        Me.btnCancel.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnCancel.Location = New System.Drawing.Point(510, 467)
        Me.btnCancel.Name = "btnCancel"
        Me.btnCancel.Size = New System.Drawing.Size(75, 23)
        Me.btnCancel.TabIndex = 3
        Me.btnCancel.Text = "&Cancel"
        Me.btnCancel.UseVisualStyleBackColor = True
        '
        'btnOk
        '
        Me.btnOk.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnOk.Location = New System.Drawing.Point(429, 467)
        Me.btnOk.Name = "btnOk"
        Me.btnOk.Size = New System.Drawing.Size(75, 23)
        Me.btnOk.TabIndex = 2
        Me.btnOk.Text = "&Ok"
        Me.btnOk.UseVisualStyleBackColor = True
        '
        'ucaStatePaidAmt_J
        '
        Me.ucaStatePaidAmt_J.BackColor = System.Drawing.Color.Transparent
        Me.ucaStatePaidAmt_J.Font = New System.Drawing.Font("Courier New", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ucaStatePaidAmt_J.Location = New System.Drawing.Point(446, 140)
        Me.ucaStatePaidAmt_J.Name = "ucaStatePaidAmt_J"
        Me.ucaStatePaidAmt_J.ShowCalc = True
        Me.ucaStatePaidAmt_J.ShowHelp = True
        Me.ucaStatePaidAmt_J.Size = New System.Drawing.Size(114, 28)
        Me.ucaStatePaidAmt_J.TabIndex = 18
        '
        'ucaFedPaidAmt_J
        '
        Me.ucaFedPaidAmt_J.BackColor = System.Drawing.Color.Transparent
        Me.ucaFedPaidAmt_J.Font = New System.Drawing.Font("Courier New", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ucaFedPaidAmt_J.Location = New System.Drawing.Point(446, 113)
        Me.ucaFedPaidAmt_J.Name = "ucaFedPaidAmt_J"
        Me.ucaFedPaidAmt_J.ShowCalc = True
        Me.ucaFedPaidAmt_J.ShowHelp = True
        Me.ucaFedPaidAmt_J.Size = New System.Drawing.Size(114, 28)
        Me.ucaFedPaidAmt_J.TabIndex = 17
        '
        'ucaStateRefundAmt_J
        '
        Me.ucaStateRefundAmt_J.BackColor = System.Drawing.Color.Transparent
        Me.ucaStateRefundAmt_J.Font = New System.Drawing.Font("Courier New", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ucaStateRefundAmt_J.Location = New System.Drawing.Point(446, 86)
        Me.ucaStateRefundAmt_J.Name = "ucaStateRefundAmt_J"
        Me.ucaStateRefundAmt_J.ShowCalc = True
        Me.ucaStateRefundAmt_J.ShowHelp = True
        Me.ucaStateRefundAmt_J.Size = New System.Drawing.Size(114, 28)
        Me.ucaStateRefundAmt_J.TabIndex = 16
        '
        'ucaStatePaidAmt_Y
        '
        Me.ucaStatePaidAmt_Y.BackColor = System.Drawing.Color.Transparent
        Me.ucaStatePaidAmt_Y.Font = New System.Drawing.Font("Courier New", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ucaStatePaidAmt_Y.Location = New System.Drawing.Point(190, 140)
        Me.ucaStatePaidAmt_Y.Name = "ucaStatePaidAmt_Y"
        Me.ucaStatePaidAmt_Y.ShowCalc = True
        Me.ucaStatePaidAmt_Y.ShowHelp = True
        Me.ucaStatePaidAmt_Y.Size = New System.Drawing.Size(114, 28)
        Me.ucaStatePaidAmt_Y.TabIndex = 10
        '
        'ucaFedPaidAmt_Y
        '
        Me.ucaFedPaidAmt_Y.BackColor = System.Drawing.Color.Transparent
        Me.ucaFedPaidAmt_Y.Font = New System.Drawing.Font("Courier New", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ucaFedPaidAmt_Y.Location = New System.Drawing.Point(190, 113)
        Me.ucaFedPaidAmt_Y.Name = "ucaFedPaidAmt_Y"
        Me.ucaFedPaidAmt_Y.ShowCalc = True
        Me.ucaFedPaidAmt_Y.ShowHelp = True
        Me.ucaFedPaidAmt_Y.Size = New System.Drawing.Size(114, 28)
        Me.ucaFedPaidAmt_Y.TabIndex = 9
        '
        'ucaFedRefundAmt_J
        '
        Me.ucaFedRefundAmt_J.BackColor = System.Drawing.Color.Transparent
        Me.ucaFedRefundAmt_J.Font = New System.Drawing.Font("Courier New", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ucaFedRefundAmt_J.Location = New System.Drawing.Point(446, 59)
        Me.ucaFedRefundAmt_J.Name = "ucaFedRefundAmt_J"
        Me.ucaFedRefundAmt_J.ShowCalc = True
        Me.ucaFedRefundAmt_J.ShowHelp = True
        Me.ucaFedRefundAmt_J.Size = New System.Drawing.Size(114, 28)
        Me.ucaFedRefundAmt_J.TabIndex = 15
        '
        'ucaStatePaidAmt_S
        '
        Me.ucaStatePaidAmt_S.BackColor = System.Drawing.Color.Transparent
        Me.ucaStatePaidAmt_S.Font = New System.Drawing.Font("Courier New", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ucaStatePaidAmt_S.Location = New System.Drawing.Point(319, 140)
        Me.ucaStatePaidAmt_S.Name = "ucaStatePaidAmt_S"
        Me.ucaStatePaidAmt_S.ShowCalc = True
        Me.ucaStatePaidAmt_S.ShowHelp = True
        Me.ucaStatePaidAmt_S.Size = New System.Drawing.Size(114, 28)
        Me.ucaStatePaidAmt_S.TabIndex = 14
        '
        'ucaStateRefundAmt_Y
        '
        Me.ucaStateRefundAmt_Y.BackColor = System.Drawing.Color.Transparent
        Me.ucaStateRefundAmt_Y.Font = New System.Drawing.Font("Courier New", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ucaStateRefundAmt_Y.Location = New System.Drawing.Point(190, 86)
        Me.ucaStateRefundAmt_Y.Name = "ucaStateRefundAmt_Y"
        Me.ucaStateRefundAmt_Y.ShowCalc = True
        Me.ucaStateRefundAmt_Y.ShowHelp = True
        Me.ucaStateRefundAmt_Y.Size = New System.Drawing.Size(114, 28)
        Me.ucaStateRefundAmt_Y.TabIndex = 8
        '
        'ucaFedPaidAmt_S
        '
        Me.ucaFedPaidAmt_S.BackColor = System.Drawing.Color.Transparent
        Me.ucaFedPaidAmt_S.Font = New System.Drawing.Font("Courier New", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ucaFedPaidAmt_S.Location = New System.Drawing.Point(319, 113)
        Me.ucaFedPaidAmt_S.Name = "ucaFedPaidAmt_S"
        Me.ucaFedPaidAmt_S.ShowCalc = True
        Me.ucaFedPaidAmt_S.ShowHelp = True
        Me.ucaFedPaidAmt_S.Size = New System.Drawing.Size(114, 28)
        Me.ucaFedPaidAmt_S.TabIndex = 13
        '
        'ucaStateRefundAmt_S
        '
        Me.ucaStateRefundAmt_S.BackColor = System.Drawing.Color.Transparent
        Me.ucaStateRefundAmt_S.Font = New System.Drawing.Font("Courier New", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ucaStateRefundAmt_S.Location = New System.Drawing.Point(319, 86)
        Me.ucaStateRefundAmt_S.Name = "ucaStateRefundAmt_S"
        Me.ucaStateRefundAmt_S.ShowCalc = True
        Me.ucaStateRefundAmt_S.ShowHelp = True
        Me.ucaStateRefundAmt_S.Size = New System.Drawing.Size(114, 28)
        Me.ucaStateRefundAmt_S.TabIndex = 12
        '
        'ucaFedRefundAmt_Y
        '
        Me.ucaFedRefundAmt_Y.BackColor = System.Drawing.Color.Transparent
        Me.ucaFedRefundAmt_Y.Font = New System.Drawing.Font("Courier New", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ucaFedRefundAmt_Y.Location = New System.Drawing.Point(190, 59)
        Me.ucaFedRefundAmt_Y.Name = "ucaFedRefundAmt_Y"
        Me.ucaFedRefundAmt_Y.ShowCalc = True
        Me.ucaFedRefundAmt_Y.ShowHelp = True
        Me.ucaFedRefundAmt_Y.Size = New System.Drawing.Size(114, 28)
        Me.ucaFedRefundAmt_Y.TabIndex = 7
        '
        'ucaFedRefundAmt_S
        '
        Me.ucaFedRefundAmt_S.BackColor = System.Drawing.Color.Transparent
        Me.ucaFedRefundAmt_S.Font = New System.Drawing.Font("Courier New", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ucaFedRefundAmt_S.Location = New System.Drawing.Point(319, 59)
        Me.ucaFedRefundAmt_S.Name = "ucaFedRefundAmt_S"
        Me.ucaFedRefundAmt_S.ShowCalc = True
        Me.ucaFedRefundAmt_S.ShowHelp = True
        Me.ucaFedRefundAmt_S.Size = New System.Drawing.Size(114, 28)
        Me.ucaFedRefundAmt_S.TabIndex = 11
        '
        'ucaW2Tax3Amt_S
        '
        Me.ucaW2Tax3Amt_S.BackColor = System.Drawing.Color.Transparent
        Me.ucaW2Tax3Amt_S.Font = New System.Drawing.Font("Courier New", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ucaW2Tax3Amt_S.Location = New System.Drawing.Point(446, 247)
        Me.ucaW2Tax3Amt_S.Name = "ucaW2Tax3Amt_S"
        Me.ucaW2Tax3Amt_S.ShowCalc = True
        Me.ucaW2Tax3Amt_S.ShowHelp = True
        Me.ucaW2Tax3Amt_S.Size = New System.Drawing.Size(114, 28)
        Me.ucaW2Tax3Amt_S.TabIndex = 25
        '
        'ucaW2MedicareAmt_S
        '
        Me.ucaW2MedicareAmt_S.BackColor = System.Drawing.Color.Transparent
        Me.ucaW2MedicareAmt_S.Font = New System.Drawing.Font("Courier New", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ucaW2MedicareAmt_S.Location = New System.Drawing.Point(446, 139)
        Me.ucaW2MedicareAmt_S.Name = "ucaW2MedicareAmt_S"
        Me.ucaW2MedicareAmt_S.ShowCalc = True
        Me.ucaW2MedicareAmt_S.ShowHelp = True
        Me.ucaW2MedicareAmt_S.Size = New System.Drawing.Size(114, 28)
        Me.ucaW2MedicareAmt_S.TabIndex = 21
        '
        'ucaW2Tax3Amt_Y
        '
        Me.ucaW2Tax3Amt_Y.BackColor = System.Drawing.Color.Transparent
        Me.ucaW2Tax3Amt_Y.Font = New System.Drawing.Font("Courier New", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ucaW2Tax3Amt_Y.Location = New System.Drawing.Point(319, 247)
        Me.ucaW2Tax3Amt_Y.Name = "ucaW2Tax3Amt_Y"
        Me.ucaW2Tax3Amt_Y.ShowCalc = True
        Me.ucaW2Tax3Amt_Y.ShowHelp = True
        Me.ucaW2Tax3Amt_Y.Size = New System.Drawing.Size(114, 28)
        Me.ucaW2Tax3Amt_Y.TabIndex = 17
        '
        'ucaW2MedicareAmt_Y
        '
        Me.ucaW2MedicareAmt_Y.BackColor = System.Drawing.Color.Transparent
        Me.ucaW2MedicareAmt_Y.Font = New System.Drawing.Font("Courier New", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ucaW2MedicareAmt_Y.Location = New System.Drawing.Point(319, 139)
        Me.ucaW2MedicareAmt_Y.Name = "ucaW2MedicareAmt_Y"
        Me.ucaW2MedicareAmt_Y.ShowCalc = True
        Me.ucaW2MedicareAmt_Y.ShowHelp = True
        Me.ucaW2MedicareAmt_Y.Size = New System.Drawing.Size(114, 28)
        Me.ucaW2MedicareAmt_Y.TabIndex = 10
        '
        'ucaW2Tax2Amt_S
        '
        Me.ucaW2Tax2Amt_S.BackColor = System.Drawing.Color.Transparent
        Me.ucaW2Tax2Amt_S.Font = New System.Drawing.Font("Courier New", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ucaW2Tax2Amt_S.Location = New System.Drawing.Point(446, 220)
        Me.ucaW2Tax2Amt_S.Name = "ucaW2Tax2Amt_S"
        Me.ucaW2Tax2Amt_S.ShowCalc = True
        Me.ucaW2Tax2Amt_S.ShowHelp = True
        Me.ucaW2Tax2Amt_S.Size = New System.Drawing.Size(114, 28)
        Me.ucaW2Tax2Amt_S.TabIndex = 24
        '
        'ucaW2SocialSecAmt_S
        '
        Me.ucaW2SocialSecAmt_S.BackColor = System.Drawing.Color.Transparent
        Me.ucaW2SocialSecAmt_S.Font = New System.Drawing.Font("Courier New", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ucaW2SocialSecAmt_S.Location = New System.Drawing.Point(446, 112)
        Me.ucaW2SocialSecAmt_S.Name = "ucaW2SocialSecAmt_S"
        Me.ucaW2SocialSecAmt_S.ShowCalc = True
        Me.ucaW2SocialSecAmt_S.ShowHelp = True
        Me.ucaW2SocialSecAmt_S.Size = New System.Drawing.Size(114, 28)
        Me.ucaW2SocialSecAmt_S.TabIndex = 20
        '
        'ucaW2Tax2Amt_Y
        '
        Me.ucaW2Tax2Amt_Y.BackColor = System.Drawing.Color.Transparent
        Me.ucaW2Tax2Amt_Y.Font = New System.Drawing.Font("Courier New", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ucaW2Tax2Amt_Y.Location = New System.Drawing.Point(319, 220)
        Me.ucaW2Tax2Amt_Y.Name = "ucaW2Tax2Amt_Y"
        Me.ucaW2Tax2Amt_Y.ShowCalc = True
        Me.ucaW2Tax2Amt_Y.ShowHelp = True
        Me.ucaW2Tax2Amt_Y.Size = New System.Drawing.Size(114, 28)
        Me.ucaW2Tax2Amt_Y.TabIndex = 15
        '
        'ucaW2SocialSecAmt_Y
        '
        Me.ucaW2SocialSecAmt_Y.BackColor = System.Drawing.Color.Transparent
        Me.ucaW2SocialSecAmt_Y.Font = New System.Drawing.Font("Courier New", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ucaW2SocialSecAmt_Y.Location = New System.Drawing.Point(319, 112)
        Me.ucaW2SocialSecAmt_Y.Name = "ucaW2SocialSecAmt_Y"
        Me.ucaW2SocialSecAmt_Y.ShowCalc = True
        Me.ucaW2SocialSecAmt_Y.ShowHelp = True
        Me.ucaW2SocialSecAmt_Y.Size = New System.Drawing.Size(114, 28)
        Me.ucaW2SocialSecAmt_Y.TabIndex = 9
        '
        'ucaW2Tax1Amt_S
        '
        Me.ucaW2Tax1Amt_S.BackColor = System.Drawing.Color.Transparent
        Me.ucaW2Tax1Amt_S.Font = New System.Drawing.Font("Courier New", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ucaW2Tax1Amt_S.Location = New System.Drawing.Point(446, 193)
        Me.ucaW2Tax1Amt_S.Name = "ucaW2Tax1Amt_S"
        Me.ucaW2Tax1Amt_S.ShowCalc = True
        Me.ucaW2Tax1Amt_S.ShowHelp = True
        Me.ucaW2Tax1Amt_S.Size = New System.Drawing.Size(114, 28)
        Me.ucaW2Tax1Amt_S.TabIndex = 23
        '
        'ucaW2FedAmt_S
        '
        Me.ucaW2FedAmt_S.BackColor = System.Drawing.Color.Transparent
        Me.ucaW2FedAmt_S.Font = New System.Drawing.Font("Courier New", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ucaW2FedAmt_S.Location = New System.Drawing.Point(446, 85)
        Me.ucaW2FedAmt_S.Name = "ucaW2FedAmt_S"
        Me.ucaW2FedAmt_S.ShowCalc = True
        Me.ucaW2FedAmt_S.ShowHelp = True
        Me.ucaW2FedAmt_S.Size = New System.Drawing.Size(114, 28)
        Me.ucaW2FedAmt_S.TabIndex = 19
        '
        'ucaW2Tax1Amt_Y
        '
        Me.ucaW2Tax1Amt_Y.BackColor = System.Drawing.Color.Transparent
        Me.ucaW2Tax1Amt_Y.Font = New System.Drawing.Font("Courier New", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ucaW2Tax1Amt_Y.Location = New System.Drawing.Point(319, 193)
        Me.ucaW2Tax1Amt_Y.Name = "ucaW2Tax1Amt_Y"
        Me.ucaW2Tax1Amt_Y.ShowCalc = True
        Me.ucaW2Tax1Amt_Y.ShowHelp = True
        Me.ucaW2Tax1Amt_Y.Size = New System.Drawing.Size(114, 28)
        Me.ucaW2Tax1Amt_Y.TabIndex = 13
        '
        'ucaW2FedAmt_Y
        '
        Me.ucaW2FedAmt_Y.BackColor = System.Drawing.Color.Transparent
        Me.ucaW2FedAmt_Y.Font = New System.Drawing.Font("Courier New", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ucaW2FedAmt_Y.Location = New System.Drawing.Point(319, 85)
        Me.ucaW2FedAmt_Y.Name = "ucaW2FedAmt_Y"
        Me.ucaW2FedAmt_Y.ShowCalc = True
        Me.ucaW2FedAmt_Y.ShowHelp = True
        Me.ucaW2FedAmt_Y.Size = New System.Drawing.Size(114, 28)
        Me.ucaW2FedAmt_Y.TabIndex = 8
        '
        'ucaW2StateAmt_S
        '
        Me.ucaW2StateAmt_S.BackColor = System.Drawing.Color.Transparent
        Me.ucaW2StateAmt_S.Font = New System.Drawing.Font("Courier New", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ucaW2StateAmt_S.Location = New System.Drawing.Point(446, 166)
        Me.ucaW2StateAmt_S.Name = "ucaW2StateAmt_S"
        Me.ucaW2StateAmt_S.ShowCalc = True
        Me.ucaW2StateAmt_S.ShowHelp = True
        Me.ucaW2StateAmt_S.Size = New System.Drawing.Size(114, 28)
        Me.ucaW2StateAmt_S.TabIndex = 22
        '
        'ucaW2WagesAmt_S
        '
        Me.ucaW2WagesAmt_S.BackColor = System.Drawing.Color.Transparent
        Me.ucaW2WagesAmt_S.Font = New System.Drawing.Font("Courier New", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ucaW2WagesAmt_S.Location = New System.Drawing.Point(446, 58)
        Me.ucaW2WagesAmt_S.Name = "ucaW2WagesAmt_S"
        Me.ucaW2WagesAmt_S.ShowCalc = True
        Me.ucaW2WagesAmt_S.ShowHelp = True
        Me.ucaW2WagesAmt_S.Size = New System.Drawing.Size(114, 28)
        Me.ucaW2WagesAmt_S.TabIndex = 18
        '
        'ucaW2StateAmt_Y
        '
        Me.ucaW2StateAmt_Y.BackColor = System.Drawing.Color.Transparent
        Me.ucaW2StateAmt_Y.Font = New System.Drawing.Font("Courier New", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ucaW2StateAmt_Y.Location = New System.Drawing.Point(319, 166)
        Me.ucaW2StateAmt_Y.Name = "ucaW2StateAmt_Y"
        Me.ucaW2StateAmt_Y.ShowCalc = True
        Me.ucaW2StateAmt_Y.ShowHelp = True
        Me.ucaW2StateAmt_Y.Size = New System.Drawing.Size(114, 28)
        Me.ucaW2StateAmt_Y.TabIndex = 11
        '
        'ucaW2WagesAmt_Y
        '
        Me.ucaW2WagesAmt_Y.BackColor = System.Drawing.Color.Transparent
        Me.ucaW2WagesAmt_Y.Font = New System.Drawing.Font("Courier New", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ucaW2WagesAmt_Y.Location = New System.Drawing.Point(319, 58)
        Me.ucaW2WagesAmt_Y.Name = "ucaW2WagesAmt_Y"
        Me.ucaW2WagesAmt_Y.ShowCalc = True
        Me.ucaW2WagesAmt_Y.ShowHelp = True
        Me.ucaW2WagesAmt_Y.Size = New System.Drawing.Size(114, 28)
        Me.ucaW2WagesAmt_Y.TabIndex = 7
        '
        'frmW2Calc
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(96.0!, 96.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Dpi
        Me.ClientSize = New System.Drawing.Size(592, 496)
        Me.Controls.Add(Me.btnCancel)
        Me.Controls.Add(Me.btnOk)
        Me.Controls.Add(Me.grpTaxReturnInfo)
        Me.Controls.Add(Me.grpW2Info)
        Me.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedDialog
        Me.MinimizeBox = False
        Me.Name = "frmW2Calc"
        Me.ShowIcon = False
        Me.ShowInTaskbar = False
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterParent
        Me.Text = "W-2 Calculations"
        Me.grpW2Info.ResumeLayout(False)
        Me.grpW2Info.PerformLayout()
        Me.grpTaxReturnInfo.ResumeLayout(False)
        Me.grpTaxReturnInfo.PerformLayout()
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents grpW2Info As System.Windows.Forms.GroupBox
    Friend WithEvents grpTaxReturnInfo As System.Windows.Forms.GroupBox
    Friend WithEvents cbo_W2_Year As System.Windows.Forms.ComboBox
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents Label4 As System.Windows.Forms.Label
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents ucaW2MedicareAmt_S As CISAmountCtl.ucAmount
    Friend WithEvents ucaW2MedicareAmt_Y As CISAmountCtl.ucAmount
    Friend WithEvents ucaW2SocialSecAmt_S As CISAmountCtl.ucAmount
    Friend WithEvents ucaW2SocialSecAmt_Y As CISAmountCtl.ucAmount
    Friend WithEvents ucaW2FedAmt_S As CISAmountCtl.ucAmount
    Friend WithEvents ucaW2FedAmt_Y As CISAmountCtl.ucAmount
    Friend WithEvents ucaW2WagesAmt_S As CISAmountCtl.ucAmount
    Friend WithEvents Label7 As System.Windows.Forms.Label
    Friend WithEvents ucaW2WagesAmt_Y As CISAmountCtl.ucAmount
    Friend WithEvents Label6 As System.Windows.Forms.Label
    Friend WithEvents Label5 As System.Windows.Forms.Label
    Friend WithEvents txtW2Tax3Desc As System.Windows.Forms.TextBox
    Friend WithEvents txtW2Tax2Desc As System.Windows.Forms.TextBox
    Friend WithEvents txtW2Tax1Desc As System.Windows.Forms.TextBox
    Friend WithEvents ucaW2Tax3Amt_S As CISAmountCtl.ucAmount
    Friend WithEvents ucaW2Tax3Amt_Y As CISAmountCtl.ucAmount
    Friend WithEvents ucaW2Tax2Amt_S As CISAmountCtl.ucAmount
    Friend WithEvents ucaW2Tax2Amt_Y As CISAmountCtl.ucAmount
    Friend WithEvents ucaW2Tax1Amt_S As CISAmountCtl.ucAmount
    Friend WithEvents ucaW2Tax1Amt_Y As CISAmountCtl.ucAmount
    Friend WithEvents ucaW2StateAmt_S As CISAmountCtl.ucAmount
    Friend WithEvents Label11 As System.Windows.Forms.Label
    Friend WithEvents ucaW2StateAmt_Y As CISAmountCtl.ucAmount
    Friend WithEvents Label10 As System.Windows.Forms.Label
    Friend WithEvents Label9 As System.Windows.Forms.Label
    Friend WithEvents Label8 As System.Windows.Forms.Label
    Friend WithEvents optJoint As System.Windows.Forms.RadioButton
    Friend WithEvents optSeparate As System.Windows.Forms.RadioButton
    Friend WithEvents Label12 As System.Windows.Forms.Label
    Friend WithEvents Label14 As System.Windows.Forms.Label
    Friend WithEvents Label15 As System.Windows.Forms.Label
    Friend WithEvents Label13 As System.Windows.Forms.Label
    Friend WithEvents ucaStatePaidAmt_J As CISAmountCtl.ucAmount
    Friend WithEvents Label19 As System.Windows.Forms.Label
    Friend WithEvents ucaFedPaidAmt_J As CISAmountCtl.ucAmount
    Friend WithEvents Label18 As System.Windows.Forms.Label
    Friend WithEvents ucaStateRefundAmt_J As CISAmountCtl.ucAmount
    Friend WithEvents ucaStatePaidAmt_Y As CISAmountCtl.ucAmount
    Friend WithEvents Label17 As System.Windows.Forms.Label
    Friend WithEvents ucaFedPaidAmt_Y As CISAmountCtl.ucAmount
    Friend WithEvents ucaFedRefundAmt_J As CISAmountCtl.ucAmount
    Friend WithEvents ucaStatePaidAmt_S As CISAmountCtl.ucAmount
    Friend WithEvents ucaStateRefundAmt_Y As CISAmountCtl.ucAmount
    Friend WithEvents ucaFedPaidAmt_S As CISAmountCtl.ucAmount
    Friend WithEvents Label16 As System.Windows.Forms.Label
    Friend WithEvents ucaStateRefundAmt_S As CISAmountCtl.ucAmount
    Friend WithEvents ucaFedRefundAmt_Y As CISAmountCtl.ucAmount
    Friend WithEvents ucaFedRefundAmt_S As CISAmountCtl.ucAmount
    Friend WithEvents btnCancel As System.Windows.Forms.Button
    Friend WithEvents btnOk As System.Windows.Forms.Button
End Class
End Namespace
