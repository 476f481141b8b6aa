Namespace Controls
<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class ucSpousalTempMaintenanceCalc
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
        Dim Appearance18 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim Appearance19 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim Appearance12 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim Appearance3 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim Appearance4 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim Appearance13 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim Appearance10 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim Appearance17 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim Appearance7 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim Appearance1 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim Appearance11 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim Appearance8 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim Appearance16 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim Appearance2 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim Appearance14 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim Appearance5 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Me.unePayorIncome = New Infragistics.Win.UltraWinEditors.UltraNumericEditor()
        Me.Label3 = New System.Windows.Forms.Label()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.Label4 = New System.Windows.Forms.Label()
        Me.Label5 = New System.Windows.Forms.Label()
        Me.uneReceiverIncome = New Infragistics.Win.UltraWinEditors.UltraNumericEditor()
        Me.Label6 = New System.Windows.Forms.Label()
        Me.uneL4Amt = New Infragistics.Win.UltraWinEditors.UltraNumericEditor()
        Me.Label7 = New System.Windows.Forms.Label()
        Me.uneL3Amt = New Infragistics.Win.UltraWinEditors.UltraNumericEditor()
        Me.Label8 = New System.Windows.Forms.Label()
        Me.uneL5Amt = New Infragistics.Win.UltraWinEditors.UltraNumericEditor()
        Me.Label9 = New System.Windows.Forms.Label()
        Me.uneL8Amt = New Infragistics.Win.UltraWinEditors.UltraNumericEditor()
        Me.Label10 = New System.Windows.Forms.Label()
        Me.uneL7Amt = New Infragistics.Win.UltraWinEditors.UltraNumericEditor()
        Me.Label11 = New System.Windows.Forms.Label()
        Me.uneTotalIncome = New Infragistics.Win.UltraWinEditors.UltraNumericEditor()
        Me.Label13 = New System.Windows.Forms.Label()
        Me.uneCalcGuideAmtLine9 = New Infragistics.Win.UltraWinEditors.UltraNumericEditor()
        Me.Label12 = New System.Windows.Forms.Label()
        Me.uneCalcGuideAmtLine11 = New Infragistics.Win.UltraWinEditors.UltraNumericEditor()
        Me.unePayorIncomeLine10 = New Infragistics.Win.UltraWinEditors.UltraNumericEditor()
        Me.Label16 = New System.Windows.Forms.Label()
        Me.Label14 = New System.Windows.Forms.Label()
        Me.Label17 = New System.Windows.Forms.Label()
        Me.uneL12Amt = New Infragistics.Win.UltraWinEditors.UltraNumericEditor()
        Me.lblLowIncomeMsg = New System.Windows.Forms.Label()
        Me.Label19 = New System.Windows.Forms.Label()
        Me.uneLMaxAward = New Infragistics.Win.UltraWinEditors.UltraNumericEditor()
        Me.Label20 = New System.Windows.Forms.Label()
        Me.Label21 = New System.Windows.Forms.Label()
        Me.unePayorIncomeLine13 = New Infragistics.Win.UltraWinEditors.UltraNumericEditor()
        Me.Label22 = New System.Windows.Forms.Label()
        Me.lblSelfSupportReserveAmt = New System.Windows.Forms.Label()
        Me.Label24 = New System.Windows.Forms.Label()
        Me.uneTempMaintSuppAmt = New Infragistics.Win.UltraWinEditors.UltraNumericEditor()
        Me.GroupBox1 = New System.Windows.Forms.GroupBox()
        Me.txtTempPayor = New System.Windows.Forms.TextBox()
        Me.GroupBox2 = New System.Windows.Forms.GroupBox()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.Label15 = New System.Windows.Forms.Label()
        Me.GroupBox3 = New System.Windows.Forms.GroupBox()
        Me.Label18 = New System.Windows.Forms.Label()
        Me.uneAgreedAmt = New Infragistics.Win.UltraWinEditors.UltraNumericEditor()
        Me.chkAgreement = New System.Windows.Forms.CheckBox()
        Me.lblNotes = New System.Windows.Forms.Label()
        Me.txtNotes = New System.Windows.Forms.TextBox()
        CType(Me.unePayorIncome, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.uneReceiverIncome, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.uneL4Amt, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.uneL3Amt, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.uneL5Amt, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.uneL8Amt, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.uneL7Amt, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.uneTotalIncome, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.uneCalcGuideAmtLine9, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.uneCalcGuideAmtLine11, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.unePayorIncomeLine10, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.uneL12Amt, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.uneLMaxAward, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.unePayorIncomeLine13, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.uneTempMaintSuppAmt, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.GroupBox1.SuspendLayout()
        Me.GroupBox2.SuspendLayout()
        Me.GroupBox3.SuspendLayout()
        CType(Me.uneAgreedAmt, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'unePayorIncome
        '
        Appearance18.BackColor = System.Drawing.Color.Red
        Appearance18.BackColorDisabled = System.Drawing.Color.Red
        Appearance18.FontData.BoldAsString = "False"
        Appearance18.FontData.Name = "Courier New"
        Appearance18.ForeColorDisabled = System.Drawing.Color.White
        Me.unePayorIncome.Appearance = Appearance18
        Me.unePayorIncome.BackColor = System.Drawing.Color.Red
        Me.unePayorIncome.Enabled = False
        Me.unePayorIncome.Font = New System.Drawing.Font("Courier New", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.unePayorIncome.FormatString = "#,##0;-#,##0"
        Me.unePayorIncome.Location = New System.Drawing.Point(358, 46)
        Me.unePayorIncome.MaskInput = "-nnn,nnn,nnn"
        Me.unePayorIncome.Name = "unePayorIncome"
        Me.unePayorIncome.Nullable = True
        Me.unePayorIncome.PromptChar = Global.Microsoft.VisualBasic.ChrW(32)
        Me.unePayorIncome.Size = New System.Drawing.Size(80, 23)
        Me.unePayorIncome.SpinButtonAlignment = Infragistics.Win.ButtonAlignment.Left
        Me.unePayorIncome.TabIndex = 85
        Me.unePayorIncome.TabNavigation = Infragistics.Win.UltraWinMaskedEdit.MaskedEditTabNavigation.NextControl
        Me.unePayorIncome.TabStop = False
        Me.unePayorIncome.Value = Nothing
        '
        'Label3
        '
        Me.Label3.AutoSize = True
        Me.Label3.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Bold)
        Me.Label3.Location = New System.Drawing.Point(5, 22)
        Me.Label3.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(181, 15)
        Me.Label3.TabIndex = 83
        Me.Label3.Text = "Temporary Maintenance Payor"
        '
        'Label1
        '
        Me.Label1.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Label1.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Bold)
        Me.Label1.Location = New System.Drawing.Point(4, 20)
        Me.Label1.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(664, 35)
        Me.Label1.TabIndex = 86
        Me.Label1.Text = "Calculation of Guideline Amount of temporary maintenance up to and including $500" & _
            ",000, and Adjustment for Low income, if Any"
        '
        'Label4
        '
        Me.Label4.AutoSize = True
        Me.Label4.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Bold)
        Me.Label4.Location = New System.Drawing.Point(5, 50)
        Me.Label4.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(269, 15)
        Me.Label4.TabIndex = 88
        Me.Label4.Text = "Step A: 1. Payor’s Income (limited to $500,000)"
        '
        'Label5
        '
        Me.Label5.AutoSize = True
        Me.Label5.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Bold)
        Me.Label5.Location = New System.Drawing.Point(49, 79)
        Me.Label5.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label5.Name = "Label5"
        Me.Label5.Size = New System.Drawing.Size(228, 15)
        Me.Label5.TabIndex = 90
        Me.Label5.Text = "2. Payee’s Income (limited to $500,000)"
        '
        'uneReceiverIncome
        '
        Appearance19.BackColor = System.Drawing.Color.Red
        Appearance19.BackColorDisabled = System.Drawing.Color.Red
        Appearance19.FontData.BoldAsString = "False"
        Appearance19.FontData.Name = "Courier New"
        Appearance19.ForeColorDisabled = System.Drawing.Color.White
        Me.uneReceiverIncome.Appearance = Appearance19
        Me.uneReceiverIncome.BackColor = System.Drawing.Color.Red
        Me.uneReceiverIncome.Enabled = False
        Me.uneReceiverIncome.Font = New System.Drawing.Font("Courier New", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.uneReceiverIncome.FormatString = "#,##0;-#,##0"
        Me.uneReceiverIncome.Location = New System.Drawing.Point(358, 75)
        Me.uneReceiverIncome.MaskInput = "-nnn,nnn,nnn"
        Me.uneReceiverIncome.Name = "uneReceiverIncome"
        Me.uneReceiverIncome.Nullable = True
        Me.uneReceiverIncome.PromptChar = Global.Microsoft.VisualBasic.ChrW(32)
        Me.uneReceiverIncome.Size = New System.Drawing.Size(80, 23)
        Me.uneReceiverIncome.SpinButtonAlignment = Infragistics.Win.ButtonAlignment.Left
        Me.uneReceiverIncome.TabIndex = 89
        Me.uneReceiverIncome.TabNavigation = Infragistics.Win.UltraWinMaskedEdit.MaskedEditTabNavigation.NextControl
        Me.uneReceiverIncome.TabStop = False
        Me.uneReceiverIncome.Value = Nothing
        '
        'Label6
        '
        Me.Label6.AutoSize = True
        Me.Label6.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Bold)
        Me.Label6.Location = New System.Drawing.Point(49, 137)
        Me.Label6.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label6.Name = "Label6"
        Me.Label6.Size = New System.Drawing.Size(243, 15)
        Me.Label6.TabIndex = 94
        Me.Label6.Text = "4. Multiply Line 2 (Payee’s Income) by 20%"
        '
        'uneL4Amt
        '
        Appearance12.BackColor = System.Drawing.Color.Red
        Appearance12.BackColorDisabled = System.Drawing.Color.Red
        Appearance12.FontData.BoldAsString = "False"
        Appearance12.FontData.Name = "Courier New"
        Appearance12.ForeColorDisabled = System.Drawing.Color.White
        Me.uneL4Amt.Appearance = Appearance12
        Me.uneL4Amt.BackColor = System.Drawing.Color.Red
        Me.uneL4Amt.Enabled = False
        Me.uneL4Amt.Font = New System.Drawing.Font("Courier New", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.uneL4Amt.FormatString = "#,##0;-#,##0"
        Me.uneL4Amt.Location = New System.Drawing.Point(358, 133)
        Me.uneL4Amt.MaskInput = "-nnn,nnn,nnn"
        Me.uneL4Amt.Name = "uneL4Amt"
        Me.uneL4Amt.Nullable = True
        Me.uneL4Amt.PromptChar = Global.Microsoft.VisualBasic.ChrW(32)
        Me.uneL4Amt.Size = New System.Drawing.Size(80, 23)
        Me.uneL4Amt.SpinButtonAlignment = Infragistics.Win.ButtonAlignment.Left
        Me.uneL4Amt.TabIndex = 93
        Me.uneL4Amt.TabNavigation = Infragistics.Win.UltraWinMaskedEdit.MaskedEditTabNavigation.NextControl
        Me.uneL4Amt.TabStop = False
        Me.uneL4Amt.Value = Nothing
        '
        'Label7
        '
        Me.Label7.AutoSize = True
        Me.Label7.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Bold)
        Me.Label7.Location = New System.Drawing.Point(5, 108)
        Me.Label7.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label7.Name = "Label7"
        Me.Label7.Size = New System.Drawing.Size(284, 15)
        Me.Label7.TabIndex = 92
        Me.Label7.Text = "Step B: 3. Multiply Line 1 (Payor’s Income) by 30%"
        '
        'uneL3Amt
        '
        Appearance3.BackColor = System.Drawing.Color.Red
        Appearance3.BackColorDisabled = System.Drawing.Color.Red
        Appearance3.FontData.BoldAsString = "False"
        Appearance3.FontData.Name = "Courier New"
        Appearance3.ForeColorDisabled = System.Drawing.Color.White
        Me.uneL3Amt.Appearance = Appearance3
        Me.uneL3Amt.BackColor = System.Drawing.Color.Red
        Me.uneL3Amt.Enabled = False
        Me.uneL3Amt.Font = New System.Drawing.Font("Courier New", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.uneL3Amt.FormatString = "#,##0;-#,##0"
        Me.uneL3Amt.Location = New System.Drawing.Point(358, 104)
        Me.uneL3Amt.MaskInput = "-nnn,nnn,nnn"
        Me.uneL3Amt.Name = "uneL3Amt"
        Me.uneL3Amt.Nullable = True
        Me.uneL3Amt.PromptChar = Global.Microsoft.VisualBasic.ChrW(32)
        Me.uneL3Amt.Size = New System.Drawing.Size(80, 23)
        Me.uneL3Amt.SpinButtonAlignment = Infragistics.Win.ButtonAlignment.Left
        Me.uneL3Amt.TabIndex = 91
        Me.uneL3Amt.TabNavigation = Infragistics.Win.UltraWinMaskedEdit.MaskedEditTabNavigation.NextControl
        Me.uneL3Amt.TabStop = False
        Me.uneL3Amt.Value = Nothing
        '
        'Label8
        '
        Me.Label8.AutoSize = True
        Me.Label8.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Bold)
        Me.Label8.Location = New System.Drawing.Point(49, 166)
        Me.Label8.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label8.Name = "Label8"
        Me.Label8.Size = New System.Drawing.Size(173, 15)
        Me.Label8.TabIndex = 96
        Me.Label8.Text = "5. Subtract Line 4 from Line 3"
        '
        'uneL5Amt
        '
        Appearance4.BackColor = System.Drawing.Color.Red
        Appearance4.BackColorDisabled = System.Drawing.Color.Red
        Appearance4.FontData.BoldAsString = "False"
        Appearance4.FontData.Name = "Courier New"
        Appearance4.ForeColorDisabled = System.Drawing.Color.White
        Me.uneL5Amt.Appearance = Appearance4
        Me.uneL5Amt.BackColor = System.Drawing.Color.Red
        Me.uneL5Amt.Enabled = False
        Me.uneL5Amt.Font = New System.Drawing.Font("Courier New", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.uneL5Amt.FormatString = "#,##0;-#,##0"
        Me.uneL5Amt.Location = New System.Drawing.Point(358, 162)
        Me.uneL5Amt.MaskInput = "-nnn,nnn,nnn"
        Me.uneL5Amt.Name = "uneL5Amt"
        Me.uneL5Amt.Nullable = True
        Me.uneL5Amt.PromptChar = Global.Microsoft.VisualBasic.ChrW(32)
        Me.uneL5Amt.Size = New System.Drawing.Size(80, 23)
        Me.uneL5Amt.SpinButtonAlignment = Infragistics.Win.ButtonAlignment.Left
        Me.uneL5Amt.TabIndex = 95
        Me.uneL5Amt.TabNavigation = Infragistics.Win.UltraWinMaskedEdit.MaskedEditTabNavigation.NextControl
        Me.uneL5Amt.TabStop = False
        Me.uneL5Amt.Value = Nothing
        '
        'Label9
        '
        Me.Label9.AutoSize = True
        Me.Label9.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Bold)
        Me.Label9.Location = New System.Drawing.Point(49, 253)
        Me.Label9.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label9.Name = "Label9"
        Me.Label9.Size = New System.Drawing.Size(173, 15)
        Me.Label9.TabIndex = 102
        Me.Label9.Text = "8. Subtract Line 2 from Line 7"
        '
        'uneL8Amt
        '
        Appearance13.BackColor = System.Drawing.Color.Red
        Appearance13.BackColorDisabled = System.Drawing.Color.Red
        Appearance13.FontData.BoldAsString = "False"
        Appearance13.FontData.Name = "Courier New"
        Appearance13.ForeColorDisabled = System.Drawing.Color.White
        Me.uneL8Amt.Appearance = Appearance13
        Me.uneL8Amt.BackColor = System.Drawing.Color.Red
        Me.uneL8Amt.Enabled = False
        Me.uneL8Amt.Font = New System.Drawing.Font("Courier New", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.uneL8Amt.FormatString = "#,##0;-#,##0"
        Me.uneL8Amt.Location = New System.Drawing.Point(358, 249)
        Me.uneL8Amt.MaskInput = "-nnn,nnn,nnn"
        Me.uneL8Amt.Name = "uneL8Amt"
        Me.uneL8Amt.Nullable = True
        Me.uneL8Amt.PromptChar = Global.Microsoft.VisualBasic.ChrW(32)
        Me.uneL8Amt.Size = New System.Drawing.Size(80, 23)
        Me.uneL8Amt.SpinButtonAlignment = Infragistics.Win.ButtonAlignment.Left
        Me.uneL8Amt.TabIndex = 101
        Me.uneL8Amt.TabNavigation = Infragistics.Win.UltraWinMaskedEdit.MaskedEditTabNavigation.NextControl
        Me.uneL8Amt.TabStop = False
        Me.uneL8Amt.Value = Nothing
        '
        'Label10
        '
        Me.Label10.AutoSize = True
        Me.Label10.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Bold)
        Me.Label10.Location = New System.Drawing.Point(49, 224)
        Me.Label10.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label10.Name = "Label10"
        Me.Label10.Size = New System.Drawing.Size(138, 15)
        Me.Label10.TabIndex = 100
        Me.Label10.Text = "7. Multiply line 6 by 40%"
        '
        'uneL7Amt
        '
        Appearance10.BackColor = System.Drawing.Color.Red
        Appearance10.BackColorDisabled = System.Drawing.Color.Red
        Appearance10.FontData.BoldAsString = "False"
        Appearance10.FontData.Name = "Courier New"
        Appearance10.ForeColorDisabled = System.Drawing.Color.White
        Me.uneL7Amt.Appearance = Appearance10
        Me.uneL7Amt.BackColor = System.Drawing.Color.Red
        Me.uneL7Amt.Enabled = False
        Me.uneL7Amt.Font = New System.Drawing.Font("Courier New", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.uneL7Amt.FormatString = "#,##0;-#,##0"
        Me.uneL7Amt.Location = New System.Drawing.Point(358, 220)
        Me.uneL7Amt.MaskInput = "-nnn,nnn,nnn"
        Me.uneL7Amt.Name = "uneL7Amt"
        Me.uneL7Amt.Nullable = True
        Me.uneL7Amt.PromptChar = Global.Microsoft.VisualBasic.ChrW(32)
        Me.uneL7Amt.Size = New System.Drawing.Size(80, 23)
        Me.uneL7Amt.SpinButtonAlignment = Infragistics.Win.ButtonAlignment.Left
        Me.uneL7Amt.TabIndex = 99
        Me.uneL7Amt.TabNavigation = Infragistics.Win.UltraWinMaskedEdit.MaskedEditTabNavigation.NextControl
        Me.uneL7Amt.TabStop = False
        Me.uneL7Amt.Value = Nothing
        '
        'Label11
        '
        Me.Label11.AutoSize = True
        Me.Label11.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Bold)
        Me.Label11.Location = New System.Drawing.Point(5, 195)
        Me.Label11.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label11.Name = "Label11"
        Me.Label11.Size = New System.Drawing.Size(293, 15)
        Me.Label11.TabIndex = 98
        Me.Label11.Text = "Step C: 6. Total Income (Payor’s + Payee’s Income)"
        '
        'uneTotalIncome
        '
        Appearance17.BackColor = System.Drawing.Color.Red
        Appearance17.BackColorDisabled = System.Drawing.Color.Red
        Appearance17.FontData.BoldAsString = "False"
        Appearance17.FontData.Name = "Courier New"
        Appearance17.ForeColorDisabled = System.Drawing.Color.White
        Me.uneTotalIncome.Appearance = Appearance17
        Me.uneTotalIncome.BackColor = System.Drawing.Color.Red
        Me.uneTotalIncome.Enabled = False
        Me.uneTotalIncome.Font = New System.Drawing.Font("Courier New", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.uneTotalIncome.FormatString = "#,##0;-#,##0"
        Me.uneTotalIncome.Location = New System.Drawing.Point(358, 191)
        Me.uneTotalIncome.MaskInput = "-nnn,nnn,nnn"
        Me.uneTotalIncome.Name = "uneTotalIncome"
        Me.uneTotalIncome.Nullable = True
        Me.uneTotalIncome.PromptChar = Global.Microsoft.VisualBasic.ChrW(32)
        Me.uneTotalIncome.Size = New System.Drawing.Size(80, 23)
        Me.uneTotalIncome.SpinButtonAlignment = Infragistics.Win.ButtonAlignment.Left
        Me.uneTotalIncome.TabIndex = 97
        Me.uneTotalIncome.TabNavigation = Infragistics.Win.UltraWinMaskedEdit.MaskedEditTabNavigation.NextControl
        Me.uneTotalIncome.TabStop = False
        Me.uneTotalIncome.Value = Nothing
        '
        'Label13
        '
        Me.Label13.AutoSize = True
        Me.Label13.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Bold)
        Me.Label13.Location = New System.Drawing.Point(5, 282)
        Me.Label13.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label13.Name = "Label13"
        Me.Label13.Size = New System.Drawing.Size(211, 15)
        Me.Label13.TabIndex = 104
        Me.Label13.Text = "Step D: 9. Lower of Line 8 and Line 5"
        '
        'uneCalcGuideAmtLine9
        '
        Appearance7.BackColor = System.Drawing.Color.Red
        Appearance7.BackColorDisabled = System.Drawing.Color.Red
        Appearance7.FontData.BoldAsString = "False"
        Appearance7.FontData.Name = "Courier New"
        Appearance7.ForeColorDisabled = System.Drawing.Color.White
        Me.uneCalcGuideAmtLine9.Appearance = Appearance7
        Me.uneCalcGuideAmtLine9.BackColor = System.Drawing.Color.Red
        Me.uneCalcGuideAmtLine9.Enabled = False
        Me.uneCalcGuideAmtLine9.Font = New System.Drawing.Font("Courier New", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.uneCalcGuideAmtLine9.FormatString = "#,##0;-#,##0"
        Me.uneCalcGuideAmtLine9.Location = New System.Drawing.Point(358, 278)
        Me.uneCalcGuideAmtLine9.MaskInput = "-nnn,nnn,nnn"
        Me.uneCalcGuideAmtLine9.Name = "uneCalcGuideAmtLine9"
        Me.uneCalcGuideAmtLine9.Nullable = True
        Me.uneCalcGuideAmtLine9.PromptChar = Global.Microsoft.VisualBasic.ChrW(32)
        Me.uneCalcGuideAmtLine9.Size = New System.Drawing.Size(80, 23)
        Me.uneCalcGuideAmtLine9.SpinButtonAlignment = Infragistics.Win.ButtonAlignment.Left
        Me.uneCalcGuideAmtLine9.TabIndex = 103
        Me.uneCalcGuideAmtLine9.TabNavigation = Infragistics.Win.UltraWinMaskedEdit.MaskedEditTabNavigation.NextControl
        Me.uneCalcGuideAmtLine9.TabStop = False
        Me.uneCalcGuideAmtLine9.Value = Nothing
        '
        'Label12
        '
        Me.Label12.AutoSize = True
        Me.Label12.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Bold)
        Me.Label12.Location = New System.Drawing.Point(49, 43)
        Me.Label12.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label12.Name = "Label12"
        Me.Label12.Size = New System.Drawing.Size(115, 15)
        Me.Label12.TabIndex = 111
        Me.Label12.Text = "10. Payor’s Income"
        '
        'uneCalcGuideAmtLine11
        '
        Appearance1.BackColor = System.Drawing.Color.Red
        Appearance1.BackColorDisabled = System.Drawing.Color.Red
        Appearance1.FontData.BoldAsString = "False"
        Appearance1.FontData.Name = "Courier New"
        Appearance1.ForeColorDisabled = System.Drawing.Color.White
        Me.uneCalcGuideAmtLine11.Appearance = Appearance1
        Me.uneCalcGuideAmtLine11.BackColor = System.Drawing.Color.Red
        Me.uneCalcGuideAmtLine11.Enabled = False
        Me.uneCalcGuideAmtLine11.Font = New System.Drawing.Font("Courier New", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.uneCalcGuideAmtLine11.FormatString = "#,##0;-#,##0"
        Me.uneCalcGuideAmtLine11.Location = New System.Drawing.Point(358, 68)
        Me.uneCalcGuideAmtLine11.MaskInput = "-nnn,nnn,nnn"
        Me.uneCalcGuideAmtLine11.Name = "uneCalcGuideAmtLine11"
        Me.uneCalcGuideAmtLine11.Nullable = True
        Me.uneCalcGuideAmtLine11.PromptChar = Global.Microsoft.VisualBasic.ChrW(32)
        Me.uneCalcGuideAmtLine11.Size = New System.Drawing.Size(80, 23)
        Me.uneCalcGuideAmtLine11.SpinButtonAlignment = Infragistics.Win.ButtonAlignment.Left
        Me.uneCalcGuideAmtLine11.TabIndex = 110
        Me.uneCalcGuideAmtLine11.TabNavigation = Infragistics.Win.UltraWinMaskedEdit.MaskedEditTabNavigation.NextControl
        Me.uneCalcGuideAmtLine11.TabStop = False
        Me.uneCalcGuideAmtLine11.Value = Nothing
        '
        'unePayorIncomeLine10
        '
        Appearance11.BackColor = System.Drawing.Color.Red
        Appearance11.BackColorDisabled = System.Drawing.Color.Red
        Appearance11.FontData.BoldAsString = "False"
        Appearance11.FontData.Name = "Courier New"
        Appearance11.ForeColorDisabled = System.Drawing.Color.White
        Me.unePayorIncomeLine10.Appearance = Appearance11
        Me.unePayorIncomeLine10.BackColor = System.Drawing.Color.Red
        Me.unePayorIncomeLine10.Enabled = False
        Me.unePayorIncomeLine10.Font = New System.Drawing.Font("Courier New", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.unePayorIncomeLine10.FormatString = "#,##0;-#,##0"
        Me.unePayorIncomeLine10.Location = New System.Drawing.Point(358, 39)
        Me.unePayorIncomeLine10.MaskInput = "-nnn,nnn,nnn"
        Me.unePayorIncomeLine10.Name = "unePayorIncomeLine10"
        Me.unePayorIncomeLine10.Nullable = True
        Me.unePayorIncomeLine10.PromptChar = Global.Microsoft.VisualBasic.ChrW(32)
        Me.unePayorIncomeLine10.Size = New System.Drawing.Size(80, 23)
        Me.unePayorIncomeLine10.SpinButtonAlignment = Infragistics.Win.ButtonAlignment.Left
        Me.unePayorIncomeLine10.TabIndex = 107
        Me.unePayorIncomeLine10.TabNavigation = Infragistics.Win.UltraWinMaskedEdit.MaskedEditTabNavigation.NextControl
        Me.unePayorIncomeLine10.TabStop = False
        Me.unePayorIncomeLine10.Value = Nothing
        '
        'Label16
        '
        Me.Label16.AutoSize = True
        Me.Label16.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Bold)
        Me.Label16.Location = New System.Drawing.Point(5, 21)
        Me.Label16.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label16.Name = "Label16"
        Me.Label16.Size = New System.Drawing.Size(326, 15)
        Me.Label16.TabIndex = 105
        Me.Label16.Text = "Step E: (Determine if the low income adjustment applies)"
        '
        'Label14
        '
        Me.Label14.AutoSize = True
        Me.Label14.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Bold)
        Me.Label14.Location = New System.Drawing.Point(49, 72)
        Me.Label14.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label14.Name = "Label14"
        Me.Label14.Size = New System.Drawing.Size(189, 15)
        Me.Label14.TabIndex = 112
        Me.Label14.Text = "11. Calculated Guideline Amount"
        '
        'Label17
        '
        Me.Label17.AutoSize = True
        Me.Label17.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Bold)
        Me.Label17.Location = New System.Drawing.Point(49, 101)
        Me.Label17.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label17.Name = "Label17"
        Me.Label17.Size = New System.Drawing.Size(194, 15)
        Me.Label17.TabIndex = 114
        Me.Label17.Text = "12. Subtract Line 11 from Line 10"
        '
        'uneL12Amt
        '
        Appearance8.BackColor = System.Drawing.Color.Red
        Appearance8.BackColorDisabled = System.Drawing.Color.Red
        Appearance8.FontData.BoldAsString = "False"
        Appearance8.FontData.Name = "Courier New"
        Appearance8.ForeColorDisabled = System.Drawing.Color.White
        Me.uneL12Amt.Appearance = Appearance8
        Me.uneL12Amt.BackColor = System.Drawing.Color.Red
        Me.uneL12Amt.Enabled = False
        Me.uneL12Amt.Font = New System.Drawing.Font("Courier New", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.uneL12Amt.FormatString = "#,##0;-#,##0"
        Me.uneL12Amt.Location = New System.Drawing.Point(358, 97)
        Me.uneL12Amt.MaskInput = "-nnn,nnn,nnn"
        Me.uneL12Amt.Name = "uneL12Amt"
        Me.uneL12Amt.Nullable = True
        Me.uneL12Amt.PromptChar = Global.Microsoft.VisualBasic.ChrW(32)
        Me.uneL12Amt.Size = New System.Drawing.Size(80, 23)
        Me.uneL12Amt.SpinButtonAlignment = Infragistics.Win.ButtonAlignment.Left
        Me.uneL12Amt.TabIndex = 113
        Me.uneL12Amt.TabNavigation = Infragistics.Win.UltraWinMaskedEdit.MaskedEditTabNavigation.NextControl
        Me.uneL12Amt.TabStop = False
        Me.uneL12Amt.Value = Nothing
        '
        'lblLowIncomeMsg
        '
        Me.lblLowIncomeMsg.AutoSize = True
        Me.lblLowIncomeMsg.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Bold)
        Me.lblLowIncomeMsg.ForeColor = System.Drawing.Color.Red
        Me.lblLowIncomeMsg.Location = New System.Drawing.Point(5, 127)
        Me.lblLowIncomeMsg.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.lblLowIncomeMsg.Name = "lblLowIncomeMsg"
        Me.lblLowIncomeMsg.Size = New System.Drawing.Size(228, 15)
        Me.lblLowIncomeMsg.TabIndex = 115
        Me.lblLowIncomeMsg.Text = "Low income adjustment not applicable."
        '
        'Label19
        '
        Me.Label19.AutoSize = True
        Me.Label19.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Bold)
        Me.Label19.Location = New System.Drawing.Point(49, 231)
        Me.Label19.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label19.Name = "Label19"
        Me.Label19.Size = New System.Drawing.Size(171, 15)
        Me.Label19.TabIndex = 122
        Me.Label19.Text = "15. Maximum Allowed Award"
        '
        'uneLMaxAward
        '
        Appearance16.BackColor = System.Drawing.Color.Red
        Appearance16.BackColorDisabled = System.Drawing.Color.Red
        Appearance16.FontData.BoldAsString = "False"
        Appearance16.FontData.Name = "Courier New"
        Appearance16.ForeColorDisabled = System.Drawing.Color.White
        Me.uneLMaxAward.Appearance = Appearance16
        Me.uneLMaxAward.BackColor = System.Drawing.Color.Red
        Me.uneLMaxAward.Enabled = False
        Me.uneLMaxAward.Font = New System.Drawing.Font("Courier New", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.uneLMaxAward.FormatString = "#,##0;-#,##0"
        Me.uneLMaxAward.Location = New System.Drawing.Point(358, 227)
        Me.uneLMaxAward.MaskInput = "-nnn,nnn,nnn"
        Me.uneLMaxAward.Name = "uneLMaxAward"
        Me.uneLMaxAward.Nullable = True
        Me.uneLMaxAward.PromptChar = Global.Microsoft.VisualBasic.ChrW(32)
        Me.uneLMaxAward.Size = New System.Drawing.Size(80, 23)
        Me.uneLMaxAward.SpinButtonAlignment = Infragistics.Win.ButtonAlignment.Left
        Me.uneLMaxAward.TabIndex = 121
        Me.uneLMaxAward.TabNavigation = Infragistics.Win.UltraWinMaskedEdit.MaskedEditTabNavigation.NextControl
        Me.uneLMaxAward.TabStop = False
        Me.uneLMaxAward.Value = Nothing
        '
        'Label20
        '
        Me.Label20.AutoSize = True
        Me.Label20.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Bold)
        Me.Label20.Location = New System.Drawing.Point(49, 202)
        Me.Label20.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label20.Name = "Label20"
        Me.Label20.Size = New System.Drawing.Size(194, 15)
        Me.Label20.TabIndex = 120
        Me.Label20.Text = "14. Self Support Reserve Amount"
        '
        'Label21
        '
        Me.Label21.AutoSize = True
        Me.Label21.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Bold)
        Me.Label21.Location = New System.Drawing.Point(49, 174)
        Me.Label21.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label21.Name = "Label21"
        Me.Label21.Size = New System.Drawing.Size(115, 15)
        Me.Label21.TabIndex = 119
        Me.Label21.Text = "13. Payor’s Income"
        '
        'unePayorIncomeLine13
        '
        Appearance2.BackColor = System.Drawing.Color.Red
        Appearance2.BackColorDisabled = System.Drawing.Color.Red
        Appearance2.FontData.BoldAsString = "False"
        Appearance2.FontData.Name = "Courier New"
        Appearance2.ForeColorDisabled = System.Drawing.Color.White
        Me.unePayorIncomeLine13.Appearance = Appearance2
        Me.unePayorIncomeLine13.BackColor = System.Drawing.Color.Red
        Me.unePayorIncomeLine13.Enabled = False
        Me.unePayorIncomeLine13.Font = New System.Drawing.Font("Courier New", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.unePayorIncomeLine13.FormatString = "#,##0;-#,##0"
        Me.unePayorIncomeLine13.Location = New System.Drawing.Point(358, 170)
        Me.unePayorIncomeLine13.MaskInput = "-nnn,nnn,nnn"
        Me.unePayorIncomeLine13.Name = "unePayorIncomeLine13"
        Me.unePayorIncomeLine13.Nullable = True
        Me.unePayorIncomeLine13.PromptChar = Global.Microsoft.VisualBasic.ChrW(32)
        Me.unePayorIncomeLine13.Size = New System.Drawing.Size(80, 23)
        Me.unePayorIncomeLine13.SpinButtonAlignment = Infragistics.Win.ButtonAlignment.Left
        Me.unePayorIncomeLine13.TabIndex = 117
        Me.unePayorIncomeLine13.TabNavigation = Infragistics.Win.UltraWinMaskedEdit.MaskedEditTabNavigation.NextControl
        Me.unePayorIncomeLine13.TabStop = False
        Me.unePayorIncomeLine13.Value = Nothing
        '
        'Label22
        '
        Me.Label22.AutoSize = True
        Me.Label22.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Bold)
        Me.Label22.Location = New System.Drawing.Point(5, 152)
        Me.Label22.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label22.Name = "Label22"
        Me.Label22.Size = New System.Drawing.Size(291, 15)
        Me.Label22.TabIndex = 116
        Me.Label22.Text = "Step F: (Only if the low income adjustment applies)"
        '
        'lblSelfSupportReserveAmt
        '
        Me.lblSelfSupportReserveAmt.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Bold)
        Me.lblSelfSupportReserveAmt.Location = New System.Drawing.Point(393, 202)
        Me.lblSelfSupportReserveAmt.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.lblSelfSupportReserveAmt.Name = "lblSelfSupportReserveAmt"
        Me.lblSelfSupportReserveAmt.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lblSelfSupportReserveAmt.Size = New System.Drawing.Size(45, 15)
        Me.lblSelfSupportReserveAmt.TabIndex = 123
        Me.lblSelfSupportReserveAmt.Text = "0"
        Me.lblSelfSupportReserveAmt.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'Label24
        '
        Me.Label24.AutoSize = True
        Me.Label24.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Bold)
        Me.Label24.ForeColor = System.Drawing.Color.Blue
        Me.Label24.Location = New System.Drawing.Point(12, 649)
        Me.Label24.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label24.Name = "Label24"
        Me.Label24.Size = New System.Drawing.Size(285, 15)
        Me.Label24.TabIndex = 124
        Me.Label24.Text = "III. TEMPORARY MAINTENANCE SUPPORT AWARD"
        '
        'uneTempMaintSuppAmt
        '
        Appearance14.BackColor = System.Drawing.Color.Red
        Appearance14.BackColorDisabled = System.Drawing.Color.Red
        Appearance14.FontData.BoldAsString = "False"
        Appearance14.FontData.Name = "Courier New"
        Appearance14.ForeColorDisabled = System.Drawing.Color.White
        Me.uneTempMaintSuppAmt.Appearance = Appearance14
        Me.uneTempMaintSuppAmt.BackColor = System.Drawing.Color.Red
        Me.uneTempMaintSuppAmt.Enabled = False
        Me.uneTempMaintSuppAmt.Font = New System.Drawing.Font("Courier New", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.uneTempMaintSuppAmt.FormatString = "#,##0;-#,##0"
        Me.uneTempMaintSuppAmt.Location = New System.Drawing.Point(365, 645)
        Me.uneTempMaintSuppAmt.MaskInput = "-nnn,nnn,nnn"
        Me.uneTempMaintSuppAmt.Name = "uneTempMaintSuppAmt"
        Me.uneTempMaintSuppAmt.Nullable = True
        Me.uneTempMaintSuppAmt.PromptChar = Global.Microsoft.VisualBasic.ChrW(32)
        Me.uneTempMaintSuppAmt.Size = New System.Drawing.Size(80, 23)
        Me.uneTempMaintSuppAmt.SpinButtonAlignment = Infragistics.Win.ButtonAlignment.Left
        Me.uneTempMaintSuppAmt.TabIndex = 125
        Me.uneTempMaintSuppAmt.TabNavigation = Infragistics.Win.UltraWinMaskedEdit.MaskedEditTabNavigation.NextControl
        Me.uneTempMaintSuppAmt.TabStop = False
        Me.uneTempMaintSuppAmt.Value = Nothing
        '
        'GroupBox1
        '
        Me.GroupBox1.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.GroupBox1.Controls.Add(Me.txtTempPayor)
        Me.GroupBox1.Controls.Add(Me.Label3)
        Me.GroupBox1.Controls.Add(Me.unePayorIncome)
        Me.GroupBox1.Controls.Add(Me.Label4)
        Me.GroupBox1.Controls.Add(Me.uneReceiverIncome)
        Me.GroupBox1.Controls.Add(Me.Label5)
        Me.GroupBox1.Controls.Add(Me.uneL3Amt)
        Me.GroupBox1.Controls.Add(Me.Label7)
        Me.GroupBox1.Controls.Add(Me.uneL4Amt)
        Me.GroupBox1.Controls.Add(Me.Label6)
        Me.GroupBox1.Controls.Add(Me.uneL5Amt)
        Me.GroupBox1.Controls.Add(Me.Label8)
        Me.GroupBox1.Controls.Add(Me.uneTotalIncome)
        Me.GroupBox1.Controls.Add(Me.Label11)
        Me.GroupBox1.Controls.Add(Me.uneL7Amt)
        Me.GroupBox1.Controls.Add(Me.Label10)
        Me.GroupBox1.Controls.Add(Me.uneL8Amt)
        Me.GroupBox1.Controls.Add(Me.Label9)
        Me.GroupBox1.Controls.Add(Me.uneCalcGuideAmtLine9)
        Me.GroupBox1.Controls.Add(Me.Label13)
        Me.GroupBox1.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.GroupBox1.Location = New System.Drawing.Point(7, 58)
        Me.GroupBox1.Name = "GroupBox1"
        Me.GroupBox1.Size = New System.Drawing.Size(661, 315)
        Me.GroupBox1.TabIndex = 126
        Me.GroupBox1.TabStop = False
        Me.GroupBox1.Text = "I. BASIC CALCULATION"
        '
        'txtTempPayor
        '
        Me.txtTempPayor.BackColor = System.Drawing.Color.Red
        Me.txtTempPayor.Font = New System.Drawing.Font("Courier New", 9.0!)
        Me.txtTempPayor.ForeColor = System.Drawing.Color.White
        Me.txtTempPayor.Location = New System.Drawing.Point(358, 19)
        Me.txtTempPayor.Name = "txtTempPayor"
        Me.txtTempPayor.ReadOnly = True
        Me.txtTempPayor.Size = New System.Drawing.Size(80, 21)
        Me.txtTempPayor.TabIndex = 105
        '
        'GroupBox2
        '
        Me.GroupBox2.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.GroupBox2.Controls.Add(Me.unePayorIncomeLine10)
        Me.GroupBox2.Controls.Add(Me.Label16)
        Me.GroupBox2.Controls.Add(Me.uneCalcGuideAmtLine11)
        Me.GroupBox2.Controls.Add(Me.Label12)
        Me.GroupBox2.Controls.Add(Me.lblSelfSupportReserveAmt)
        Me.GroupBox2.Controls.Add(Me.Label14)
        Me.GroupBox2.Controls.Add(Me.Label19)
        Me.GroupBox2.Controls.Add(Me.uneL12Amt)
        Me.GroupBox2.Controls.Add(Me.uneLMaxAward)
        Me.GroupBox2.Controls.Add(Me.Label17)
        Me.GroupBox2.Controls.Add(Me.Label20)
        Me.GroupBox2.Controls.Add(Me.lblLowIncomeMsg)
        Me.GroupBox2.Controls.Add(Me.Label21)
        Me.GroupBox2.Controls.Add(Me.Label22)
        Me.GroupBox2.Controls.Add(Me.unePayorIncomeLine13)
        Me.GroupBox2.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.GroupBox2.Location = New System.Drawing.Point(7, 379)
        Me.GroupBox2.Name = "GroupBox2"
        Me.GroupBox2.Size = New System.Drawing.Size(661, 260)
        Me.GroupBox2.TabIndex = 127
        Me.GroupBox2.TabStop = False
        Me.GroupBox2.Text = "II. LOW INCOME ADJUSTMENT"
        '
        'Label2
        '
        Me.Label2.AutoSize = True
        Me.Label2.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Bold)
        Me.Label2.Location = New System.Drawing.Point(452, 649)
        Me.Label2.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(54, 15)
        Me.Label2.TabIndex = 128
        Me.Label2.Text = "(Annual)"
        '
        'Label15
        '
        Me.Label15.AutoSize = True
        Me.Label15.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Bold)
        Me.Label15.Location = New System.Drawing.Point(4, 0)
        Me.Label15.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label15.Name = "Label15"
        Me.Label15.Size = New System.Drawing.Size(166, 15)
        Me.Label15.TabIndex = 129
        Me.Label15.Text = "ALL AMOUNTS ARE ANNUAL"
        '
        'GroupBox3
        '
        Me.GroupBox3.Controls.Add(Me.Label18)
        Me.GroupBox3.Controls.Add(Me.uneAgreedAmt)
        Me.GroupBox3.Controls.Add(Me.chkAgreement)
        Me.GroupBox3.Location = New System.Drawing.Point(7, 674)
        Me.GroupBox3.Name = "GroupBox3"
        Me.GroupBox3.Size = New System.Drawing.Size(661, 67)
        Me.GroupBox3.TabIndex = 130
        Me.GroupBox3.TabStop = False
        '
        'Label18
        '
        Me.Label18.AutoSize = True
        Me.Label18.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Bold)
        Me.Label18.Location = New System.Drawing.Point(253, 41)
        Me.Label18.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label18.Name = "Label18"
        Me.Label18.Size = New System.Drawing.Size(98, 15)
        Me.Label18.TabIndex = 129
        Me.Label18.Text = "Agreed Amount:"
        '
        'uneAgreedAmt
        '
        Appearance5.BackColor = System.Drawing.Color.White
        Me.uneAgreedAmt.Appearance = Appearance5
        Me.uneAgreedAmt.BackColor = System.Drawing.Color.White
        Me.uneAgreedAmt.Font = New System.Drawing.Font("Courier New", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.uneAgreedAmt.FormatString = "#,##0;-#,##0"
        Me.uneAgreedAmt.Location = New System.Drawing.Point(358, 38)
        Me.uneAgreedAmt.MaskInput = "-nnn,nnn,nnn"
        Me.uneAgreedAmt.Name = "uneAgreedAmt"
        Me.uneAgreedAmt.Nullable = True
        Me.uneAgreedAmt.PromptChar = Global.Microsoft.VisualBasic.ChrW(32)
        Me.uneAgreedAmt.Size = New System.Drawing.Size(80, 23)
        Me.uneAgreedAmt.SpinButtonAlignment = Infragistics.Win.ButtonAlignment.Left
        Me.uneAgreedAmt.TabIndex = 1
        Me.uneAgreedAmt.TabNavigation = Infragistics.Win.UltraWinMaskedEdit.MaskedEditTabNavigation.NextControl
        Me.uneAgreedAmt.Value = Nothing
        '
        'chkAgreement
        '
        Me.chkAgreement.AutoSize = True
        Me.chkAgreement.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.chkAgreement.Location = New System.Drawing.Point(8, 19)
        Me.chkAgreement.Name = "chkAgreement"
        Me.chkAgreement.Size = New System.Drawing.Size(488, 19)
        Me.chkAgreement.TabIndex = 0
        Me.chkAgreement.TabStop = False
        Me.chkAgreement.Text = "Plaintiff and Defendant have entered into a written agreement about maintenance."
        Me.chkAgreement.UseVisualStyleBackColor = True
        '
        'lblNotes
        '
        Me.lblNotes.AutoSize = True
        Me.lblNotes.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblNotes.Location = New System.Drawing.Point(12, 744)
        Me.lblNotes.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.lblNotes.Name = "lblNotes"
        Me.lblNotes.Size = New System.Drawing.Size(372, 15)
        Me.lblNotes.TabIndex = 131
        Me.lblNotes.Text = "Notes (for internal use only - will not be printed with Worksheet) :"
        Me.lblNotes.TextAlign = System.Drawing.ContentAlignment.TopCenter
        '
        'txtNotes
        '
        Me.txtNotes.Font = New System.Drawing.Font("Courier New", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtNotes.Location = New System.Drawing.Point(11, 760)
        Me.txtNotes.Multiline = True
        Me.txtNotes.Name = "txtNotes"
        Me.txtNotes.ScrollBars = System.Windows.Forms.ScrollBars.Vertical
        Me.txtNotes.Size = New System.Drawing.Size(657, 78)
        Me.txtNotes.TabIndex = 132
        '
        'ucSpousalTempMaintenanceCalc
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(96.0!, 96.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Dpi
        Me.AutoScroll = True
        Me.BackColor = System.Drawing.Color.Transparent
        Me.Controls.Add(Me.lblNotes)
        Me.Controls.Add(Me.txtNotes)
        Me.Controls.Add(Me.GroupBox3)
        Me.Controls.Add(Me.Label15)
        Me.Controls.Add(Me.Label2)
        Me.Controls.Add(Me.GroupBox2)
        Me.Controls.Add(Me.GroupBox1)
        Me.Controls.Add(Me.uneTempMaintSuppAmt)
        Me.Controls.Add(Me.Label24)
        Me.Controls.Add(Me.Label1)
        Me.Name = "ucSpousalTempMaintenanceCalc"
        Me.Size = New System.Drawing.Size(672, 839)
        CType(Me.unePayorIncome, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.uneReceiverIncome, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.uneL4Amt, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.uneL3Amt, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.uneL5Amt, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.uneL8Amt, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.uneL7Amt, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.uneTotalIncome, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.uneCalcGuideAmtLine9, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.uneCalcGuideAmtLine11, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.unePayorIncomeLine10, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.uneL12Amt, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.uneLMaxAward, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.unePayorIncomeLine13, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.uneTempMaintSuppAmt, System.ComponentModel.ISupportInitialize).EndInit()
        Me.GroupBox1.ResumeLayout(False)
        Me.GroupBox1.PerformLayout()
        Me.GroupBox2.ResumeLayout(False)
        Me.GroupBox2.PerformLayout()
        Me.GroupBox3.ResumeLayout(False)
        Me.GroupBox3.PerformLayout()
        CType(Me.uneAgreedAmt, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Private WithEvents unePayorIncome As Infragistics.Win.UltraWinEditors.UltraNumericEditor
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents Label4 As System.Windows.Forms.Label
    Friend WithEvents Label5 As System.Windows.Forms.Label
    Private WithEvents uneReceiverIncome As Infragistics.Win.UltraWinEditors.UltraNumericEditor
    Friend WithEvents Label6 As System.Windows.Forms.Label
    Private WithEvents uneL4Amt As Infragistics.Win.UltraWinEditors.UltraNumericEditor
    Friend WithEvents Label7 As System.Windows.Forms.Label
    Private WithEvents uneL3Amt As Infragistics.Win.UltraWinEditors.UltraNumericEditor
    Friend WithEvents Label8 As System.Windows.Forms.Label
    Private WithEvents uneL5Amt As Infragistics.Win.UltraWinEditors.UltraNumericEditor
    Friend WithEvents Label9 As System.Windows.Forms.Label
    Private WithEvents uneL8Amt As Infragistics.Win.UltraWinEditors.UltraNumericEditor
    Friend WithEvents Label10 As System.Windows.Forms.Label
    Private WithEvents uneL7Amt As Infragistics.Win.UltraWinEditors.UltraNumericEditor
    Friend WithEvents Label11 As System.Windows.Forms.Label
    Private WithEvents uneTotalIncome As Infragistics.Win.UltraWinEditors.UltraNumericEditor
    Friend WithEvents Label13 As System.Windows.Forms.Label
    Private WithEvents uneCalcGuideAmtLine9 As Infragistics.Win.UltraWinEditors.UltraNumericEditor
    Friend WithEvents Label12 As System.Windows.Forms.Label
    Private WithEvents uneCalcGuideAmtLine11 As Infragistics.Win.UltraWinEditors.UltraNumericEditor
    Private WithEvents unePayorIncomeLine10 As Infragistics.Win.UltraWinEditors.UltraNumericEditor
    Friend WithEvents Label16 As System.Windows.Forms.Label
    Friend WithEvents Label14 As System.Windows.Forms.Label
    Friend WithEvents Label17 As System.Windows.Forms.Label
    Private WithEvents uneL12Amt As Infragistics.Win.UltraWinEditors.UltraNumericEditor
    Friend WithEvents lblLowIncomeMsg As System.Windows.Forms.Label
    Friend WithEvents Label19 As System.Windows.Forms.Label
    Private WithEvents uneLMaxAward As Infragistics.Win.UltraWinEditors.UltraNumericEditor
    Friend WithEvents Label20 As System.Windows.Forms.Label
    Friend WithEvents Label21 As System.Windows.Forms.Label
    Private WithEvents unePayorIncomeLine13 As Infragistics.Win.UltraWinEditors.UltraNumericEditor
    Friend WithEvents Label22 As System.Windows.Forms.Label
    Friend WithEvents lblSelfSupportReserveAmt As System.Windows.Forms.Label
    Friend WithEvents Label24 As System.Windows.Forms.Label
    Private WithEvents uneTempMaintSuppAmt As Infragistics.Win.UltraWinEditors.UltraNumericEditor
    Friend WithEvents GroupBox1 As System.Windows.Forms.GroupBox
    Friend WithEvents GroupBox2 As System.Windows.Forms.GroupBox
    Friend WithEvents txtTempPayor As System.Windows.Forms.TextBox
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents Label15 As System.Windows.Forms.Label
    Friend WithEvents GroupBox3 As System.Windows.Forms.GroupBox
    Private WithEvents uneAgreedAmt As Infragistics.Win.UltraWinEditors.UltraNumericEditor
    Friend WithEvents chkAgreement As System.Windows.Forms.CheckBox
    Friend WithEvents Label18 As System.Windows.Forms.Label
    Friend WithEvents lblNotes As System.Windows.Forms.Label
    Friend WithEvents txtNotes As System.Windows.Forms.TextBox

End Class
End Namespace
