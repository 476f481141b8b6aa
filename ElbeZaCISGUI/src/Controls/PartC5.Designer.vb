Imports CISAmountCtl
Namespace Controls
<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class PartC5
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
        Me.grpC5AdditionalInfo = New System.Windows.Forms.GroupBox()
        Me.btnC5_ImportIncomeFromC2 = New System.Windows.Forms.Button()
        Me.lblNotes = New System.Windows.Forms.Label()
        Me.txtNotes = New System.Windows.Forms.TextBox()
        Me.chkC5_13_No = New System.Windows.Forms.CheckBox()
        Me.chkC5_15_No = New System.Windows.Forms.CheckBox()
        Me.chkC5_14_No = New System.Windows.Forms.CheckBox()
        Me.chkC5_12_No = New System.Windows.Forms.CheckBox()
        Me.chkC5_10_No = New System.Windows.Forms.CheckBox()
        Me.chkC5_9_No = New System.Windows.Forms.CheckBox()
        Me.chkC5_8_No = New System.Windows.Forms.CheckBox()
        Me.chkC5_5_No = New System.Windows.Forms.CheckBox()
        Me.chkC5_4_No = New System.Windows.Forms.CheckBox()
        Me.chkC5_7_No = New System.Windows.Forms.CheckBox()
        Me.chkC5_6_No = New System.Windows.Forms.CheckBox()
        Me.chkC5_3_No = New System.Windows.Forms.CheckBox()
        Me.chkC5_13_Yes = New System.Windows.Forms.CheckBox()
        Me.chkC5_15_Yes = New System.Windows.Forms.CheckBox()
        Me.chkC5_14_Yes = New System.Windows.Forms.CheckBox()
        Me.chkC5_12_Yes = New System.Windows.Forms.CheckBox()
        Me.chkC5_10_Yes = New System.Windows.Forms.CheckBox()
        Me.chkC5_9_Yes = New System.Windows.Forms.CheckBox()
        Me.chkC5_8_Yes = New System.Windows.Forms.CheckBox()
        Me.chkC5_5_Yes = New System.Windows.Forms.CheckBox()
        Me.chkC5_4_Yes = New System.Windows.Forms.CheckBox()
        Me.chkC5_7_Yes = New System.Windows.Forms.CheckBox()
        Me.chkC5_6_Yes = New System.Windows.Forms.CheckBox()
        Me.chkC5_3_Yes = New System.Windows.Forms.CheckBox()
        Me.txtC5_11_Desc = New System.Windows.Forms.TextBox()
        Me.txtC5_13_Desc = New System.Windows.Forms.TextBox()
        Me.txtC5_15_Desc = New System.Windows.Forms.TextBox()
        Me.txtC5_16_Desc = New System.Windows.Forms.TextBox()
        Me.txtC5_14_Desc = New System.Windows.Forms.TextBox()
        Me.txtC5_12_Desc = New System.Windows.Forms.TextBox()
        Me.txtC5_10_Desc = New System.Windows.Forms.TextBox()
        Me.txtC5_9_Desc = New System.Windows.Forms.TextBox()
        Me.txtC5_8_Desc = New System.Windows.Forms.TextBox()
        Me.txtC5_5_Desc = New System.Windows.Forms.TextBox()
        Me.Label33 = New System.Windows.Forms.Label()
        Me.Label38 = New System.Windows.Forms.Label()
        Me.Label39 = New System.Windows.Forms.Label()
        Me.Label37 = New System.Windows.Forms.Label()
        Me.Label32 = New System.Windows.Forms.Label()
        Me.Label35 = New System.Windows.Forms.Label()
        Me.txtC5_4_Desc = New System.Windows.Forms.TextBox()
        Me.Label30 = New System.Windows.Forms.Label()
        Me.txtC5_7_Desc = New System.Windows.Forms.TextBox()
        Me.Label27 = New System.Windows.Forms.Label()
        Me.txtC5_6_Desc = New System.Windows.Forms.TextBox()
        Me.Label26 = New System.Windows.Forms.Label()
        Me.Label22 = New System.Windows.Forms.Label()
        Me.Label24 = New System.Windows.Forms.Label()
        Me.txtC5_3_Desc = New System.Windows.Forms.TextBox()
        Me.Label20 = New System.Windows.Forms.Label()
        Me.Label36 = New System.Windows.Forms.Label()
        Me.Label40 = New System.Windows.Forms.Label()
        Me.Label31 = New System.Windows.Forms.Label()
        Me.Label34 = New System.Windows.Forms.Label()
        Me.Label28 = New System.Windows.Forms.Label()
        Me.Label29 = New System.Windows.Forms.Label()
        Me.Label14 = New System.Windows.Forms.Label()
        Me.Label25 = New System.Windows.Forms.Label()
        Me.Label13 = New System.Windows.Forms.Label()
        Me.Label23 = New System.Windows.Forms.Label()
        Me.Label11 = New System.Windows.Forms.Label()
        Me.Label19 = New System.Windows.Forms.Label()
        Me.Label10 = New System.Windows.Forms.Label()
        Me.Label12 = New System.Windows.Forms.Label()
        Me.Label18 = New System.Windows.Forms.Label()
        Me.txtC5_1_Desc = New System.Windows.Forms.TextBox()
        Me.Label21 = New System.Windows.Forms.Label()
        Me.Label16 = New System.Windows.Forms.Label()
        Me.Label17 = New System.Windows.Forms.Label()
        Me.Label7 = New System.Windows.Forms.Label()
        Me.Label15 = New System.Windows.Forms.Label()
        Me.Label6 = New System.Windows.Forms.Label()
        Me.Label5 = New System.Windows.Forms.Label()
        Me.Label4 = New System.Windows.Forms.Label()
        Me.Label3 = New System.Windows.Forms.Label()
        Me.ucaC5_2_Amt = New CISAmountCtl.ucAmount()
        Me.grpC5AdditionalInfo.SuspendLayout()
        Me.SuspendLayout()
        '
        'grpC5AdditionalInfo
        '
        Me.grpC5AdditionalInfo.Controls.Add(Me.btnC5_ImportIncomeFromC2)
        Me.grpC5AdditionalInfo.Controls.Add(Me.lblNotes)
        Me.grpC5AdditionalInfo.Controls.Add(Me.txtNotes)
        Me.grpC5AdditionalInfo.Controls.Add(Me.chkC5_13_No)
        Me.grpC5AdditionalInfo.Controls.Add(Me.chkC5_15_No)
        Me.grpC5AdditionalInfo.Controls.Add(Me.chkC5_14_No)
        Me.grpC5AdditionalInfo.Controls.Add(Me.chkC5_12_No)
        Me.grpC5AdditionalInfo.Controls.Add(Me.chkC5_10_No)
        Me.grpC5AdditionalInfo.Controls.Add(Me.chkC5_9_No)
        Me.grpC5AdditionalInfo.Controls.Add(Me.chkC5_8_No)
        Me.grpC5AdditionalInfo.Controls.Add(Me.chkC5_5_No)
        Me.grpC5AdditionalInfo.Controls.Add(Me.chkC5_4_No)
        Me.grpC5AdditionalInfo.Controls.Add(Me.chkC5_7_No)
        Me.grpC5AdditionalInfo.Controls.Add(Me.chkC5_6_No)
        Me.grpC5AdditionalInfo.Controls.Add(Me.chkC5_3_No)
        Me.grpC5AdditionalInfo.Controls.Add(Me.chkC5_13_Yes)
        Me.grpC5AdditionalInfo.Controls.Add(Me.chkC5_15_Yes)
        Me.grpC5AdditionalInfo.Controls.Add(Me.chkC5_14_Yes)
        Me.grpC5AdditionalInfo.Controls.Add(Me.chkC5_12_Yes)
        Me.grpC5AdditionalInfo.Controls.Add(Me.chkC5_10_Yes)
        Me.grpC5AdditionalInfo.Controls.Add(Me.chkC5_9_Yes)
        Me.grpC5AdditionalInfo.Controls.Add(Me.chkC5_8_Yes)
        Me.grpC5AdditionalInfo.Controls.Add(Me.chkC5_5_Yes)
        Me.grpC5AdditionalInfo.Controls.Add(Me.chkC5_4_Yes)
        Me.grpC5AdditionalInfo.Controls.Add(Me.chkC5_7_Yes)
        Me.grpC5AdditionalInfo.Controls.Add(Me.chkC5_6_Yes)
        Me.grpC5AdditionalInfo.Controls.Add(Me.chkC5_3_Yes)
        Me.grpC5AdditionalInfo.Controls.Add(Me.txtC5_11_Desc)
        Me.grpC5AdditionalInfo.Controls.Add(Me.txtC5_13_Desc)
        Me.grpC5AdditionalInfo.Controls.Add(Me.txtC5_15_Desc)
        Me.grpC5AdditionalInfo.Controls.Add(Me.txtC5_16_Desc)
        Me.grpC5AdditionalInfo.Controls.Add(Me.txtC5_14_Desc)
        Me.grpC5AdditionalInfo.Controls.Add(Me.txtC5_12_Desc)
        Me.grpC5AdditionalInfo.Controls.Add(Me.txtC5_10_Desc)
        Me.grpC5AdditionalInfo.Controls.Add(Me.txtC5_9_Desc)
        Me.grpC5AdditionalInfo.Controls.Add(Me.txtC5_8_Desc)
        Me.grpC5AdditionalInfo.Controls.Add(Me.txtC5_5_Desc)
        Me.grpC5AdditionalInfo.Controls.Add(Me.Label33)
        Me.grpC5AdditionalInfo.Controls.Add(Me.Label38)
        Me.grpC5AdditionalInfo.Controls.Add(Me.Label39)
        Me.grpC5AdditionalInfo.Controls.Add(Me.Label37)
        Me.grpC5AdditionalInfo.Controls.Add(Me.Label32)
        Me.grpC5AdditionalInfo.Controls.Add(Me.Label35)
        Me.grpC5AdditionalInfo.Controls.Add(Me.txtC5_4_Desc)
        Me.grpC5AdditionalInfo.Controls.Add(Me.Label30)
        Me.grpC5AdditionalInfo.Controls.Add(Me.txtC5_7_Desc)
        Me.grpC5AdditionalInfo.Controls.Add(Me.Label27)
        Me.grpC5AdditionalInfo.Controls.Add(Me.txtC5_6_Desc)
        Me.grpC5AdditionalInfo.Controls.Add(Me.Label26)
        Me.grpC5AdditionalInfo.Controls.Add(Me.Label22)
        Me.grpC5AdditionalInfo.Controls.Add(Me.Label24)
        Me.grpC5AdditionalInfo.Controls.Add(Me.txtC5_3_Desc)
        Me.grpC5AdditionalInfo.Controls.Add(Me.Label20)
        Me.grpC5AdditionalInfo.Controls.Add(Me.Label36)
        Me.grpC5AdditionalInfo.Controls.Add(Me.Label40)
        Me.grpC5AdditionalInfo.Controls.Add(Me.Label31)
        Me.grpC5AdditionalInfo.Controls.Add(Me.Label34)
        Me.grpC5AdditionalInfo.Controls.Add(Me.Label28)
        Me.grpC5AdditionalInfo.Controls.Add(Me.Label29)
        Me.grpC5AdditionalInfo.Controls.Add(Me.Label14)
        Me.grpC5AdditionalInfo.Controls.Add(Me.Label25)
        Me.grpC5AdditionalInfo.Controls.Add(Me.Label13)
        Me.grpC5AdditionalInfo.Controls.Add(Me.Label23)
        Me.grpC5AdditionalInfo.Controls.Add(Me.Label11)
        Me.grpC5AdditionalInfo.Controls.Add(Me.Label19)
        Me.grpC5AdditionalInfo.Controls.Add(Me.Label10)
        Me.grpC5AdditionalInfo.Controls.Add(Me.Label12)
        Me.grpC5AdditionalInfo.Controls.Add(Me.Label18)
        Me.grpC5AdditionalInfo.Controls.Add(Me.txtC5_1_Desc)
        Me.grpC5AdditionalInfo.Controls.Add(Me.Label21)
        Me.grpC5AdditionalInfo.Controls.Add(Me.Label16)
        Me.grpC5AdditionalInfo.Controls.Add(Me.Label17)
        Me.grpC5AdditionalInfo.Controls.Add(Me.Label7)
        Me.grpC5AdditionalInfo.Controls.Add(Me.Label15)
        Me.grpC5AdditionalInfo.Controls.Add(Me.Label6)
        Me.grpC5AdditionalInfo.Controls.Add(Me.Label5)
        Me.grpC5AdditionalInfo.Controls.Add(Me.Label4)
        Me.grpC5AdditionalInfo.Controls.Add(Me.Label3)
        Me.grpC5AdditionalInfo.Controls.Add(Me.ucaC5_2_Amt)
        Me.grpC5AdditionalInfo.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.grpC5AdditionalInfo.Location = New System.Drawing.Point(3, 4)
        Me.grpC5AdditionalInfo.Name = "grpC5AdditionalInfo"
        Me.grpC5AdditionalInfo.Size = New System.Drawing.Size(777, 1304)
        Me.grpC5AdditionalInfo.TabIndex = 1
        Me.grpC5AdditionalInfo.TabStop = False
        Me.grpC5AdditionalInfo.Text = "&5. Additional Information"
        '
        'btnC5_ImportIncomeFromC2
        '
        Me.btnC5_ImportIncomeFromC2.BackColor = System.Drawing.Color.LightSkyBlue
        Me.btnC5_ImportIncomeFromC2.Location = New System.Drawing.Point(310, 43)
        Me.btnC5_ImportIncomeFromC2.Name = "btnC5_ImportIncomeFromC2"
        Me.btnC5_ImportIncomeFromC2.Size = New System.Drawing.Size(188, 25)
        Me.btnC5_ImportIncomeFromC2.TabIndex = 4
        Me.btnC5_ImportIncomeFromC2.Text = "Import Income From Part C-2"
        Me.btnC5_ImportIncomeFromC2.UseVisualStyleBackColor = False
        '
        'lblNotes
        '
        Me.lblNotes.AutoSize = True
        Me.lblNotes.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblNotes.Location = New System.Drawing.Point(10, 1199)
        Me.lblNotes.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.lblNotes.Name = "lblNotes"
        Me.lblNotes.Size = New System.Drawing.Size(328, 15)
        Me.lblNotes.TabIndex = 76
        Me.lblNotes.Text = "Notes (for internal use only - will not be printed with CIS) :"
        Me.lblNotes.TextAlign = System.Drawing.ContentAlignment.TopCenter
        '
        'txtNotes
        '
        Me.txtNotes.Font = New System.Drawing.Font("Courier New", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtNotes.Location = New System.Drawing.Point(21, 1218)
        Me.txtNotes.Multiline = True
        Me.txtNotes.Name = "txtNotes"
        Me.txtNotes.ScrollBars = System.Windows.Forms.ScrollBars.Vertical
        Me.txtNotes.Size = New System.Drawing.Size(733, 78)
        Me.txtNotes.TabIndex = 77
        '
        'chkC5_13_No
        '
        Me.chkC5_13_No.AutoSize = True
        Me.chkC5_13_No.Location = New System.Drawing.Point(349, 872)
        Me.chkC5_13_No.Name = "chkC5_13_No"
        Me.chkC5_13_No.Size = New System.Drawing.Size(41, 19)
        Me.chkC5_13_No.TabIndex = 58
        Me.chkC5_13_No.Text = "No"
        Me.chkC5_13_No.UseVisualStyleBackColor = True
        '
        'chkC5_15_No
        '
        Me.chkC5_15_No.AutoSize = True
        Me.chkC5_15_No.Location = New System.Drawing.Point(323, 1045)
        Me.chkC5_15_No.Name = "chkC5_15_No"
        Me.chkC5_15_No.Size = New System.Drawing.Size(41, 19)
        Me.chkC5_15_No.TabIndex = 70
        Me.chkC5_15_No.Text = "No"
        Me.chkC5_15_No.UseVisualStyleBackColor = True
        '
        'chkC5_14_No
        '
        Me.chkC5_14_No.AutoSize = True
        Me.chkC5_14_No.Location = New System.Drawing.Point(395, 959)
        Me.chkC5_14_No.Name = "chkC5_14_No"
        Me.chkC5_14_No.Size = New System.Drawing.Size(41, 19)
        Me.chkC5_14_No.TabIndex = 64
        Me.chkC5_14_No.Text = "No"
        Me.chkC5_14_No.UseVisualStyleBackColor = True
        '
        'chkC5_12_No
        '
        Me.chkC5_12_No.AutoSize = True
        Me.chkC5_12_No.Location = New System.Drawing.Point(318, 802)
        Me.chkC5_12_No.Name = "chkC5_12_No"
        Me.chkC5_12_No.Size = New System.Drawing.Size(41, 19)
        Me.chkC5_12_No.TabIndex = 53
        Me.chkC5_12_No.Text = "No"
        Me.chkC5_12_No.UseVisualStyleBackColor = True
        '
        'chkC5_10_No
        '
        Me.chkC5_10_No.AutoSize = True
        Me.chkC5_10_No.Location = New System.Drawing.Point(173, 670)
        Me.chkC5_10_No.Name = "chkC5_10_No"
        Me.chkC5_10_No.Size = New System.Drawing.Size(41, 19)
        Me.chkC5_10_No.TabIndex = 46
        Me.chkC5_10_No.Text = "No"
        Me.chkC5_10_No.UseVisualStyleBackColor = True
        '
        'chkC5_9_No
        '
        Me.chkC5_9_No.AutoSize = True
        Me.chkC5_9_No.Location = New System.Drawing.Point(70, 566)
        Me.chkC5_9_No.Name = "chkC5_9_No"
        Me.chkC5_9_No.Size = New System.Drawing.Size(41, 19)
        Me.chkC5_9_No.TabIndex = 39
        Me.chkC5_9_No.Text = "No"
        Me.chkC5_9_No.UseVisualStyleBackColor = True
        '
        'chkC5_8_No
        '
        Me.chkC5_8_No.AutoSize = True
        Me.chkC5_8_No.Location = New System.Drawing.Point(336, 480)
        Me.chkC5_8_No.Name = "chkC5_8_No"
        Me.chkC5_8_No.Size = New System.Drawing.Size(41, 19)
        Me.chkC5_8_No.TabIndex = 34
        Me.chkC5_8_No.Text = "No"
        Me.chkC5_8_No.UseVisualStyleBackColor = True
        '
        'chkC5_5_No
        '
        Me.chkC5_5_No.AutoSize = True
        Me.chkC5_5_No.Location = New System.Drawing.Point(457, 224)
        Me.chkC5_5_No.Name = "chkC5_5_No"
        Me.chkC5_5_No.Size = New System.Drawing.Size(41, 19)
        Me.chkC5_5_No.TabIndex = 18
        Me.chkC5_5_No.Text = "No"
        Me.chkC5_5_No.UseVisualStyleBackColor = True
        '
        'chkC5_4_No
        '
        Me.chkC5_4_No.AutoSize = True
        Me.chkC5_4_No.Location = New System.Drawing.Point(168, 138)
        Me.chkC5_4_No.Name = "chkC5_4_No"
        Me.chkC5_4_No.Size = New System.Drawing.Size(41, 19)
        Me.chkC5_4_No.TabIndex = 12
        Me.chkC5_4_No.Text = "No"
        Me.chkC5_4_No.UseVisualStyleBackColor = True
        '
        'chkC5_7_No
        '
        Me.chkC5_7_No.AutoSize = True
        Me.chkC5_7_No.Location = New System.Drawing.Point(678, 378)
        Me.chkC5_7_No.Name = "chkC5_7_No"
        Me.chkC5_7_No.Size = New System.Drawing.Size(41, 19)
        Me.chkC5_7_No.TabIndex = 28
        Me.chkC5_7_No.Text = "No"
        Me.chkC5_7_No.UseVisualStyleBackColor = True
        '
        'chkC5_6_No
        '
        Me.chkC5_6_No.AutoSize = True
        Me.chkC5_6_No.Location = New System.Drawing.Point(406, 310)
        Me.chkC5_6_No.Name = "chkC5_6_No"
        Me.chkC5_6_No.Size = New System.Drawing.Size(41, 19)
        Me.chkC5_6_No.TabIndex = 23
        Me.chkC5_6_No.Text = "No"
        Me.chkC5_6_No.UseVisualStyleBackColor = True
        '
        'chkC5_3_No
        '
        Me.chkC5_3_No.AutoSize = True
        Me.chkC5_3_No.Location = New System.Drawing.Point(358, 74)
        Me.chkC5_3_No.Name = "chkC5_3_No"
        Me.chkC5_3_No.Size = New System.Drawing.Size(41, 19)
        Me.chkC5_3_No.TabIndex = 7
        Me.chkC5_3_No.Text = "No"
        Me.chkC5_3_No.UseVisualStyleBackColor = True
        '
        'chkC5_13_Yes
        '
        Me.chkC5_13_Yes.AutoSize = True
        Me.chkC5_13_Yes.Location = New System.Drawing.Point(301, 872)
        Me.chkC5_13_Yes.Name = "chkC5_13_Yes"
        Me.chkC5_13_Yes.Size = New System.Drawing.Size(47, 19)
        Me.chkC5_13_Yes.TabIndex = 57
        Me.chkC5_13_Yes.Text = "Yes"
        Me.chkC5_13_Yes.UseVisualStyleBackColor = True
        '
        'chkC5_15_Yes
        '
        Me.chkC5_15_Yes.AutoSize = True
        Me.chkC5_15_Yes.Location = New System.Drawing.Point(275, 1045)
        Me.chkC5_15_Yes.Name = "chkC5_15_Yes"
        Me.chkC5_15_Yes.Size = New System.Drawing.Size(47, 19)
        Me.chkC5_15_Yes.TabIndex = 69
        Me.chkC5_15_Yes.Text = "Yes"
        Me.chkC5_15_Yes.UseVisualStyleBackColor = True
        '
        'chkC5_14_Yes
        '
        Me.chkC5_14_Yes.AutoSize = True
        Me.chkC5_14_Yes.Location = New System.Drawing.Point(347, 959)
        Me.chkC5_14_Yes.Name = "chkC5_14_Yes"
        Me.chkC5_14_Yes.Size = New System.Drawing.Size(47, 19)
        Me.chkC5_14_Yes.TabIndex = 63
        Me.chkC5_14_Yes.Text = "Yes"
        Me.chkC5_14_Yes.UseVisualStyleBackColor = True
        '
        'chkC5_12_Yes
        '
        Me.chkC5_12_Yes.AutoSize = True
        Me.chkC5_12_Yes.Location = New System.Drawing.Point(270, 802)
        Me.chkC5_12_Yes.Name = "chkC5_12_Yes"
        Me.chkC5_12_Yes.Size = New System.Drawing.Size(47, 19)
        Me.chkC5_12_Yes.TabIndex = 52
        Me.chkC5_12_Yes.Text = "Yes"
        Me.chkC5_12_Yes.UseVisualStyleBackColor = True
        '
        'chkC5_10_Yes
        '
        Me.chkC5_10_Yes.AutoSize = True
        Me.chkC5_10_Yes.Location = New System.Drawing.Point(125, 670)
        Me.chkC5_10_Yes.Name = "chkC5_10_Yes"
        Me.chkC5_10_Yes.Size = New System.Drawing.Size(47, 19)
        Me.chkC5_10_Yes.TabIndex = 45
        Me.chkC5_10_Yes.Text = "Yes"
        Me.chkC5_10_Yes.UseVisualStyleBackColor = True
        '
        'chkC5_9_Yes
        '
        Me.chkC5_9_Yes.AutoSize = True
        Me.chkC5_9_Yes.Location = New System.Drawing.Point(22, 566)
        Me.chkC5_9_Yes.Name = "chkC5_9_Yes"
        Me.chkC5_9_Yes.Size = New System.Drawing.Size(47, 19)
        Me.chkC5_9_Yes.TabIndex = 38
        Me.chkC5_9_Yes.Text = "Yes"
        Me.chkC5_9_Yes.UseVisualStyleBackColor = True
        '
        'chkC5_8_Yes
        '
        Me.chkC5_8_Yes.AutoSize = True
        Me.chkC5_8_Yes.Location = New System.Drawing.Point(289, 480)
        Me.chkC5_8_Yes.Name = "chkC5_8_Yes"
        Me.chkC5_8_Yes.Size = New System.Drawing.Size(47, 19)
        Me.chkC5_8_Yes.TabIndex = 33
        Me.chkC5_8_Yes.Text = "Yes"
        Me.chkC5_8_Yes.UseVisualStyleBackColor = True
        '
        'chkC5_5_Yes
        '
        Me.chkC5_5_Yes.AutoSize = True
        Me.chkC5_5_Yes.Location = New System.Drawing.Point(410, 224)
        Me.chkC5_5_Yes.Name = "chkC5_5_Yes"
        Me.chkC5_5_Yes.Size = New System.Drawing.Size(47, 19)
        Me.chkC5_5_Yes.TabIndex = 17
        Me.chkC5_5_Yes.Text = "Yes"
        Me.chkC5_5_Yes.UseVisualStyleBackColor = True
        '
        'chkC5_4_Yes
        '
        Me.chkC5_4_Yes.AutoSize = True
        Me.chkC5_4_Yes.Location = New System.Drawing.Point(121, 138)
        Me.chkC5_4_Yes.Name = "chkC5_4_Yes"
        Me.chkC5_4_Yes.Size = New System.Drawing.Size(47, 19)
        Me.chkC5_4_Yes.TabIndex = 11
        Me.chkC5_4_Yes.Text = "Yes"
        Me.chkC5_4_Yes.UseVisualStyleBackColor = True
        '
        'chkC5_7_Yes
        '
        Me.chkC5_7_Yes.AutoSize = True
        Me.chkC5_7_Yes.Location = New System.Drawing.Point(631, 378)
        Me.chkC5_7_Yes.Name = "chkC5_7_Yes"
        Me.chkC5_7_Yes.Size = New System.Drawing.Size(47, 19)
        Me.chkC5_7_Yes.TabIndex = 27
        Me.chkC5_7_Yes.Text = "Yes"
        Me.chkC5_7_Yes.UseVisualStyleBackColor = True
        '
        'chkC5_6_Yes
        '
        Me.chkC5_6_Yes.AutoSize = True
        Me.chkC5_6_Yes.Location = New System.Drawing.Point(359, 310)
        Me.chkC5_6_Yes.Name = "chkC5_6_Yes"
        Me.chkC5_6_Yes.Size = New System.Drawing.Size(47, 19)
        Me.chkC5_6_Yes.TabIndex = 22
        Me.chkC5_6_Yes.Text = "Yes"
        Me.chkC5_6_Yes.UseVisualStyleBackColor = True
        '
        'chkC5_3_Yes
        '
        Me.chkC5_3_Yes.AutoSize = True
        Me.chkC5_3_Yes.Location = New System.Drawing.Point(311, 74)
        Me.chkC5_3_Yes.Name = "chkC5_3_Yes"
        Me.chkC5_3_Yes.Size = New System.Drawing.Size(47, 19)
        Me.chkC5_3_Yes.TabIndex = 6
        Me.chkC5_3_Yes.Text = "Yes"
        Me.chkC5_3_Yes.UseVisualStyleBackColor = True
        '
        'txtC5_11_Desc
        '
        Me.txtC5_11_Desc.Font = New System.Drawing.Font("Courier New", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtC5_11_Desc.Location = New System.Drawing.Point(21, 755)
        Me.txtC5_11_Desc.Multiline = True
        Me.txtC5_11_Desc.Name = "txtC5_11_Desc"
        Me.txtC5_11_Desc.ScrollBars = System.Windows.Forms.ScrollBars.Vertical
        Me.txtC5_11_Desc.Size = New System.Drawing.Size(732, 43)
        Me.txtC5_11_Desc.TabIndex = 50
        '
        'txtC5_13_Desc
        '
        Me.txtC5_13_Desc.Font = New System.Drawing.Font("Courier New", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtC5_13_Desc.Location = New System.Drawing.Point(22, 911)
        Me.txtC5_13_Desc.Multiline = True
        Me.txtC5_13_Desc.Name = "txtC5_13_Desc"
        Me.txtC5_13_Desc.ScrollBars = System.Windows.Forms.ScrollBars.Vertical
        Me.txtC5_13_Desc.Size = New System.Drawing.Size(732, 43)
        Me.txtC5_13_Desc.TabIndex = 61
        '
        'txtC5_15_Desc
        '
        Me.txtC5_15_Desc.Font = New System.Drawing.Font("Courier New", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtC5_15_Desc.Location = New System.Drawing.Point(22, 1081)
        Me.txtC5_15_Desc.Multiline = True
        Me.txtC5_15_Desc.Name = "txtC5_15_Desc"
        Me.txtC5_15_Desc.ScrollBars = System.Windows.Forms.ScrollBars.Vertical
        Me.txtC5_15_Desc.Size = New System.Drawing.Size(732, 43)
        Me.txtC5_15_Desc.TabIndex = 73
        '
        'txtC5_16_Desc
        '
        Me.txtC5_16_Desc.Font = New System.Drawing.Font("Courier New", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtC5_16_Desc.Location = New System.Drawing.Point(22, 1149)
        Me.txtC5_16_Desc.Multiline = True
        Me.txtC5_16_Desc.Name = "txtC5_16_Desc"
        Me.txtC5_16_Desc.ScrollBars = System.Windows.Forms.ScrollBars.Vertical
        Me.txtC5_16_Desc.Size = New System.Drawing.Size(732, 41)
        Me.txtC5_16_Desc.TabIndex = 75
        '
        'txtC5_14_Desc
        '
        Me.txtC5_14_Desc.Font = New System.Drawing.Font("Courier New", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtC5_14_Desc.Location = New System.Drawing.Point(22, 980)
        Me.txtC5_14_Desc.Multiline = True
        Me.txtC5_14_Desc.Name = "txtC5_14_Desc"
        Me.txtC5_14_Desc.ScrollBars = System.Windows.Forms.ScrollBars.Vertical
        Me.txtC5_14_Desc.Size = New System.Drawing.Size(732, 43)
        Me.txtC5_14_Desc.TabIndex = 66
        '
        'txtC5_12_Desc
        '
        Me.txtC5_12_Desc.Font = New System.Drawing.Font("Courier New", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtC5_12_Desc.Location = New System.Drawing.Point(21, 823)
        Me.txtC5_12_Desc.Multiline = True
        Me.txtC5_12_Desc.Name = "txtC5_12_Desc"
        Me.txtC5_12_Desc.ScrollBars = System.Windows.Forms.ScrollBars.Vertical
        Me.txtC5_12_Desc.Size = New System.Drawing.Size(732, 43)
        Me.txtC5_12_Desc.TabIndex = 55
        '
        'txtC5_10_Desc
        '
        Me.txtC5_10_Desc.Font = New System.Drawing.Font("Courier New", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtC5_10_Desc.Location = New System.Drawing.Point(21, 691)
        Me.txtC5_10_Desc.Multiline = True
        Me.txtC5_10_Desc.Name = "txtC5_10_Desc"
        Me.txtC5_10_Desc.ScrollBars = System.Windows.Forms.ScrollBars.Vertical
        Me.txtC5_10_Desc.Size = New System.Drawing.Size(732, 43)
        Me.txtC5_10_Desc.TabIndex = 48
        '
        'txtC5_9_Desc
        '
        Me.txtC5_9_Desc.Font = New System.Drawing.Font("Courier New", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtC5_9_Desc.Location = New System.Drawing.Point(21, 605)
        Me.txtC5_9_Desc.Multiline = True
        Me.txtC5_9_Desc.Name = "txtC5_9_Desc"
        Me.txtC5_9_Desc.ScrollBars = System.Windows.Forms.ScrollBars.Vertical
        Me.txtC5_9_Desc.Size = New System.Drawing.Size(732, 43)
        Me.txtC5_9_Desc.TabIndex = 42
        '
        'txtC5_8_Desc
        '
        Me.txtC5_8_Desc.Font = New System.Drawing.Font("Courier New", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtC5_8_Desc.Location = New System.Drawing.Point(21, 503)
        Me.txtC5_8_Desc.Multiline = True
        Me.txtC5_8_Desc.Name = "txtC5_8_Desc"
        Me.txtC5_8_Desc.ScrollBars = System.Windows.Forms.ScrollBars.Vertical
        Me.txtC5_8_Desc.Size = New System.Drawing.Size(732, 43)
        Me.txtC5_8_Desc.TabIndex = 36
        '
        'txtC5_5_Desc
        '
        Me.txtC5_5_Desc.Font = New System.Drawing.Font("Courier New", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtC5_5_Desc.Location = New System.Drawing.Point(21, 264)
        Me.txtC5_5_Desc.Multiline = True
        Me.txtC5_5_Desc.Name = "txtC5_5_Desc"
        Me.txtC5_5_Desc.ScrollBars = System.Windows.Forms.ScrollBars.Vertical
        Me.txtC5_5_Desc.Size = New System.Drawing.Size(732, 43)
        Me.txtC5_5_Desc.TabIndex = 20
        '
        'Label33
        '
        Me.Label33.AutoSize = True
        Me.Label33.Location = New System.Drawing.Point(26, 890)
        Me.Label33.Name = "Label33"
        Me.Label33.Size = New System.Drawing.Size(380, 15)
        Me.Label33.TabIndex = 60
        Me.Label33.Text = " received for each child and to whom paid or from whom received."
        '
        'Label38
        '
        Me.Label38.AutoSize = True
        Me.Label38.Location = New System.Drawing.Point(23, 1045)
        Me.Label38.Name = "Label38"
        Me.Label38.Size = New System.Drawing.Size(246, 15)
        Me.Label38.TabIndex = 68
        Me.Label38.Text = " current or immediate past calendar year?"
        '
        'Label39
        '
        Me.Label39.AutoSize = True
        Me.Label39.Location = New System.Drawing.Point(23, 1063)
        Me.Label39.Name = "Label39"
        Me.Label39.Size = New System.Drawing.Size(268, 15)
        Me.Label39.TabIndex = 72
        Me.Label39.Text = " set forth the gross and net amounts received."
        '
        'Label37
        '
        Me.Label37.AutoSize = True
        Me.Label37.Location = New System.Drawing.Point(370, 1046)
        Me.Label37.Name = "Label37"
        Me.Label37.Size = New System.Drawing.Size(340, 15)
        Me.Label37.TabIndex = 71
        Me.Label37.Text = "If yes, explain the basis and state the date(s) of receipt and"
        '
        'Label32
        '
        Me.Label32.AutoSize = True
        Me.Label32.Location = New System.Drawing.Point(391, 873)
        Me.Label32.Name = "Label32"
        Me.Label32.Size = New System.Drawing.Size(298, 15)
        Me.Label32.TabIndex = 59
        Me.Label32.Text = "If yes, list names of the children, the amount paid or"
        '
        'Label35
        '
        Me.Label35.AutoSize = True
        Me.Label35.Location = New System.Drawing.Point(437, 960)
        Me.Label35.Name = "Label35"
        Me.Label35.Size = New System.Drawing.Size(87, 15)
        Me.Label35.TabIndex = 65
        Me.Label35.Text = "If yes, explain:"
        '
        'txtC5_4_Desc
        '
        Me.txtC5_4_Desc.Font = New System.Drawing.Font("Courier New", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtC5_4_Desc.Location = New System.Drawing.Point(21, 159)
        Me.txtC5_4_Desc.Multiline = True
        Me.txtC5_4_Desc.Name = "txtC5_4_Desc"
        Me.txtC5_4_Desc.ScrollBars = System.Windows.Forms.ScrollBars.Vertical
        Me.txtC5_4_Desc.Size = New System.Drawing.Size(732, 45)
        Me.txtC5_4_Desc.TabIndex = 14
        '
        'Label30
        '
        Me.Label30.AutoSize = True
        Me.Label30.Location = New System.Drawing.Point(360, 803)
        Me.Label30.Name = "Label30"
        Me.Label30.Size = New System.Drawing.Size(347, 15)
        Me.Label30.TabIndex = 54
        Me.Label30.Text = "If yes, how much and to whom paid or from whom received?"
        '
        'txtC5_7_Desc
        '
        Me.txtC5_7_Desc.Font = New System.Drawing.Font("Courier New", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtC5_7_Desc.Location = New System.Drawing.Point(21, 415)
        Me.txtC5_7_Desc.Multiline = True
        Me.txtC5_7_Desc.Name = "txtC5_7_Desc"
        Me.txtC5_7_Desc.ScrollBars = System.Windows.Forms.ScrollBars.Vertical
        Me.txtC5_7_Desc.Size = New System.Drawing.Size(732, 42)
        Me.txtC5_7_Desc.TabIndex = 30
        '
        'Label27
        '
        Me.Label27.AutoSize = True
        Me.Label27.Location = New System.Drawing.Point(221, 671)
        Me.Label27.Name = "Label27"
        Me.Label27.Size = New System.Drawing.Size(478, 15)
        Me.Label27.TabIndex = 47
        Me.Label27.Text = "If yes, state the date(s) of receipt and set forth the gross and net amounts rece" & _
            "ived."
        '
        'txtC5_6_Desc
        '
        Me.txtC5_6_Desc.Font = New System.Drawing.Font("Courier New", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtC5_6_Desc.Location = New System.Drawing.Point(21, 330)
        Me.txtC5_6_Desc.Multiline = True
        Me.txtC5_6_Desc.Name = "txtC5_6_Desc"
        Me.txtC5_6_Desc.ScrollBars = System.Windows.Forms.ScrollBars.Vertical
        Me.txtC5_6_Desc.Size = New System.Drawing.Size(732, 42)
        Me.txtC5_6_Desc.TabIndex = 25
        '
        'Label26
        '
        Me.Label26.AutoSize = True
        Me.Label26.Location = New System.Drawing.Point(23, 671)
        Me.Label26.Name = "Label26"
        Me.Label26.Size = New System.Drawing.Size(95, 15)
        Me.Label26.TabIndex = 44
        Me.Label26.Text = " calendar year?"
        '
        'Label22
        '
        Me.Label22.AutoSize = True
        Me.Label22.Location = New System.Drawing.Point(19, 588)
        Me.Label22.Name = "Label22"
        Me.Label22.Size = New System.Drawing.Size(402, 15)
        Me.Label22.TabIndex = 41
        Me.Label22.Text = "Also describe the nature of any supplemental compensation received."
        '
        'Label24
        '
        Me.Label24.AutoSize = True
        Me.Label24.Location = New System.Drawing.Point(112, 567)
        Me.Label24.Name = "Label24"
        Me.Label24.Size = New System.Drawing.Size(484, 15)
        Me.Label24.TabIndex = 40
        Me.Label24.Text = "If yes, state the date(s) of receipt and set forth the gross and net amounts rece" & _
            "ived.  "
        '
        'txtC5_3_Desc
        '
        Me.txtC5_3_Desc.Font = New System.Drawing.Font("Courier New", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtC5_3_Desc.Location = New System.Drawing.Point(21, 93)
        Me.txtC5_3_Desc.Name = "txtC5_3_Desc"
        Me.txtC5_3_Desc.Size = New System.Drawing.Size(732, 21)
        Me.txtC5_3_Desc.TabIndex = 8
        '
        'Label20
        '
        Me.Label20.AutoSize = True
        Me.Label20.Location = New System.Drawing.Point(15, 481)
        Me.Label20.Name = "Label20"
        Me.Label20.Size = New System.Drawing.Size(267, 15)
        Me.Label20.TabIndex = 32
        Me.Label20.Text = " the current or immediate past calendar year?"
        '
        'Label36
        '
        Me.Label36.AutoSize = True
        Me.Label36.Location = New System.Drawing.Point(7, 1027)
        Me.Label36.Name = "Label36"
        Me.Label36.Size = New System.Drawing.Size(709, 15)
        Me.Label36.TabIndex = 67
        Me.Label36.Text = "15. Has a dependent child of yours received income from social security, SSI or ot" & _
            "her government program during either the "
        '
        'Label40
        '
        Me.Label40.AutoSize = True
        Me.Label40.Location = New System.Drawing.Point(7, 1129)
        Me.Label40.Name = "Label40"
        Me.Label40.Size = New System.Drawing.Size(273, 15)
        Me.Label40.TabIndex = 74
        Me.Label40.Text = "16. Explanation of Income or Other Information:"
        '
        'Label31
        '
        Me.Label31.AutoSize = True
        Me.Label31.Location = New System.Drawing.Point(7, 873)
        Me.Label31.Name = "Label31"
        Me.Label31.Size = New System.Drawing.Size(287, 15)
        Me.Label31.TabIndex = 56
        Me.Label31.Text = "13. Are you paying or receiving any child support?"
        '
        'Label34
        '
        Me.Label34.AutoSize = True
        Me.Label34.Location = New System.Drawing.Point(7, 960)
        Me.Label34.Name = "Label34"
        Me.Label34.Size = New System.Drawing.Size(333, 15)
        Me.Label34.TabIndex = 62
        Me.Label34.Text = "14. Is there a wage execution in connection with support?"
        '
        'Label28
        '
        Me.Label28.AutoSize = True
        Me.Label28.Location = New System.Drawing.Point(6, 738)
        Me.Label28.Name = "Label28"
        Me.Label28.Size = New System.Drawing.Size(276, 15)
        Me.Label28.TabIndex = 49
        Me.Label28.Text = "11. List the names of the dependents you claim:"
        '
        'Label29
        '
        Me.Label29.AutoSize = True
        Me.Label29.Location = New System.Drawing.Point(6, 803)
        Me.Label29.Name = "Label29"
        Me.Label29.Size = New System.Drawing.Size(257, 15)
        Me.Label29.TabIndex = 51
        Me.Label29.Text = "12. Are you paying or receiving any alimony?"
        '
        'Label14
        '
        Me.Label14.AutoSize = True
        Me.Label14.Location = New System.Drawing.Point(16, 244)
        Me.Label14.Name = "Label14"
        Me.Label14.Size = New System.Drawing.Size(549, 15)
        Me.Label14.TabIndex = 19
        Me.Label14.Text = " If yes, explain and state the date(s) of receipt and set forth the gross and net" & _
            " amounts received:"
        '
        'Label25
        '
        Me.Label25.AutoSize = True
        Me.Label25.Location = New System.Drawing.Point(6, 653)
        Me.Label25.Name = "Label25"
        Me.Label25.Size = New System.Drawing.Size(720, 15)
        Me.Label25.TabIndex = 43
        Me.Label25.Text = "10. Have you received income from unemployment, disability and/or social security" & _
            " during either the current or immediate past"
        '
        'Label13
        '
        Me.Label13.AutoSize = True
        Me.Label13.Location = New System.Drawing.Point(15, 225)
        Me.Label13.Name = "Label13"
        Me.Label13.Size = New System.Drawing.Size(388, 15)
        Me.Label13.TabIndex = 16
        Me.Label13.Text = " regular salary during the current or immediate past calendar year?"
        '
        'Label23
        '
        Me.Label23.AutoSize = True
        Me.Label23.Location = New System.Drawing.Point(6, 549)
        Me.Label23.Name = "Label23"
        Me.Label23.Size = New System.Drawing.Size(681, 15)
        Me.Label23.TabIndex = 37
        Me.Label23.Text = "&9. Have you received any other supplemental compensation during either the curren" & _
            "t or immediate past calendar year ?"
        '
        'Label11
        '
        Me.Label11.AutoSize = True
        Me.Label11.Location = New System.Drawing.Point(216, 139)
        Me.Label11.Name = "Label11"
        Me.Label11.Size = New System.Drawing.Size(87, 15)
        Me.Label11.TabIndex = 13
        Me.Label11.Text = "If yes, explain:"
        '
        'Label19
        '
        Me.Label19.AutoSize = True
        Me.Label19.Location = New System.Drawing.Point(6, 463)
        Me.Label19.Name = "Label19"
        Me.Label19.Size = New System.Drawing.Size(726, 15)
        Me.Label19.TabIndex = 31
        Me.Label19.Text = "&8. Have you been awarded or granted stock options, restricted stock or any other" & _
            " non-cash compensation or entitlement during"
        '
        'Label10
        '
        Me.Label10.AutoSize = True
        Me.Label10.Location = New System.Drawing.Point(18, 138)
        Me.Label10.Name = "Label10"
        Me.Label10.Size = New System.Drawing.Size(96, 15)
        Me.Label10.TabIndex = 10
        Me.Label10.Text = " regular salary?"
        '
        'Label12
        '
        Me.Label12.AutoSize = True
        Me.Label12.Location = New System.Drawing.Point(6, 207)
        Me.Label12.Name = "Label12"
        Me.Label12.Size = New System.Drawing.Size(746, 15)
        Me.Label12.TabIndex = 15
        Me.Label12.Text = "&5. Did you receive bonuses, commissions, or other compensation, including distri" & _
            "butions, taxable or non-taxable, in addition to your"
        '
        'Label18
        '
        Me.Label18.AutoSize = True
        Me.Label18.Location = New System.Drawing.Point(18, 396)
        Me.Label18.Name = "Label18"
        Me.Label18.Size = New System.Drawing.Size(87, 15)
        Me.Label18.TabIndex = 29
        Me.Label18.Text = "If yes, explain:"
        '
        'txtC5_1_Desc
        '
        Me.txtC5_1_Desc.Font = New System.Drawing.Font("Courier New", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtC5_1_Desc.Location = New System.Drawing.Point(168, 16)
        Me.txtC5_1_Desc.Name = "txtC5_1_Desc"
        Me.txtC5_1_Desc.Size = New System.Drawing.Size(585, 21)
        Me.txtC5_1_Desc.TabIndex = 1
        '
        'Label21
        '
        Me.Label21.AutoSize = True
        Me.Label21.Location = New System.Drawing.Point(383, 481)
        Me.Label21.Name = "Label21"
        Me.Label21.Size = New System.Drawing.Size(87, 15)
        Me.Label21.TabIndex = 35
        Me.Label21.Text = "If yes, explain:"
        '
        'Label16
        '
        Me.Label16.AutoSize = True
        Me.Label16.Location = New System.Drawing.Point(451, 311)
        Me.Label16.Name = "Label16"
        Me.Label16.Size = New System.Drawing.Size(87, 15)
        Me.Label16.TabIndex = 24
        Me.Label16.Text = "If yes, explain:"
        '
        'Label17
        '
        Me.Label17.AutoSize = True
        Me.Label17.Location = New System.Drawing.Point(6, 378)
        Me.Label17.Name = "Label17"
        Me.Label17.Size = New System.Drawing.Size(618, 15)
        Me.Label17.TabIndex = 26
        Me.Label17.Text = "&7. Have you received income from overtime work during either the current or immed" & _
            "iate past calendar year?"
        '
        'Label7
        '
        Me.Label7.AutoSize = True
        Me.Label7.Location = New System.Drawing.Point(6, 120)
        Me.Label7.Name = "Label7"
        Me.Label7.Size = New System.Drawing.Size(743, 15)
        Me.Label7.TabIndex = 9
        Me.Label7.Text = "&4. Do you receive bonuses, commissions, or other compensation, including distrib" & _
            "utions, taxable or non-taxable, in addition to your"
        '
        'Label15
        '
        Me.Label15.AutoSize = True
        Me.Label15.Location = New System.Drawing.Point(6, 311)
        Me.Label15.Name = "Label15"
        Me.Label15.Size = New System.Drawing.Size(345, 15)
        Me.Label15.TabIndex = 21
        Me.Label15.Text = "&6. Do you receive cash or distributions not otherwise listed?"
        '
        'Label6
        '
        Me.Label6.AutoSize = True
        Me.Label6.Location = New System.Drawing.Point(405, 75)
        Me.Label6.Name = "Label6"
        Me.Label6.Size = New System.Drawing.Size(285, 15)
        Me.Label6.TabIndex = 7
        Me.Label6.Text = "If yes, provide the date and the gross/net amount:"
        '
        'Label5
        '
        Me.Label5.AutoSize = True
        Me.Label5.Location = New System.Drawing.Point(6, 74)
        Me.Label5.Name = "Label5"
        Me.Label5.Size = New System.Drawing.Size(299, 15)
        Me.Label5.TabIndex = 5
        Me.Label5.Text = "&3. Have you received any raises in the current year?"
        '
        'Label4
        '
        Me.Label4.AutoSize = True
        Me.Label4.Location = New System.Drawing.Point(6, 45)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(180, 15)
        Me.Label4.TabIndex = 2
        Me.Label4.Text = "&2. What is your annual salary? "
        '
        'Label3
        '
        Me.Label3.AutoSize = True
        Me.Label3.Location = New System.Drawing.Point(6, 19)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(156, 15)
        Me.Label3.TabIndex = 0
        Me.Label3.Text = "&1. How often are you paid?"
        '
        'ucaC5_2_Amt
        '
        Me.ucaC5_2_Amt.BackColor = System.Drawing.Color.Transparent
        Me.ucaC5_2_Amt.Font = New System.Drawing.Font("Courier New", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ucaC5_2_Amt.Location = New System.Drawing.Point(189, 41)
        Me.ucaC5_2_Amt.Name = "ucaC5_2_Amt"
        Me.ucaC5_2_Amt.ShowCalc = True
        Me.ucaC5_2_Amt.ShowHelp = True
        Me.ucaC5_2_Amt.Size = New System.Drawing.Size(115, 28)
        Me.ucaC5_2_Amt.TabIndex = 3
        '
        'PartC5
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(96.0!, 96.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Dpi
        Me.AutoScroll = True
        Me.BackColor = System.Drawing.Color.Transparent
        Me.Controls.Add(Me.grpC5AdditionalInfo)
        Me.Name = "PartC5"
        Me.Size = New System.Drawing.Size(780, 1321)
        Me.grpC5AdditionalInfo.ResumeLayout(False)
        Me.grpC5AdditionalInfo.PerformLayout()
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents grpC5AdditionalInfo As System.Windows.Forms.GroupBox
    Friend WithEvents txtC5_1_Desc As System.Windows.Forms.TextBox
    Friend WithEvents Label5 As System.Windows.Forms.Label
    Friend WithEvents Label4 As System.Windows.Forms.Label
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents ucaC5_2_Amt As CISAmountCtl.ucAmount
    Friend WithEvents chkC5_4_No As System.Windows.Forms.CheckBox
    Friend WithEvents chkC5_3_No As System.Windows.Forms.CheckBox
    Friend WithEvents chkC5_4_Yes As System.Windows.Forms.CheckBox
    Friend WithEvents chkC5_3_Yes As System.Windows.Forms.CheckBox
    Friend WithEvents txtC5_4_Desc As System.Windows.Forms.TextBox
    Friend WithEvents txtC5_3_Desc As System.Windows.Forms.TextBox
    Friend WithEvents Label11 As System.Windows.Forms.Label
    Friend WithEvents Label10 As System.Windows.Forms.Label
    Friend WithEvents Label7 As System.Windows.Forms.Label
    Friend WithEvents Label6 As System.Windows.Forms.Label
    Friend WithEvents chkC5_5_No As System.Windows.Forms.CheckBox
    Friend WithEvents chkC5_5_Yes As System.Windows.Forms.CheckBox
    Friend WithEvents txtC5_5_Desc As System.Windows.Forms.TextBox
    Friend WithEvents Label14 As System.Windows.Forms.Label
    Friend WithEvents Label13 As System.Windows.Forms.Label
    Friend WithEvents Label12 As System.Windows.Forms.Label
    Friend WithEvents chkC5_6_No As System.Windows.Forms.CheckBox
    Friend WithEvents chkC5_6_Yes As System.Windows.Forms.CheckBox
    Friend WithEvents txtC5_6_Desc As System.Windows.Forms.TextBox
    Friend WithEvents Label16 As System.Windows.Forms.Label
    Friend WithEvents Label15 As System.Windows.Forms.Label
    Friend WithEvents chkC5_7_No As System.Windows.Forms.CheckBox
    Friend WithEvents chkC5_7_Yes As System.Windows.Forms.CheckBox
    Friend WithEvents txtC5_7_Desc As System.Windows.Forms.TextBox
    Friend WithEvents Label18 As System.Windows.Forms.Label
    Friend WithEvents Label17 As System.Windows.Forms.Label
    Friend WithEvents chkC5_8_No As System.Windows.Forms.CheckBox
    Friend WithEvents chkC5_8_Yes As System.Windows.Forms.CheckBox
    Friend WithEvents txtC5_8_Desc As System.Windows.Forms.TextBox
    Friend WithEvents Label20 As System.Windows.Forms.Label
    Friend WithEvents Label19 As System.Windows.Forms.Label
    Friend WithEvents chkC5_9_No As System.Windows.Forms.CheckBox
    Friend WithEvents chkC5_9_Yes As System.Windows.Forms.CheckBox
    Friend WithEvents txtC5_9_Desc As System.Windows.Forms.TextBox
    Friend WithEvents Label24 As System.Windows.Forms.Label
    Friend WithEvents Label23 As System.Windows.Forms.Label
    Friend WithEvents Label21 As System.Windows.Forms.Label
    Friend WithEvents Label22 As System.Windows.Forms.Label
    Friend WithEvents chkC5_10_No As System.Windows.Forms.CheckBox
    Friend WithEvents chkC5_10_Yes As System.Windows.Forms.CheckBox
    Friend WithEvents txtC5_10_Desc As System.Windows.Forms.TextBox
    Friend WithEvents Label27 As System.Windows.Forms.Label
    Friend WithEvents Label26 As System.Windows.Forms.Label
    Friend WithEvents Label25 As System.Windows.Forms.Label
    Friend WithEvents chkC5_13_No As System.Windows.Forms.CheckBox
    Friend WithEvents chkC5_12_No As System.Windows.Forms.CheckBox
    Friend WithEvents chkC5_13_Yes As System.Windows.Forms.CheckBox
    Friend WithEvents chkC5_12_Yes As System.Windows.Forms.CheckBox
    Friend WithEvents txtC5_11_Desc As System.Windows.Forms.TextBox
    Friend WithEvents txtC5_13_Desc As System.Windows.Forms.TextBox
    Friend WithEvents txtC5_12_Desc As System.Windows.Forms.TextBox
    Friend WithEvents Label33 As System.Windows.Forms.Label
    Friend WithEvents Label32 As System.Windows.Forms.Label
    Friend WithEvents Label30 As System.Windows.Forms.Label
    Friend WithEvents Label31 As System.Windows.Forms.Label
    Friend WithEvents Label28 As System.Windows.Forms.Label
    Friend WithEvents Label29 As System.Windows.Forms.Label
    Friend WithEvents chkC5_14_No As System.Windows.Forms.CheckBox
    Friend WithEvents chkC5_14_Yes As System.Windows.Forms.CheckBox
    Friend WithEvents txtC5_14_Desc As System.Windows.Forms.TextBox
    Friend WithEvents Label35 As System.Windows.Forms.Label
    Friend WithEvents Label34 As System.Windows.Forms.Label
    Friend WithEvents chkC5_15_No As System.Windows.Forms.CheckBox
    Friend WithEvents chkC5_15_Yes As System.Windows.Forms.CheckBox
    Friend WithEvents txtC5_15_Desc As System.Windows.Forms.TextBox
    Friend WithEvents Label38 As System.Windows.Forms.Label
    Friend WithEvents Label37 As System.Windows.Forms.Label
    Friend WithEvents Label36 As System.Windows.Forms.Label
    Friend WithEvents txtC5_16_Desc As System.Windows.Forms.TextBox
    Friend WithEvents Label39 As System.Windows.Forms.Label
    Friend WithEvents Label40 As System.Windows.Forms.Label
    Friend WithEvents lblNotes As System.Windows.Forms.Label
    Friend WithEvents txtNotes As System.Windows.Forms.TextBox
    Friend WithEvents btnC5_ImportIncomeFromC2 As System.Windows.Forms.Button

End Class
End Namespace
