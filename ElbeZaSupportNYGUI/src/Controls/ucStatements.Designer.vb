Namespace Controls
<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class ucStatements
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
        Dim Appearance10 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim Appearance9 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim Appearance8 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim Appearance4 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim Appearance7 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim Appearance5 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim Appearance6 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim Appearance11 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Me.grpBasicInfo = New System.Windows.Forms.GroupBox
        Me.btnSupReq_B_Support_EN = New System.Windows.Forms.Button
        Me.btnSupReq_D_Day_EN = New System.Windows.Forms.Button
        Me.btnSupReq_C_SelfSup_EN = New System.Windows.Forms.Button
        Me.btnSupReq_B_TotalForChildren_EN = New System.Windows.Forms.Button
        Me.btnSupReq_A_Arrears_EN = New System.Windows.Forms.Button
        Me.uneSupReq_A_Prior = New Infragistics.Win.UltraWinEditors.UltraNumericEditor
        Me.uneSupReq_B_TotalForChildren = New Infragistics.Win.UltraWinEditors.UltraNumericEditor
        Me.chkSupReq_A_arrears = New System.Windows.Forms.CheckBox
        Me.uneSupReq_A_Arrears = New Infragistics.Win.UltraWinEditors.UltraNumericEditor
        Me.uneSupReq_C_SelfSupAmt = New Infragistics.Win.UltraWinEditors.UltraNumericEditor
        Me.uneSupReq_B_Support = New Infragistics.Win.UltraWinEditors.UltraNumericEditor
        Me.uneSupReq_A_Present = New Infragistics.Win.UltraWinEditors.UltraNumericEditor
        Me.txtSupReq_D_Desc = New System.Windows.Forms.TextBox
        Me.txtSupReq_A_ExpFor = New System.Windows.Forms.TextBox
        Me.cboSupReq_A_Payments = New System.Windows.Forms.ComboBox
        Me.Label21 = New System.Windows.Forms.Label
        Me.Label13 = New System.Windows.Forms.Label
        Me.Label9 = New System.Windows.Forms.Label
        Me.Label20 = New System.Windows.Forms.Label
        Me.cboSupReq_A_PriorPayPeriod = New System.Windows.Forms.ComboBox
        Me.cboSupReq_C_SelfSupOption = New System.Windows.Forms.ComboBox
        Me.cboSupReq_B_SupportPayPeriod = New System.Windows.Forms.ComboBox
        Me.cboSupReq_A_PresentPayPeriod = New System.Windows.Forms.ComboBox
        Me.Label24 = New System.Windows.Forms.Label
        Me.Label22 = New System.Windows.Forms.Label
        Me.cboSupReq_D_DayOption = New System.Windows.Forms.ComboBox
        Me.cboSupReq_A_Prior = New System.Windows.Forms.ComboBox
        Me.Label11 = New System.Windows.Forms.Label
        Me.cboSupReq_A_Present = New System.Windows.Forms.ComboBox
        Me.Label3 = New System.Windows.Forms.Label
        Me.Label29 = New System.Windows.Forms.Label
        Me.Label28 = New System.Windows.Forms.Label
        Me.Label10 = New System.Windows.Forms.Label
        Me.Label1 = New System.Windows.Forms.Label
        Me.lblCounty = New System.Windows.Forms.Label
        Me.GroupBox1 = New System.Windows.Forms.GroupBox
        Me.btnCounselFee_C_EN = New System.Windows.Forms.Button
        Me.btnCounselFee_B_EN = New System.Windows.Forms.Button
        Me.btnCounselFee_A_EN = New System.Windows.Forms.Button
        Me.chkCounselFee_C_HasAgreement = New System.Windows.Forms.CheckBox
        Me.uneCounselFee_B_PaidAmt = New Infragistics.Win.UltraWinEditors.UltraNumericEditor
        Me.uneCounselFee_A_Disbursement = New Infragistics.Win.UltraWinEditors.UltraNumericEditor
        Me.txtCounselFee_B_Desc = New System.Windows.Forms.TextBox
        Me.Label15 = New System.Windows.Forms.Label
        Me.Label16 = New System.Windows.Forms.Label
        Me.Label6 = New System.Windows.Forms.Label
        Me.Label2 = New System.Windows.Forms.Label
        Me.GroupBox2 = New System.Windows.Forms.GroupBox
        Me.uneAccountantFee_B_Amt = New Infragistics.Win.UltraWinEditors.UltraNumericEditor
        Me.btnAccountantFee_D_EN = New System.Windows.Forms.Button
        Me.btnAccountantFee_C_EN = New System.Windows.Forms.Button
        Me.btnAccountantFee_B_EN = New System.Windows.Forms.Button
        Me.btnAccountantFee_A_EN = New System.Windows.Forms.Button
        Me.uneAccountantFee_A_Amt = New Infragistics.Win.UltraWinEditors.UltraNumericEditor
        Me.txtAccountantFee_D_Desc = New System.Windows.Forms.TextBox
        Me.Label7 = New System.Windows.Forms.Label
        Me.txtAccountantFee_C_Desc = New System.Windows.Forms.TextBox
        Me.Label12 = New System.Windows.Forms.Label
        Me.Label4 = New System.Windows.Forms.Label
        Me.Label5 = New System.Windows.Forms.Label
        Me.Label14 = New System.Windows.Forms.Label
        Me.Label8 = New System.Windows.Forms.Label
        Me.txtAccountantFee_B_Desc = New System.Windows.Forms.TextBox
        Me.txtAccountantFee_A_Desc = New System.Windows.Forms.TextBox
        Me.Label17 = New System.Windows.Forms.Label
        Me.txtOtherData = New System.Windows.Forms.TextBox
        Me.GroupBox3 = New System.Windows.Forms.GroupBox
        Me.dtpAttorneySignDate = New System.Windows.Forms.DateTimePicker
        Me.dtpDeponentSignDate = New System.Windows.Forms.DateTimePicker
        Me.uneNumOfAttachedPages = New Infragistics.Win.UltraWinEditors.UltraNumericEditor
        Me.Label19 = New System.Windows.Forms.Label
        Me.Label26 = New System.Windows.Forms.Label
        Me.Label25 = New System.Windows.Forms.Label
        Me.Label48 = New System.Windows.Forms.Label
        Me.txtNotes = New System.Windows.Forms.TextBox
        Me.grpBasicInfo.SuspendLayout()
        CType(Me.uneSupReq_A_Prior, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.uneSupReq_B_TotalForChildren, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.uneSupReq_A_Arrears, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.uneSupReq_C_SelfSupAmt, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.uneSupReq_B_Support, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.uneSupReq_A_Present, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.GroupBox1.SuspendLayout()
        CType(Me.uneCounselFee_B_PaidAmt, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.uneCounselFee_A_Disbursement, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.GroupBox2.SuspendLayout()
        CType(Me.uneAccountantFee_B_Amt, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.uneAccountantFee_A_Amt, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.GroupBox3.SuspendLayout()
        CType(Me.uneNumOfAttachedPages, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'grpBasicInfo
        '
        Me.grpBasicInfo.Controls.Add(Me.btnSupReq_B_Support_EN)
        Me.grpBasicInfo.Controls.Add(Me.btnSupReq_D_Day_EN)
        Me.grpBasicInfo.Controls.Add(Me.btnSupReq_C_SelfSup_EN)
        Me.grpBasicInfo.Controls.Add(Me.btnSupReq_B_TotalForChildren_EN)
        Me.grpBasicInfo.Controls.Add(Me.btnSupReq_A_Arrears_EN)
        Me.grpBasicInfo.Controls.Add(Me.uneSupReq_A_Prior)
        Me.grpBasicInfo.Controls.Add(Me.uneSupReq_B_TotalForChildren)
        Me.grpBasicInfo.Controls.Add(Me.chkSupReq_A_arrears)
        Me.grpBasicInfo.Controls.Add(Me.uneSupReq_A_Arrears)
        Me.grpBasicInfo.Controls.Add(Me.uneSupReq_C_SelfSupAmt)
        Me.grpBasicInfo.Controls.Add(Me.uneSupReq_B_Support)
        Me.grpBasicInfo.Controls.Add(Me.uneSupReq_A_Present)
        Me.grpBasicInfo.Controls.Add(Me.txtSupReq_D_Desc)
        Me.grpBasicInfo.Controls.Add(Me.txtSupReq_A_ExpFor)
        Me.grpBasicInfo.Controls.Add(Me.cboSupReq_A_Payments)
        Me.grpBasicInfo.Controls.Add(Me.Label21)
        Me.grpBasicInfo.Controls.Add(Me.Label13)
        Me.grpBasicInfo.Controls.Add(Me.Label9)
        Me.grpBasicInfo.Controls.Add(Me.Label20)
        Me.grpBasicInfo.Controls.Add(Me.cboSupReq_A_PriorPayPeriod)
        Me.grpBasicInfo.Controls.Add(Me.cboSupReq_C_SelfSupOption)
        Me.grpBasicInfo.Controls.Add(Me.cboSupReq_B_SupportPayPeriod)
        Me.grpBasicInfo.Controls.Add(Me.cboSupReq_A_PresentPayPeriod)
        Me.grpBasicInfo.Controls.Add(Me.Label24)
        Me.grpBasicInfo.Controls.Add(Me.Label22)
        Me.grpBasicInfo.Controls.Add(Me.cboSupReq_D_DayOption)
        Me.grpBasicInfo.Controls.Add(Me.cboSupReq_A_Prior)
        Me.grpBasicInfo.Controls.Add(Me.Label11)
        Me.grpBasicInfo.Controls.Add(Me.cboSupReq_A_Present)
        Me.grpBasicInfo.Controls.Add(Me.Label3)
        Me.grpBasicInfo.Controls.Add(Me.Label29)
        Me.grpBasicInfo.Controls.Add(Me.Label28)
        Me.grpBasicInfo.Controls.Add(Me.Label10)
        Me.grpBasicInfo.Controls.Add(Me.Label1)
        Me.grpBasicInfo.Controls.Add(Me.lblCounty)
        Me.grpBasicInfo.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.grpBasicInfo.Location = New System.Drawing.Point(2, -1)
        Me.grpBasicInfo.Name = "grpBasicInfo"
        Me.grpBasicInfo.Size = New System.Drawing.Size(778, 265)
        Me.grpBasicInfo.TabIndex = 0
        Me.grpBasicInfo.TabStop = False
        Me.grpBasicInfo.Text = "SUPPORT REQUIREMENTS"
        '
        'btnSupReq_B_Support_EN
        '
        Me.btnSupReq_B_Support_EN.Location = New System.Drawing.Point(475, 154)
        Me.btnSupReq_B_Support_EN.Name = "btnSupReq_B_Support_EN"
        Me.btnSupReq_B_Support_EN.Size = New System.Drawing.Size(20, 21)
        Me.btnSupReq_B_Support_EN.TabIndex = 21
        Me.btnSupReq_B_Support_EN.TabStop = False
        Me.btnSupReq_B_Support_EN.UseVisualStyleBackColor = True
        '
        'btnSupReq_D_Day_EN
        '
        Me.btnSupReq_D_Day_EN.Location = New System.Drawing.Point(671, 238)
        Me.btnSupReq_D_Day_EN.Name = "btnSupReq_D_Day_EN"
        Me.btnSupReq_D_Day_EN.Size = New System.Drawing.Size(20, 21)
        Me.btnSupReq_D_Day_EN.TabIndex = 34
        Me.btnSupReq_D_Day_EN.TabStop = False
        Me.btnSupReq_D_Day_EN.UseVisualStyleBackColor = True
        '
        'btnSupReq_C_SelfSup_EN
        '
        Me.btnSupReq_C_SelfSup_EN.Location = New System.Drawing.Point(437, 208)
        Me.btnSupReq_C_SelfSup_EN.Name = "btnSupReq_C_SelfSup_EN"
        Me.btnSupReq_C_SelfSup_EN.Size = New System.Drawing.Size(20, 21)
        Me.btnSupReq_C_SelfSup_EN.TabIndex = 29
        Me.btnSupReq_C_SelfSup_EN.TabStop = False
        Me.btnSupReq_C_SelfSup_EN.UseVisualStyleBackColor = True
        '
        'btnSupReq_B_TotalForChildren_EN
        '
        Me.btnSupReq_B_TotalForChildren_EN.Location = New System.Drawing.Point(364, 183)
        Me.btnSupReq_B_TotalForChildren_EN.Name = "btnSupReq_B_TotalForChildren_EN"
        Me.btnSupReq_B_TotalForChildren_EN.Size = New System.Drawing.Size(20, 21)
        Me.btnSupReq_B_TotalForChildren_EN.TabIndex = 24
        Me.btnSupReq_B_TotalForChildren_EN.TabStop = False
        Me.btnSupReq_B_TotalForChildren_EN.UseVisualStyleBackColor = True
        '
        'btnSupReq_A_Arrears_EN
        '
        Me.btnSupReq_A_Arrears_EN.Location = New System.Drawing.Point(403, 126)
        Me.btnSupReq_A_Arrears_EN.Name = "btnSupReq_A_Arrears_EN"
        Me.btnSupReq_A_Arrears_EN.Size = New System.Drawing.Size(20, 21)
        Me.btnSupReq_A_Arrears_EN.TabIndex = 16
        Me.btnSupReq_A_Arrears_EN.TabStop = False
        Me.btnSupReq_A_Arrears_EN.UseVisualStyleBackColor = True
        '
        'uneSupReq_A_Prior
        '
        Appearance1.BackColor = System.Drawing.Color.White
        Me.uneSupReq_A_Prior.Appearance = Appearance1
        Me.uneSupReq_A_Prior.BackColor = System.Drawing.Color.White
        Me.uneSupReq_A_Prior.Font = New System.Drawing.Font("Courier New", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.uneSupReq_A_Prior.FormatString = "#,###,##0;-#,##0"
        Me.uneSupReq_A_Prior.Location = New System.Drawing.Point(272, 46)
        Me.uneSupReq_A_Prior.MaskInput = "-n,nnn,nnn"
        Me.uneSupReq_A_Prior.Name = "uneSupReq_A_Prior"
        Me.uneSupReq_A_Prior.Nullable = True
        Me.uneSupReq_A_Prior.PromptChar = Global.Microsoft.VisualBasic.ChrW(32)
        Me.uneSupReq_A_Prior.Size = New System.Drawing.Size(79, 23)
        Me.uneSupReq_A_Prior.SpinButtonAlignment = Infragistics.Win.ButtonAlignment.Right
        Me.uneSupReq_A_Prior.TabIndex = 7
        Me.uneSupReq_A_Prior.TabNavigation = Infragistics.Win.UltraWinMaskedEdit.MaskedEditTabNavigation.NextControl
        Me.uneSupReq_A_Prior.Value = Nothing
        '
        'uneSupReq_B_TotalForChildren
        '
        Appearance2.BackColor = System.Drawing.Color.White
        Me.uneSupReq_B_TotalForChildren.Appearance = Appearance2
        Me.uneSupReq_B_TotalForChildren.BackColor = System.Drawing.Color.White
        Me.uneSupReq_B_TotalForChildren.Font = New System.Drawing.Font("Courier New", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.uneSupReq_B_TotalForChildren.FormatString = "#,###,##0;-#,##0"
        Me.uneSupReq_B_TotalForChildren.Location = New System.Drawing.Point(282, 181)
        Me.uneSupReq_B_TotalForChildren.MaskInput = "-n,nnn,nnn"
        Me.uneSupReq_B_TotalForChildren.Name = "uneSupReq_B_TotalForChildren"
        Me.uneSupReq_B_TotalForChildren.Nullable = True
        Me.uneSupReq_B_TotalForChildren.PromptChar = Global.Microsoft.VisualBasic.ChrW(32)
        Me.uneSupReq_B_TotalForChildren.Size = New System.Drawing.Size(79, 23)
        Me.uneSupReq_B_TotalForChildren.SpinButtonAlignment = Infragistics.Win.ButtonAlignment.Right
        Me.uneSupReq_B_TotalForChildren.TabIndex = 23
        Me.uneSupReq_B_TotalForChildren.TabNavigation = Infragistics.Win.UltraWinMaskedEdit.MaskedEditTabNavigation.NextControl
        Me.uneSupReq_B_TotalForChildren.Value = Nothing
        '
        'chkSupReq_A_arrears
        '
        Me.chkSupReq_A_arrears.AutoSize = True
        Me.chkSupReq_A_arrears.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.chkSupReq_A_arrears.Location = New System.Drawing.Point(27, 128)
        Me.chkSupReq_A_arrears.Name = "chkSupReq_A_arrears"
        Me.chkSupReq_A_arrears.Size = New System.Drawing.Size(291, 19)
        Me.chkSupReq_A_arrears.TabIndex = 14
        Me.chkSupReq_A_arrears.Text = "There are arrears outstanding in the amount of"
        Me.chkSupReq_A_arrears.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        Me.chkSupReq_A_arrears.UseVisualStyleBackColor = True
        '
        'uneSupReq_A_Arrears
        '
        Appearance3.BackColor = System.Drawing.Color.White
        Me.uneSupReq_A_Arrears.Appearance = Appearance3
        Me.uneSupReq_A_Arrears.BackColor = System.Drawing.Color.White
        Me.uneSupReq_A_Arrears.Font = New System.Drawing.Font("Courier New", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.uneSupReq_A_Arrears.FormatString = "#,###,##0;-#,##0"
        Me.uneSupReq_A_Arrears.Location = New System.Drawing.Point(319, 126)
        Me.uneSupReq_A_Arrears.MaskInput = "-n,nnn,nnn"
        Me.uneSupReq_A_Arrears.Name = "uneSupReq_A_Arrears"
        Me.uneSupReq_A_Arrears.Nullable = True
        Me.uneSupReq_A_Arrears.PromptChar = Global.Microsoft.VisualBasic.ChrW(32)
        Me.uneSupReq_A_Arrears.Size = New System.Drawing.Size(79, 23)
        Me.uneSupReq_A_Arrears.SpinButtonAlignment = Infragistics.Win.ButtonAlignment.Right
        Me.uneSupReq_A_Arrears.TabIndex = 15
        Me.uneSupReq_A_Arrears.TabNavigation = Infragistics.Win.UltraWinMaskedEdit.MaskedEditTabNavigation.NextControl
        Me.uneSupReq_A_Arrears.Value = Nothing
        '
        'uneSupReq_C_SelfSupAmt
        '
        Appearance10.BackColor = System.Drawing.Color.White
        Me.uneSupReq_C_SelfSupAmt.Appearance = Appearance10
        Me.uneSupReq_C_SelfSupAmt.BackColor = System.Drawing.Color.White
        Me.uneSupReq_C_SelfSupAmt.Font = New System.Drawing.Font("Courier New", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.uneSupReq_C_SelfSupAmt.FormatString = "#,###,##0;-#,##0"
        Me.uneSupReq_C_SelfSupAmt.Location = New System.Drawing.Point(244, 208)
        Me.uneSupReq_C_SelfSupAmt.MaskInput = "-n,nnn,nnn"
        Me.uneSupReq_C_SelfSupAmt.Name = "uneSupReq_C_SelfSupAmt"
        Me.uneSupReq_C_SelfSupAmt.Nullable = True
        Me.uneSupReq_C_SelfSupAmt.PromptChar = Global.Microsoft.VisualBasic.ChrW(32)
        Me.uneSupReq_C_SelfSupAmt.Size = New System.Drawing.Size(79, 23)
        Me.uneSupReq_C_SelfSupAmt.SpinButtonAlignment = Infragistics.Win.ButtonAlignment.Right
        Me.uneSupReq_C_SelfSupAmt.TabIndex = 26
        Me.uneSupReq_C_SelfSupAmt.TabNavigation = Infragistics.Win.UltraWinMaskedEdit.MaskedEditTabNavigation.NextControl
        Me.uneSupReq_C_SelfSupAmt.Value = Nothing
        '
        'uneSupReq_B_Support
        '
        Appearance9.BackColor = System.Drawing.Color.White
        Me.uneSupReq_B_Support.Appearance = Appearance9
        Me.uneSupReq_B_Support.BackColor = System.Drawing.Color.White
        Me.uneSupReq_B_Support.Font = New System.Drawing.Font("Courier New", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.uneSupReq_B_Support.FormatString = "#,###,##0;-#,##0"
        Me.uneSupReq_B_Support.Location = New System.Drawing.Point(282, 154)
        Me.uneSupReq_B_Support.MaskInput = "-n,nnn,nnn"
        Me.uneSupReq_B_Support.Name = "uneSupReq_B_Support"
        Me.uneSupReq_B_Support.Nullable = True
        Me.uneSupReq_B_Support.PromptChar = Global.Microsoft.VisualBasic.ChrW(32)
        Me.uneSupReq_B_Support.Size = New System.Drawing.Size(79, 23)
        Me.uneSupReq_B_Support.SpinButtonAlignment = Infragistics.Win.ButtonAlignment.Right
        Me.uneSupReq_B_Support.TabIndex = 18
        Me.uneSupReq_B_Support.TabNavigation = Infragistics.Win.UltraWinMaskedEdit.MaskedEditTabNavigation.NextControl
        Me.uneSupReq_B_Support.Value = Nothing
        '
        'uneSupReq_A_Present
        '
        Appearance8.BackColor = System.Drawing.Color.White
        Me.uneSupReq_A_Present.Appearance = Appearance8
        Me.uneSupReq_A_Present.BackColor = System.Drawing.Color.White
        Me.uneSupReq_A_Present.Font = New System.Drawing.Font("Courier New", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.uneSupReq_A_Present.FormatString = "#,###,##0;-#,##0"
        Me.uneSupReq_A_Present.Location = New System.Drawing.Point(272, 19)
        Me.uneSupReq_A_Present.MaskInput = "-n,nnn,nnn"
        Me.uneSupReq_A_Present.Name = "uneSupReq_A_Present"
        Me.uneSupReq_A_Present.Nullable = True
        Me.uneSupReq_A_Present.PromptChar = Global.Microsoft.VisualBasic.ChrW(32)
        Me.uneSupReq_A_Present.Size = New System.Drawing.Size(79, 23)
        Me.uneSupReq_A_Present.SpinButtonAlignment = Infragistics.Win.ButtonAlignment.Right
        Me.uneSupReq_A_Present.TabIndex = 2
        Me.uneSupReq_A_Present.TabNavigation = Infragistics.Win.UltraWinMaskedEdit.MaskedEditTabNavigation.NextControl
        Me.uneSupReq_A_Present.Value = Nothing
        '
        'txtSupReq_D_Desc
        '
        Me.txtSupReq_D_Desc.Font = New System.Drawing.Font("Courier New", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtSupReq_D_Desc.Location = New System.Drawing.Point(411, 237)
        Me.txtSupReq_D_Desc.Margin = New System.Windows.Forms.Padding(4)
        Me.txtSupReq_D_Desc.Name = "txtSupReq_D_Desc"
        Me.txtSupReq_D_Desc.Size = New System.Drawing.Size(253, 21)
        Me.txtSupReq_D_Desc.TabIndex = 33
        '
        'txtSupReq_A_ExpFor
        '
        Me.txtSupReq_A_ExpFor.Font = New System.Drawing.Font("Courier New", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtSupReq_A_ExpFor.Location = New System.Drawing.Point(162, 73)
        Me.txtSupReq_A_ExpFor.Margin = New System.Windows.Forms.Padding(4)
        Me.txtSupReq_A_ExpFor.Name = "txtSupReq_A_ExpFor"
        Me.txtSupReq_A_ExpFor.Size = New System.Drawing.Size(357, 21)
        Me.txtSupReq_A_ExpFor.TabIndex = 11
        '
        'cboSupReq_A_Payments
        '
        Me.cboSupReq_A_Payments.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cboSupReq_A_Payments.Font = New System.Drawing.Font("Courier New", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cboSupReq_A_Payments.FormattingEnabled = True
        Me.cboSupReq_A_Payments.Location = New System.Drawing.Point(217, 99)
        Me.cboSupReq_A_Payments.Name = "cboSupReq_A_Payments"
        Me.cboSupReq_A_Payments.Size = New System.Drawing.Size(268, 23)
        Me.cboSupReq_A_Payments.TabIndex = 13
        '
        'Label21
        '
        Me.Label21.AutoSize = True
        Me.Label21.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label21.Location = New System.Drawing.Point(357, 51)
        Me.Label21.Name = "Label21"
        Me.Label21.Size = New System.Drawing.Size(27, 15)
        Me.Label21.TabIndex = 8
        Me.Label21.Text = "Per"
        '
        'Label13
        '
        Me.Label13.AutoSize = True
        Me.Label13.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label13.Location = New System.Drawing.Point(329, 211)
        Me.Label13.Name = "Label13"
        Me.Label13.Size = New System.Drawing.Size(27, 15)
        Me.Label13.TabIndex = 27
        Me.Label13.Text = "Per"
        '
        'Label9
        '
        Me.Label9.AutoSize = True
        Me.Label9.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label9.Location = New System.Drawing.Point(367, 157)
        Me.Label9.Name = "Label9"
        Me.Label9.Size = New System.Drawing.Size(27, 15)
        Me.Label9.TabIndex = 19
        Me.Label9.Text = "Per"
        '
        'Label20
        '
        Me.Label20.AutoSize = True
        Me.Label20.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label20.Location = New System.Drawing.Point(357, 22)
        Me.Label20.Name = "Label20"
        Me.Label20.Size = New System.Drawing.Size(27, 15)
        Me.Label20.TabIndex = 3
        Me.Label20.Text = "Per"
        '
        'cboSupReq_A_PriorPayPeriod
        '
        Me.cboSupReq_A_PriorPayPeriod.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cboSupReq_A_PriorPayPeriod.Font = New System.Drawing.Font("Courier New", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cboSupReq_A_PriorPayPeriod.FormattingEnabled = True
        Me.cboSupReq_A_PriorPayPeriod.Location = New System.Drawing.Point(390, 46)
        Me.cboSupReq_A_PriorPayPeriod.Name = "cboSupReq_A_PriorPayPeriod"
        Me.cboSupReq_A_PriorPayPeriod.Size = New System.Drawing.Size(71, 23)
        Me.cboSupReq_A_PriorPayPeriod.TabIndex = 9
        '
        'cboSupReq_C_SelfSupOption
        '
        Me.cboSupReq_C_SelfSupOption.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cboSupReq_C_SelfSupOption.Font = New System.Drawing.Font("Courier New", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cboSupReq_C_SelfSupOption.FormattingEnabled = True
        Me.cboSupReq_C_SelfSupOption.Location = New System.Drawing.Point(362, 208)
        Me.cboSupReq_C_SelfSupOption.Name = "cboSupReq_C_SelfSupOption"
        Me.cboSupReq_C_SelfSupOption.Size = New System.Drawing.Size(71, 23)
        Me.cboSupReq_C_SelfSupOption.TabIndex = 28
        '
        'cboSupReq_B_SupportPayPeriod
        '
        Me.cboSupReq_B_SupportPayPeriod.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cboSupReq_B_SupportPayPeriod.Font = New System.Drawing.Font("Courier New", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cboSupReq_B_SupportPayPeriod.FormattingEnabled = True
        Me.cboSupReq_B_SupportPayPeriod.Location = New System.Drawing.Point(400, 154)
        Me.cboSupReq_B_SupportPayPeriod.Name = "cboSupReq_B_SupportPayPeriod"
        Me.cboSupReq_B_SupportPayPeriod.Size = New System.Drawing.Size(71, 23)
        Me.cboSupReq_B_SupportPayPeriod.TabIndex = 20
        '
        'cboSupReq_A_PresentPayPeriod
        '
        Me.cboSupReq_A_PresentPayPeriod.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cboSupReq_A_PresentPayPeriod.Font = New System.Drawing.Font("Courier New", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cboSupReq_A_PresentPayPeriod.FormattingEnabled = True
        Me.cboSupReq_A_PresentPayPeriod.Location = New System.Drawing.Point(390, 19)
        Me.cboSupReq_A_PresentPayPeriod.Name = "cboSupReq_A_PresentPayPeriod"
        Me.cboSupReq_A_PresentPayPeriod.Size = New System.Drawing.Size(71, 23)
        Me.cboSupReq_A_PresentPayPeriod.TabIndex = 4
        '
        'Label24
        '
        Me.Label24.AutoSize = True
        Me.Label24.Location = New System.Drawing.Point(192, 238)
        Me.Label24.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label24.Name = "Label24"
        Me.Label24.Size = New System.Drawing.Size(219, 15)
        Me.Label24.TabIndex = 32
        Me.Label24.Text = "on which payment should be made is "
        '
        'Label22
        '
        Me.Label22.AutoSize = True
        Me.Label22.Location = New System.Drawing.Point(5, 238)
        Me.Label22.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label22.Name = "Label22"
        Me.Label22.Size = New System.Drawing.Size(107, 15)
        Me.Label22.TabIndex = 30
        Me.Label22.Text = "(d) The day of the "
        '
        'cboSupReq_D_DayOption
        '
        Me.cboSupReq_D_DayOption.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cboSupReq_D_DayOption.Font = New System.Drawing.Font("Courier New", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cboSupReq_D_DayOption.FormattingEnabled = True
        Me.cboSupReq_D_DayOption.Location = New System.Drawing.Point(112, 235)
        Me.cboSupReq_D_DayOption.Name = "cboSupReq_D_DayOption"
        Me.cboSupReq_D_DayOption.Size = New System.Drawing.Size(77, 23)
        Me.cboSupReq_D_DayOption.TabIndex = 31
        '
        'cboSupReq_A_Prior
        '
        Me.cboSupReq_A_Prior.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cboSupReq_A_Prior.Font = New System.Drawing.Font("Courier New", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cboSupReq_A_Prior.FormattingEnabled = True
        Me.cboSupReq_A_Prior.Location = New System.Drawing.Point(163, 46)
        Me.cboSupReq_A_Prior.Name = "cboSupReq_A_Prior"
        Me.cboSupReq_A_Prior.Size = New System.Drawing.Size(105, 23)
        Me.cboSupReq_A_Prior.TabIndex = 6
        '
        'Label11
        '
        Me.Label11.AutoSize = True
        Me.Label11.Location = New System.Drawing.Point(5, 211)
        Me.Label11.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label11.Name = "Label11"
        Me.Label11.Size = New System.Drawing.Size(240, 15)
        Me.Label11.TabIndex = 25
        Me.Label11.Text = "(c) Deponent requests for support of self "
        '
        'cboSupReq_A_Present
        '
        Me.cboSupReq_A_Present.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cboSupReq_A_Present.Font = New System.Drawing.Font("Courier New", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cboSupReq_A_Present.FormattingEnabled = True
        Me.cboSupReq_A_Present.Location = New System.Drawing.Point(163, 19)
        Me.cboSupReq_A_Present.Name = "cboSupReq_A_Present"
        Me.cboSupReq_A_Present.Size = New System.Drawing.Size(105, 23)
        Me.cboSupReq_A_Present.TabIndex = 1
        '
        'Label3
        '
        Me.Label3.AutoSize = True
        Me.Label3.Location = New System.Drawing.Point(5, 157)
        Me.Label3.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(277, 15)
        Me.Label3.TabIndex = 17
        Me.Label3.Text = "(b) Deponent requests for support of each child "
        '
        'Label29
        '
        Me.Label29.AutoSize = True
        Me.Label29.Location = New System.Drawing.Point(24, 49)
        Me.Label29.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label29.Name = "Label29"
        Me.Label29.Size = New System.Drawing.Size(139, 15)
        Me.Label29.TabIndex = 5
        Me.Label29.Text = "and prior to separation "
        '
        'Label28
        '
        Me.Label28.AutoSize = True
        Me.Label28.Location = New System.Drawing.Point(5, 22)
        Me.Label28.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label28.Name = "Label28"
        Me.Label28.Size = New System.Drawing.Size(156, 15)
        Me.Label28.TabIndex = 0
        Me.Label28.Text = "(a) Deponent is at present "
        '
        'Label10
        '
        Me.Label10.AutoSize = True
        Me.Label10.Location = New System.Drawing.Point(165, 185)
        Me.Label10.Name = "Label10"
        Me.Label10.Size = New System.Drawing.Size(114, 15)
        Me.Label10.TabIndex = 22
        Me.Label10.Text = "Total for child(ren) "
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.Location = New System.Drawing.Point(23, 101)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(195, 15)
        Me.Label1.TabIndex = 12
        Me.Label1.Text = "These payments are being made "
        '
        'lblCounty
        '
        Me.lblCounty.AutoSize = True
        Me.lblCounty.Location = New System.Drawing.Point(24, 76)
        Me.lblCounty.Name = "lblCounty"
        Me.lblCounty.Size = New System.Drawing.Size(134, 15)
        Me.lblCounty.TabIndex = 10
        Me.lblCounty.Text = "to cover expenses for "
        '
        'GroupBox1
        '
        Me.GroupBox1.Controls.Add(Me.btnCounselFee_C_EN)
        Me.GroupBox1.Controls.Add(Me.btnCounselFee_B_EN)
        Me.GroupBox1.Controls.Add(Me.btnCounselFee_A_EN)
        Me.GroupBox1.Controls.Add(Me.chkCounselFee_C_HasAgreement)
        Me.GroupBox1.Controls.Add(Me.uneCounselFee_B_PaidAmt)
        Me.GroupBox1.Controls.Add(Me.uneCounselFee_A_Disbursement)
        Me.GroupBox1.Controls.Add(Me.txtCounselFee_B_Desc)
        Me.GroupBox1.Controls.Add(Me.Label15)
        Me.GroupBox1.Controls.Add(Me.Label16)
        Me.GroupBox1.Controls.Add(Me.Label6)
        Me.GroupBox1.Controls.Add(Me.Label2)
        Me.GroupBox1.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.GroupBox1.Location = New System.Drawing.Point(2, 270)
        Me.GroupBox1.Name = "GroupBox1"
        Me.GroupBox1.Size = New System.Drawing.Size(778, 139)
        Me.GroupBox1.TabIndex = 1
        Me.GroupBox1.TabStop = False
        Me.GroupBox1.Text = "COUNSEL FEE REQUIREMENTS"
        '
        'btnCounselFee_C_EN
        '
        Me.btnCounselFee_C_EN.Location = New System.Drawing.Point(613, 111)
        Me.btnCounselFee_C_EN.Name = "btnCounselFee_C_EN"
        Me.btnCounselFee_C_EN.Size = New System.Drawing.Size(20, 21)
        Me.btnCounselFee_C_EN.TabIndex = 10
        Me.btnCounselFee_C_EN.TabStop = False
        Me.btnCounselFee_C_EN.UseVisualStyleBackColor = True
        '
        'btnCounselFee_B_EN
        '
        Me.btnCounselFee_B_EN.Location = New System.Drawing.Point(668, 76)
        Me.btnCounselFee_B_EN.Name = "btnCounselFee_B_EN"
        Me.btnCounselFee_B_EN.Size = New System.Drawing.Size(20, 21)
        Me.btnCounselFee_B_EN.TabIndex = 7
        Me.btnCounselFee_B_EN.TabStop = False
        Me.btnCounselFee_B_EN.UseVisualStyleBackColor = True
        '
        'btnCounselFee_A_EN
        '
        Me.btnCounselFee_A_EN.Location = New System.Drawing.Point(488, 19)
        Me.btnCounselFee_A_EN.Name = "btnCounselFee_A_EN"
        Me.btnCounselFee_A_EN.Size = New System.Drawing.Size(20, 21)
        Me.btnCounselFee_A_EN.TabIndex = 2
        Me.btnCounselFee_A_EN.TabStop = False
        Me.btnCounselFee_A_EN.UseVisualStyleBackColor = True
        '
        'chkCounselFee_C_HasAgreement
        '
        Me.chkCounselFee_C_HasAgreement.AutoSize = True
        Me.chkCounselFee_C_HasAgreement.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.chkCounselFee_C_HasAgreement.Location = New System.Drawing.Point(31, 112)
        Me.chkCounselFee_C_HasAgreement.Name = "chkCounselFee_C_HasAgreement"
        Me.chkCounselFee_C_HasAgreement.Size = New System.Drawing.Size(585, 19)
        Me.chkCounselFee_C_HasAgreement.TabIndex = 9
        Me.chkCounselFee_C_HasAgreement.Text = "There is a retainer agreement or written agreement relating to payment of legal fe" & _
            "es. (attach copy)."
        Me.chkCounselFee_C_HasAgreement.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        Me.chkCounselFee_C_HasAgreement.UseVisualStyleBackColor = True
        '
        'uneCounselFee_B_PaidAmt
        '
        Appearance4.BackColor = System.Drawing.Color.White
        Me.uneCounselFee_B_PaidAmt.Appearance = Appearance4
        Me.uneCounselFee_B_PaidAmt.BackColor = System.Drawing.Color.White
        Me.uneCounselFee_B_PaidAmt.Font = New System.Drawing.Font("Courier New", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.uneCounselFee_B_PaidAmt.FormatString = "#,###,##0;-#,##0"
        Me.uneCounselFee_B_PaidAmt.Location = New System.Drawing.Point(250, 43)
        Me.uneCounselFee_B_PaidAmt.MaskInput = "-n,nnn,nnn"
        Me.uneCounselFee_B_PaidAmt.Name = "uneCounselFee_B_PaidAmt"
        Me.uneCounselFee_B_PaidAmt.Nullable = True
        Me.uneCounselFee_B_PaidAmt.PromptChar = Global.Microsoft.VisualBasic.ChrW(32)
        Me.uneCounselFee_B_PaidAmt.Size = New System.Drawing.Size(79, 23)
        Me.uneCounselFee_B_PaidAmt.SpinButtonAlignment = Infragistics.Win.ButtonAlignment.Right
        Me.uneCounselFee_B_PaidAmt.TabIndex = 4
        Me.uneCounselFee_B_PaidAmt.TabNavigation = Infragistics.Win.UltraWinMaskedEdit.MaskedEditTabNavigation.NextControl
        Me.uneCounselFee_B_PaidAmt.Value = Nothing
        '
        'uneCounselFee_A_Disbursement
        '
        Appearance7.BackColor = System.Drawing.Color.White
        Me.uneCounselFee_A_Disbursement.Appearance = Appearance7
        Me.uneCounselFee_A_Disbursement.BackColor = System.Drawing.Color.White
        Me.uneCounselFee_A_Disbursement.Font = New System.Drawing.Font("Courier New", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.uneCounselFee_A_Disbursement.FormatString = "#,###,##0;-#,##0"
        Me.uneCounselFee_A_Disbursement.Location = New System.Drawing.Point(406, 19)
        Me.uneCounselFee_A_Disbursement.MaskInput = "-n,nnn,nnn"
        Me.uneCounselFee_A_Disbursement.Name = "uneCounselFee_A_Disbursement"
        Me.uneCounselFee_A_Disbursement.Nullable = True
        Me.uneCounselFee_A_Disbursement.PromptChar = Global.Microsoft.VisualBasic.ChrW(32)
        Me.uneCounselFee_A_Disbursement.Size = New System.Drawing.Size(79, 23)
        Me.uneCounselFee_A_Disbursement.SpinButtonAlignment = Infragistics.Win.ButtonAlignment.Right
        Me.uneCounselFee_A_Disbursement.TabIndex = 1
        Me.uneCounselFee_A_Disbursement.TabNavigation = Infragistics.Win.UltraWinMaskedEdit.MaskedEditTabNavigation.NextControl
        Me.uneCounselFee_A_Disbursement.Value = Nothing
        '
        'txtCounselFee_B_Desc
        '
        Me.txtCounselFee_B_Desc.Font = New System.Drawing.Font("Courier New", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtCounselFee_B_Desc.Location = New System.Drawing.Point(8, 70)
        Me.txtCounselFee_B_Desc.Margin = New System.Windows.Forms.Padding(4)
        Me.txtCounselFee_B_Desc.Multiline = True
        Me.txtCounselFee_B_Desc.Name = "txtCounselFee_B_Desc"
        Me.txtCounselFee_B_Desc.ScrollBars = System.Windows.Forms.ScrollBars.Vertical
        Me.txtCounselFee_B_Desc.Size = New System.Drawing.Size(654, 36)
        Me.txtCounselFee_B_Desc.TabIndex = 6
        '
        'Label15
        '
        Me.Label15.AutoSize = True
        Me.Label15.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label15.Location = New System.Drawing.Point(7, 112)
        Me.Label15.Name = "Label15"
        Me.Label15.Size = New System.Drawing.Size(22, 15)
        Me.Label15.TabIndex = 8
        Me.Label15.Text = "(c)"
        '
        'Label16
        '
        Me.Label16.AutoSize = True
        Me.Label16.Location = New System.Drawing.Point(5, 22)
        Me.Label16.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label16.Name = "Label16"
        Me.Label16.Size = New System.Drawing.Size(400, 15)
        Me.Label16.TabIndex = 0
        Me.Label16.Text = "(a) Deponent requests for counsel fee and disbursements the sum of "
        '
        'Label6
        '
        Me.Label6.AutoSize = True
        Me.Label6.Location = New System.Drawing.Point(333, 45)
        Me.Label6.Name = "Label6"
        Me.Label6.Size = New System.Drawing.Size(329, 15)
        Me.Label6.TabIndex = 5
        Me.Label6.Text = "and has agreed with counsel concerning fees as follows:"
        '
        'Label2
        '
        Me.Label2.AutoSize = True
        Me.Label2.Location = New System.Drawing.Point(4, 45)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(241, 15)
        Me.Label2.TabIndex = 3
        Me.Label2.Text = "(b) Deponent has paid counsel the sum of"
        '
        'GroupBox2
        '
        Me.GroupBox2.Controls.Add(Me.uneAccountantFee_B_Amt)
        Me.GroupBox2.Controls.Add(Me.btnAccountantFee_D_EN)
        Me.GroupBox2.Controls.Add(Me.btnAccountantFee_C_EN)
        Me.GroupBox2.Controls.Add(Me.btnAccountantFee_B_EN)
        Me.GroupBox2.Controls.Add(Me.btnAccountantFee_A_EN)
        Me.GroupBox2.Controls.Add(Me.uneAccountantFee_A_Amt)
        Me.GroupBox2.Controls.Add(Me.txtAccountantFee_D_Desc)
        Me.GroupBox2.Controls.Add(Me.Label7)
        Me.GroupBox2.Controls.Add(Me.txtAccountantFee_C_Desc)
        Me.GroupBox2.Controls.Add(Me.Label12)
        Me.GroupBox2.Controls.Add(Me.Label4)
        Me.GroupBox2.Controls.Add(Me.Label5)
        Me.GroupBox2.Controls.Add(Me.Label14)
        Me.GroupBox2.Controls.Add(Me.Label8)
        Me.GroupBox2.Controls.Add(Me.txtAccountantFee_B_Desc)
        Me.GroupBox2.Controls.Add(Me.txtAccountantFee_A_Desc)
        Me.GroupBox2.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.GroupBox2.Location = New System.Drawing.Point(1, 415)
        Me.GroupBox2.Name = "GroupBox2"
        Me.GroupBox2.Size = New System.Drawing.Size(778, 259)
        Me.GroupBox2.TabIndex = 2
        Me.GroupBox2.TabStop = False
        Me.GroupBox2.Text = "ACCOUNTANT AND APPRAISAL FEES REQUIREMENTS"
        '
        'uneAccountantFee_B_Amt
        '
        Appearance5.BackColor = System.Drawing.Color.White
        Me.uneAccountantFee_B_Amt.Appearance = Appearance5
        Me.uneAccountantFee_B_Amt.BackColor = System.Drawing.Color.White
        Me.uneAccountantFee_B_Amt.Font = New System.Drawing.Font("Courier New", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.uneAccountantFee_B_Amt.FormatString = "#,###,##0;-#,##0"
        Me.uneAccountantFee_B_Amt.Location = New System.Drawing.Point(418, 69)
        Me.uneAccountantFee_B_Amt.MaskInput = "-n,nnn,nnn"
        Me.uneAccountantFee_B_Amt.Name = "uneAccountantFee_B_Amt"
        Me.uneAccountantFee_B_Amt.Nullable = True
        Me.uneAccountantFee_B_Amt.PromptChar = Global.Microsoft.VisualBasic.ChrW(32)
        Me.uneAccountantFee_B_Amt.Size = New System.Drawing.Size(79, 23)
        Me.uneAccountantFee_B_Amt.SpinButtonAlignment = Infragistics.Win.ButtonAlignment.Right
        Me.uneAccountantFee_B_Amt.TabIndex = 6
        Me.uneAccountantFee_B_Amt.TabNavigation = Infragistics.Win.UltraWinMaskedEdit.MaskedEditTabNavigation.NextControl
        Me.uneAccountantFee_B_Amt.Value = Nothing
        '
        'btnAccountantFee_D_EN
        '
        Me.btnAccountantFee_D_EN.Location = New System.Drawing.Point(458, 189)
        Me.btnAccountantFee_D_EN.Name = "btnAccountantFee_D_EN"
        Me.btnAccountantFee_D_EN.Size = New System.Drawing.Size(20, 21)
        Me.btnAccountantFee_D_EN.TabIndex = 14
        Me.btnAccountantFee_D_EN.TabStop = False
        Me.btnAccountantFee_D_EN.UseVisualStyleBackColor = True
        '
        'btnAccountantFee_C_EN
        '
        Me.btnAccountantFee_C_EN.Location = New System.Drawing.Point(458, 121)
        Me.btnAccountantFee_C_EN.Name = "btnAccountantFee_C_EN"
        Me.btnAccountantFee_C_EN.Size = New System.Drawing.Size(20, 21)
        Me.btnAccountantFee_C_EN.TabIndex = 11
        Me.btnAccountantFee_C_EN.TabStop = False
        Me.btnAccountantFee_C_EN.UseVisualStyleBackColor = True
        '
        'btnAccountantFee_B_EN
        '
        Me.btnAccountantFee_B_EN.Location = New System.Drawing.Point(501, 68)
        Me.btnAccountantFee_B_EN.Name = "btnAccountantFee_B_EN"
        Me.btnAccountantFee_B_EN.Size = New System.Drawing.Size(20, 21)
        Me.btnAccountantFee_B_EN.TabIndex = 7
        Me.btnAccountantFee_B_EN.TabStop = False
        Me.btnAccountantFee_B_EN.UseVisualStyleBackColor = True
        '
        'btnAccountantFee_A_EN
        '
        Me.btnAccountantFee_A_EN.Location = New System.Drawing.Point(524, 19)
        Me.btnAccountantFee_A_EN.Name = "btnAccountantFee_A_EN"
        Me.btnAccountantFee_A_EN.Size = New System.Drawing.Size(20, 21)
        Me.btnAccountantFee_A_EN.TabIndex = 2
        Me.btnAccountantFee_A_EN.TabStop = False
        Me.btnAccountantFee_A_EN.UseVisualStyleBackColor = True
        '
        'uneAccountantFee_A_Amt
        '
        Appearance6.BackColor = System.Drawing.Color.White
        Me.uneAccountantFee_A_Amt.Appearance = Appearance6
        Me.uneAccountantFee_A_Amt.BackColor = System.Drawing.Color.White
        Me.uneAccountantFee_A_Amt.Font = New System.Drawing.Font("Courier New", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.uneAccountantFee_A_Amt.FormatString = "#,###,##0;-#,##0"
        Me.uneAccountantFee_A_Amt.Location = New System.Drawing.Point(442, 19)
        Me.uneAccountantFee_A_Amt.MaskInput = "-n,nnn,nnn"
        Me.uneAccountantFee_A_Amt.Name = "uneAccountantFee_A_Amt"
        Me.uneAccountantFee_A_Amt.Nullable = True
        Me.uneAccountantFee_A_Amt.PromptChar = Global.Microsoft.VisualBasic.ChrW(32)
        Me.uneAccountantFee_A_Amt.Size = New System.Drawing.Size(79, 23)
        Me.uneAccountantFee_A_Amt.SpinButtonAlignment = Infragistics.Win.ButtonAlignment.Right
        Me.uneAccountantFee_A_Amt.TabIndex = 1
        Me.uneAccountantFee_A_Amt.TabNavigation = Infragistics.Win.UltraWinMaskedEdit.MaskedEditTabNavigation.NextControl
        Me.uneAccountantFee_A_Amt.Value = Nothing
        '
        'txtAccountantFee_D_Desc
        '
        Me.txtAccountantFee_D_Desc.Font = New System.Drawing.Font("Courier New", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtAccountantFee_D_Desc.Location = New System.Drawing.Point(7, 217)
        Me.txtAccountantFee_D_Desc.Margin = New System.Windows.Forms.Padding(4)
        Me.txtAccountantFee_D_Desc.Multiline = True
        Me.txtAccountantFee_D_Desc.Name = "txtAccountantFee_D_Desc"
        Me.txtAccountantFee_D_Desc.ScrollBars = System.Windows.Forms.ScrollBars.Vertical
        Me.txtAccountantFee_D_Desc.Size = New System.Drawing.Size(654, 36)
        Me.txtAccountantFee_D_Desc.TabIndex = 15
        '
        'Label7
        '
        Me.Label7.AutoSize = True
        Me.Label7.Location = New System.Drawing.Point(23, 97)
        Me.Label7.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label7.Name = "Label7"
        Me.Label7.Size = New System.Drawing.Size(225, 15)
        Me.Label7.TabIndex = 8
        Me.Label7.Text = "Basis for fee, e.g., hourly rate, flat rate "
        '
        'txtAccountantFee_C_Desc
        '
        Me.txtAccountantFee_C_Desc.Font = New System.Drawing.Font("Courier New", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtAccountantFee_C_Desc.Location = New System.Drawing.Point(7, 149)
        Me.txtAccountantFee_C_Desc.Margin = New System.Windows.Forms.Padding(4)
        Me.txtAccountantFee_C_Desc.Multiline = True
        Me.txtAccountantFee_C_Desc.Name = "txtAccountantFee_C_Desc"
        Me.txtAccountantFee_C_Desc.ScrollBars = System.Windows.Forms.ScrollBars.Vertical
        Me.txtAccountantFee_C_Desc.Size = New System.Drawing.Size(654, 36)
        Me.txtAccountantFee_C_Desc.TabIndex = 12
        '
        'Label12
        '
        Me.Label12.AutoSize = True
        Me.Label12.Location = New System.Drawing.Point(22, 46)
        Me.Label12.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label12.Name = "Label12"
        Me.Label12.Size = New System.Drawing.Size(225, 15)
        Me.Label12.TabIndex = 3
        Me.Label12.Text = "Basis for fee, e.g., hourly rate, flat rate "
        '
        'Label4
        '
        Me.Label4.AutoSize = True
        Me.Label4.Location = New System.Drawing.Point(4, 192)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(439, 15)
        Me.Label4.TabIndex = 13
        Me.Label4.Text = "(d) Deponent requires the services of an appraiser for the following reasons:"
        '
        'Label5
        '
        Me.Label5.AutoSize = True
        Me.Label5.Location = New System.Drawing.Point(5, 22)
        Me.Label5.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label5.Name = "Label5"
        Me.Label5.Size = New System.Drawing.Size(436, 15)
        Me.Label5.TabIndex = 0
        Me.Label5.Text = "(a) Deponent requests for accountants' fees and disbursements the sum of "
        '
        'Label14
        '
        Me.Label14.AutoSize = True
        Me.Label14.Location = New System.Drawing.Point(4, 124)
        Me.Label14.Name = "Label14"
        Me.Label14.Size = New System.Drawing.Size(448, 15)
        Me.Label14.TabIndex = 10
        Me.Label14.Text = "(c) Deponent requires the services of an accountant for the following reasons:"
        '
        'Label8
        '
        Me.Label8.AutoSize = True
        Me.Label8.Location = New System.Drawing.Point(4, 72)
        Me.Label8.Name = "Label8"
        Me.Label8.Size = New System.Drawing.Size(415, 15)
        Me.Label8.TabIndex = 6
        Me.Label8.Text = "(b) Deponent requests for appraisal fees and disbursements the sum of "
        '
        'txtAccountantFee_B_Desc
        '
        Me.txtAccountantFee_B_Desc.Font = New System.Drawing.Font("Courier New", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtAccountantFee_B_Desc.Location = New System.Drawing.Point(249, 96)
        Me.txtAccountantFee_B_Desc.Margin = New System.Windows.Forms.Padding(4)
        Me.txtAccountantFee_B_Desc.Name = "txtAccountantFee_B_Desc"
        Me.txtAccountantFee_B_Desc.Size = New System.Drawing.Size(449, 21)
        Me.txtAccountantFee_B_Desc.TabIndex = 9
        '
        'txtAccountantFee_A_Desc
        '
        Me.txtAccountantFee_A_Desc.Font = New System.Drawing.Font("Courier New", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtAccountantFee_A_Desc.Location = New System.Drawing.Point(248, 45)
        Me.txtAccountantFee_A_Desc.Margin = New System.Windows.Forms.Padding(4)
        Me.txtAccountantFee_A_Desc.Name = "txtAccountantFee_A_Desc"
        Me.txtAccountantFee_A_Desc.Size = New System.Drawing.Size(449, 21)
        Me.txtAccountantFee_A_Desc.TabIndex = 4
        '
        'Label17
        '
        Me.Label17.AutoSize = True
        Me.Label17.Location = New System.Drawing.Point(-1, 679)
        Me.Label17.Name = "Label17"
        Me.Label17.Size = New System.Drawing.Size(591, 15)
        Me.Label17.TabIndex = 3
        Me.Label17.Text = "Other data concerning the financial circumstances of the parties that should be b" & _
            "rought to the attention"
        '
        'txtOtherData
        '
        Me.txtOtherData.Font = New System.Drawing.Font("Courier New", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtOtherData.Location = New System.Drawing.Point(2, 704)
        Me.txtOtherData.Margin = New System.Windows.Forms.Padding(4)
        Me.txtOtherData.Multiline = True
        Me.txtOtherData.Name = "txtOtherData"
        Me.txtOtherData.ScrollBars = System.Windows.Forms.ScrollBars.Vertical
        Me.txtOtherData.Size = New System.Drawing.Size(654, 64)
        Me.txtOtherData.TabIndex = 4
        '
        'GroupBox3
        '
        Me.GroupBox3.Controls.Add(Me.dtpAttorneySignDate)
        Me.GroupBox3.Controls.Add(Me.dtpDeponentSignDate)
        Me.GroupBox3.Controls.Add(Me.uneNumOfAttachedPages)
        Me.GroupBox3.Controls.Add(Me.Label19)
        Me.GroupBox3.Controls.Add(Me.Label26)
        Me.GroupBox3.Controls.Add(Me.Label25)
        Me.GroupBox3.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.GroupBox3.Location = New System.Drawing.Point(1, 772)
        Me.GroupBox3.Name = "GroupBox3"
        Me.GroupBox3.Size = New System.Drawing.Size(778, 105)
        Me.GroupBox3.TabIndex = 5
        Me.GroupBox3.TabStop = False
        Me.GroupBox3.Text = "Signature Section"
        '
        'dtpAttorneySignDate
        '
        Me.dtpAttorneySignDate.Font = New System.Drawing.Font("Courier New", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.dtpAttorneySignDate.Format = System.Windows.Forms.DateTimePickerFormat.[Short]
        Me.dtpAttorneySignDate.Location = New System.Drawing.Point(188, 74)
        Me.dtpAttorneySignDate.Name = "dtpAttorneySignDate"
        Me.dtpAttorneySignDate.ShowCheckBox = True
        Me.dtpAttorneySignDate.Size = New System.Drawing.Size(113, 21)
        Me.dtpAttorneySignDate.TabIndex = 5
        '
        'dtpDeponentSignDate
        '
        Me.dtpDeponentSignDate.Font = New System.Drawing.Font("Courier New", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.dtpDeponentSignDate.Format = System.Windows.Forms.DateTimePickerFormat.[Short]
        Me.dtpDeponentSignDate.Location = New System.Drawing.Point(188, 47)
        Me.dtpDeponentSignDate.Name = "dtpDeponentSignDate"
        Me.dtpDeponentSignDate.ShowCheckBox = True
        Me.dtpDeponentSignDate.Size = New System.Drawing.Size(113, 21)
        Me.dtpDeponentSignDate.TabIndex = 3
        '
        'uneNumOfAttachedPages
        '
        Appearance11.BackColor = System.Drawing.Color.White
        Me.uneNumOfAttachedPages.Appearance = Appearance11
        Me.uneNumOfAttachedPages.BackColor = System.Drawing.Color.White
        Me.uneNumOfAttachedPages.Font = New System.Drawing.Font("Courier New", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.uneNumOfAttachedPages.FormatString = "#,###,##0;-#,##0"
        Me.uneNumOfAttachedPages.Location = New System.Drawing.Point(188, 18)
        Me.uneNumOfAttachedPages.MaskInput = "-n,nnn,nnn"
        Me.uneNumOfAttachedPages.Name = "uneNumOfAttachedPages"
        Me.uneNumOfAttachedPages.Nullable = True
        Me.uneNumOfAttachedPages.PromptChar = Global.Microsoft.VisualBasic.ChrW(32)
        Me.uneNumOfAttachedPages.Size = New System.Drawing.Size(79, 23)
        Me.uneNumOfAttachedPages.SpinButtonAlignment = Infragistics.Win.ButtonAlignment.Right
        Me.uneNumOfAttachedPages.TabIndex = 1
        Me.uneNumOfAttachedPages.TabNavigation = Infragistics.Win.UltraWinMaskedEdit.MaskedEditTabNavigation.NextControl
        Me.uneNumOfAttachedPages.Value = Nothing
        '
        'Label19
        '
        Me.Label19.AutoSize = True
        Me.Label19.Location = New System.Drawing.Point(5, 20)
        Me.Label19.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label19.Name = "Label19"
        Me.Label19.Size = New System.Drawing.Size(176, 15)
        Me.Label19.TabIndex = 0
        Me.Label19.Text = "1. Number of attached pages: "
        '
        'Label26
        '
        Me.Label26.AutoSize = True
        Me.Label26.Location = New System.Drawing.Point(5, 74)
        Me.Label26.Name = "Label26"
        Me.Label26.Size = New System.Drawing.Size(143, 15)
        Me.Label26.TabIndex = 4
        Me.Label26.Text = "3. Date attorney signed: "
        '
        'Label25
        '
        Me.Label25.AutoSize = True
        Me.Label25.Location = New System.Drawing.Point(4, 47)
        Me.Label25.Name = "Label25"
        Me.Label25.Size = New System.Drawing.Size(149, 15)
        Me.Label25.TabIndex = 2
        Me.Label25.Text = "2. Date deponent signed: "
        '
        'Label48
        '
        Me.Label48.AutoSize = True
        Me.Label48.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label48.Location = New System.Drawing.Point(-1, 880)
        Me.Label48.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label48.Name = "Label48"
        Me.Label48.Size = New System.Drawing.Size(424, 15)
        Me.Label48.TabIndex = 29
        Me.Label48.Text = "Notes (for internal use only – will not be printed with net worth statement):"
        '
        'txtNotes
        '
        Me.txtNotes.Font = New System.Drawing.Font("Courier New", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtNotes.Location = New System.Drawing.Point(1, 898)
        Me.txtNotes.Multiline = True
        Me.txtNotes.Name = "txtNotes"
        Me.txtNotes.ScrollBars = System.Windows.Forms.ScrollBars.Vertical
        Me.txtNotes.Size = New System.Drawing.Size(779, 60)
        Me.txtNotes.TabIndex = 7
        '
        'ucStatements
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(96.0!, 96.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Dpi
        Me.AutoScroll = True
        Me.BackColor = System.Drawing.Color.Transparent
        Me.Controls.Add(Me.Label48)
        Me.Controls.Add(Me.txtNotes)
        Me.Controls.Add(Me.GroupBox3)
        Me.Controls.Add(Me.GroupBox2)
        Me.Controls.Add(Me.GroupBox1)
        Me.Controls.Add(Me.grpBasicInfo)
        Me.Controls.Add(Me.txtOtherData)
        Me.Controls.Add(Me.Label17)
        Me.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Name = "ucStatements"
        Me.Size = New System.Drawing.Size(780, 965)
        Me.grpBasicInfo.ResumeLayout(False)
        Me.grpBasicInfo.PerformLayout()
        CType(Me.uneSupReq_A_Prior, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.uneSupReq_B_TotalForChildren, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.uneSupReq_A_Arrears, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.uneSupReq_C_SelfSupAmt, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.uneSupReq_B_Support, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.uneSupReq_A_Present, System.ComponentModel.ISupportInitialize).EndInit()
        Me.GroupBox1.ResumeLayout(False)
        Me.GroupBox1.PerformLayout()
        CType(Me.uneCounselFee_B_PaidAmt, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.uneCounselFee_A_Disbursement, System.ComponentModel.ISupportInitialize).EndInit()
        Me.GroupBox2.ResumeLayout(False)
        Me.GroupBox2.PerformLayout()
        CType(Me.uneAccountantFee_B_Amt, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.uneAccountantFee_A_Amt, System.ComponentModel.ISupportInitialize).EndInit()
        Me.GroupBox3.ResumeLayout(False)
        Me.GroupBox3.PerformLayout()
        CType(Me.uneNumOfAttachedPages, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents grpBasicInfo As System.Windows.Forms.GroupBox
    Friend WithEvents txtSupReq_A_ExpFor As System.Windows.Forms.TextBox
    Friend WithEvents cboSupReq_A_Payments As System.Windows.Forms.ComboBox
    Friend WithEvents Label20 As System.Windows.Forms.Label
    Friend WithEvents cboSupReq_A_Present As System.Windows.Forms.ComboBox
    Friend WithEvents Label29 As System.Windows.Forms.Label
    Friend WithEvents Label28 As System.Windows.Forms.Label
    Friend WithEvents lblCounty As System.Windows.Forms.Label
    Friend WithEvents btnSupReq_A_Arrears_EN As System.Windows.Forms.Button
    Friend WithEvents chkSupReq_A_arrears As System.Windows.Forms.CheckBox
    Friend WithEvents cboSupReq_A_PresentPayPeriod As System.Windows.Forms.ComboBox
    Private WithEvents uneSupReq_A_Prior As Infragistics.Win.UltraWinEditors.UltraNumericEditor
    Private WithEvents uneSupReq_A_Present As Infragistics.Win.UltraWinEditors.UltraNumericEditor
    Friend WithEvents Label21 As System.Windows.Forms.Label
    Friend WithEvents cboSupReq_A_PriorPayPeriod As System.Windows.Forms.ComboBox
    Friend WithEvents cboSupReq_A_Prior As System.Windows.Forms.ComboBox
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Private WithEvents uneSupReq_A_Arrears As Infragistics.Win.UltraWinEditors.UltraNumericEditor
    Friend WithEvents btnSupReq_B_Support_EN As System.Windows.Forms.Button
    Friend WithEvents btnSupReq_C_SelfSup_EN As System.Windows.Forms.Button
    Friend WithEvents btnSupReq_B_TotalForChildren_EN As System.Windows.Forms.Button
    Private WithEvents uneSupReq_B_TotalForChildren As Infragistics.Win.UltraWinEditors.UltraNumericEditor
    Private WithEvents uneSupReq_C_SelfSupAmt As Infragistics.Win.UltraWinEditors.UltraNumericEditor
    Private WithEvents uneSupReq_B_Support As Infragistics.Win.UltraWinEditors.UltraNumericEditor
    Friend WithEvents Label13 As System.Windows.Forms.Label
    Friend WithEvents Label9 As System.Windows.Forms.Label
    Friend WithEvents cboSupReq_C_SelfSupOption As System.Windows.Forms.ComboBox
    Friend WithEvents cboSupReq_B_SupportPayPeriod As System.Windows.Forms.ComboBox
    Friend WithEvents Label11 As System.Windows.Forms.Label
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents Label10 As System.Windows.Forms.Label
    Friend WithEvents btnSupReq_D_Day_EN As System.Windows.Forms.Button
    Friend WithEvents txtSupReq_D_Desc As System.Windows.Forms.TextBox
    Friend WithEvents Label24 As System.Windows.Forms.Label
    Friend WithEvents Label22 As System.Windows.Forms.Label
    Friend WithEvents cboSupReq_D_DayOption As System.Windows.Forms.ComboBox
    Friend WithEvents GroupBox1 As System.Windows.Forms.GroupBox
    Friend WithEvents btnCounselFee_A_EN As System.Windows.Forms.Button
    Private WithEvents uneCounselFee_B_PaidAmt As Infragistics.Win.UltraWinEditors.UltraNumericEditor
    Private WithEvents uneCounselFee_A_Disbursement As Infragistics.Win.UltraWinEditors.UltraNumericEditor
    Friend WithEvents Label16 As System.Windows.Forms.Label
    Friend WithEvents Label6 As System.Windows.Forms.Label
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents btnCounselFee_C_EN As System.Windows.Forms.Button
    Friend WithEvents btnCounselFee_B_EN As System.Windows.Forms.Button
    Friend WithEvents chkCounselFee_C_HasAgreement As System.Windows.Forms.CheckBox
    Friend WithEvents txtCounselFee_B_Desc As System.Windows.Forms.TextBox
    Friend WithEvents Label15 As System.Windows.Forms.Label
    Friend WithEvents GroupBox2 As System.Windows.Forms.GroupBox
    Friend WithEvents btnAccountantFee_B_EN As System.Windows.Forms.Button
    Friend WithEvents btnAccountantFee_A_EN As System.Windows.Forms.Button
    Private WithEvents uneAccountantFee_A_Amt As Infragistics.Win.UltraWinEditors.UltraNumericEditor
    Friend WithEvents Label5 As System.Windows.Forms.Label
    Friend WithEvents Label8 As System.Windows.Forms.Label
    Private WithEvents uneAccountantFee_B_Amt As Infragistics.Win.UltraWinEditors.UltraNumericEditor
    Friend WithEvents btnAccountantFee_D_EN As System.Windows.Forms.Button
    Friend WithEvents btnAccountantFee_C_EN As System.Windows.Forms.Button
    Friend WithEvents txtAccountantFee_D_Desc As System.Windows.Forms.TextBox
    Friend WithEvents Label7 As System.Windows.Forms.Label
    Friend WithEvents txtAccountantFee_C_Desc As System.Windows.Forms.TextBox
    Friend WithEvents Label12 As System.Windows.Forms.Label
    Friend WithEvents Label4 As System.Windows.Forms.Label
    Friend WithEvents Label14 As System.Windows.Forms.Label
    Friend WithEvents txtAccountantFee_B_Desc As System.Windows.Forms.TextBox
    Friend WithEvents txtAccountantFee_A_Desc As System.Windows.Forms.TextBox
    Friend WithEvents Label17 As System.Windows.Forms.Label
    Friend WithEvents txtOtherData As System.Windows.Forms.TextBox
    Friend WithEvents GroupBox3 As System.Windows.Forms.GroupBox
    Private WithEvents uneNumOfAttachedPages As Infragistics.Win.UltraWinEditors.UltraNumericEditor
    Friend WithEvents Label19 As System.Windows.Forms.Label
    Friend WithEvents Label26 As System.Windows.Forms.Label
    Friend WithEvents Label25 As System.Windows.Forms.Label
    Friend WithEvents dtpAttorneySignDate As System.Windows.Forms.DateTimePicker
    Friend WithEvents dtpDeponentSignDate As System.Windows.Forms.DateTimePicker
    Friend WithEvents Label48 As System.Windows.Forms.Label
    Friend WithEvents txtNotes As System.Windows.Forms.TextBox

End Class
End Namespace
