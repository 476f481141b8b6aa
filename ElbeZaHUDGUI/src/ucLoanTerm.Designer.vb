<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class ucLoanTerm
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
        Dim UltraCurrencyEditor1Appearance As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim UltraCurrencyEditor2Appearance As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim UltraCurrencyEditor3Appearance As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim UltraCurrencyEditor4Appearance As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim UltraCurrencyEditor5Appearance As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim UltraCurrencyEditor6Appearance As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim UltraCurrencyEditor7Appearance As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim UltraCurrencyEditor8Appearance As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim UltraCurrencyEditor9Appearance As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Me.uceLTInitialLoAmt = New Infragistics.Win.UltraWinEditors.UltraCurrencyEditor
        Me.Label150 = New System.Windows.Forms.Label
        Me.Label152 = New System.Windows.Forms.Label
        Me.Label156 = New System.Windows.Forms.Label
        Me.Label1 = New System.Windows.Forms.Label
        Me.uceLTInitialMoPay = New Infragistics.Win.UltraWinEditors.UltraCurrencyEditor
        Me.Label2 = New System.Windows.Forms.Label
        Me.chkLTInitialMoPayPrinIncluded = New System.Windows.Forms.CheckBox
        Me.chkLTInitialMoPayIntIncluded = New System.Windows.Forms.CheckBox
        Me.chkLTInitialMoPayMoIntIncluded = New System.Windows.Forms.CheckBox
        Me.optLTIntRiseYes = New System.Windows.Forms.RadioButton
        Me.optLTIntRiseNo = New System.Windows.Forms.RadioButton
        Me.Label4 = New System.Windows.Forms.Label
        Me.Label5 = New System.Windows.Forms.Label
        Me.dtpLTIntFirstChangeDate = New System.Windows.Forms.DateTimePicker
        Me.Label7 = New System.Windows.Forms.Label
        Me.Label8 = New System.Windows.Forms.Label
        Me.Label9 = New System.Windows.Forms.Label
        Me.Label12 = New System.Windows.Forms.Label
        Me.Label13 = New System.Windows.Forms.Label
        Me.Label14 = New System.Windows.Forms.Label
        Me.uceLTPayMadeBalMax = New Infragistics.Win.UltraWinEditors.UltraCurrencyEditor
        Me.optLTPayMadeBalRiseNo = New System.Windows.Forms.RadioButton
        Me.optLTPayMadeBalRiseYes = New System.Windows.Forms.RadioButton
        Me.GroupBox1 = New System.Windows.Forms.GroupBox
        Me.txtLTDurIntMax = New System.Windows.Forms.TextBox
        Me.txtLTDurIntMin = New System.Windows.Forms.TextBox
        Me.txtLTIntChangePer = New System.Windows.Forms.TextBox
        Me.txtLTIntChangePeriod = New System.Windows.Forms.TextBox
        Me.txtLTIntRiseMaxPer = New System.Windows.Forms.TextBox
        Me.dtpLTIntChangeAfter = New System.Windows.Forms.DateTimePicker
        Me.cboPeriodType = New System.Windows.Forms.ComboBox
        Me.Label16 = New System.Windows.Forms.Label
        Me.Label6 = New System.Windows.Forms.Label
        Me.Label3 = New System.Windows.Forms.Label
        Me.GroupBox2 = New System.Windows.Forms.GroupBox
        Me.GroupBox3 = New System.Windows.Forms.GroupBox
        Me.Label10 = New System.Windows.Forms.Label
        Me.uceLTPayMadeMoAmtRiseMax = New Infragistics.Win.UltraWinEditors.UltraCurrencyEditor
        Me.Label18 = New System.Windows.Forms.Label
        Me.Label17 = New System.Windows.Forms.Label
        Me.dtpLTPayMadeFirIncDate = New System.Windows.Forms.DateTimePicker
        Me.optLTPayMadeMoAmtRiseYes = New System.Windows.Forms.RadioButton
        Me.optLTPayMadeMoAmtRiseNo = New System.Windows.Forms.RadioButton
        Me.uceLTPayMadeMoAmtRiseTo = New Infragistics.Win.UltraWinEditors.UltraCurrencyEditor
        Me.Label15 = New System.Windows.Forms.Label
        Me.GroupBox4 = New System.Windows.Forms.GroupBox
        Me.optLTPrePayPenYes = New System.Windows.Forms.RadioButton
        Me.optLTPrePayPenNo = New System.Windows.Forms.RadioButton
        Me.uceLTPrePayPenMaxAmt = New Infragistics.Win.UltraWinEditors.UltraCurrencyEditor
        Me.Label19 = New System.Windows.Forms.Label
        Me.GroupBox5 = New System.Windows.Forms.GroupBox
        Me.txtLTBalPayDueIn = New System.Windows.Forms.TextBox
        Me.dtpLTBalPayDueOn = New System.Windows.Forms.DateTimePicker
        Me.Label22 = New System.Windows.Forms.Label
        Me.Label21 = New System.Windows.Forms.Label
        Me.optLTBalPayYes = New System.Windows.Forms.RadioButton
        Me.optLTBalPayNo = New System.Windows.Forms.RadioButton
        Me.uceLTBalPayAmt = New Infragistics.Win.UltraWinEditors.UltraCurrencyEditor
        Me.Label20 = New System.Windows.Forms.Label
        Me.GroupBox6 = New System.Windows.Forms.GroupBox
        Me.txtEscIt3Desc = New System.Windows.Forms.TextBox
        Me.chkEscIncIt3 = New System.Windows.Forms.CheckBox
        Me.txtEscIt2Desc = New System.Windows.Forms.TextBox
        Me.chkEscIncIt2 = New System.Windows.Forms.CheckBox
        Me.txtEscIt1Desc = New System.Windows.Forms.TextBox
        Me.chkEscIncIt1 = New System.Windows.Forms.CheckBox
        Me.chkEscIncHomIns = New System.Windows.Forms.CheckBox
        Me.chkEscIncFloIns = New System.Windows.Forms.CheckBox
        Me.chkEscIncProTax = New System.Windows.Forms.CheckBox
        Me.Label25 = New System.Windows.Forms.Label
        Me.uceLTEscTotMoAmt = New Infragistics.Win.UltraWinEditors.UltraCurrencyEditor
        Me.Label24 = New System.Windows.Forms.Label
        Me.optLTEscPayYes = New System.Windows.Forms.RadioButton
        Me.optLTEscPayNo = New System.Windows.Forms.RadioButton
        Me.uceLTEscAddPay = New Infragistics.Win.UltraWinEditors.UltraCurrencyEditor
        Me.Label23 = New System.Windows.Forms.Label
        Me.Label27 = New System.Windows.Forms.Label
        Me.txtLTLoTerm = New System.Windows.Forms.TextBox
        Me.txtLTInitialIntRt = New System.Windows.Forms.TextBox
        CType(Me.uceLTInitialLoAmt, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.uceLTInitialMoPay, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.uceLTPayMadeBalMax, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.GroupBox1.SuspendLayout()
        Me.GroupBox2.SuspendLayout()
        Me.GroupBox3.SuspendLayout()
        CType(Me.uceLTPayMadeMoAmtRiseMax, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.uceLTPayMadeMoAmtRiseTo, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.GroupBox4.SuspendLayout()
        CType(Me.uceLTPrePayPenMaxAmt, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.GroupBox5.SuspendLayout()
        CType(Me.uceLTBalPayAmt, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.GroupBox6.SuspendLayout()
        CType(Me.uceLTEscTotMoAmt, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.uceLTEscAddPay, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'uceLTInitialLoAmt
        '
        UltraCurrencyEditor1Appearance.FontData.BoldAsString = "False"
        UltraCurrencyEditor1Appearance.FontData.Name = "Courier New"
        Me.uceLTInitialLoAmt.Appearance = UltraCurrencyEditor1Appearance
        Me.uceLTInitialLoAmt.Font = New System.Drawing.Font("Courier New", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.uceLTInitialLoAmt.FormatString = "#,##0.00;-#,##0.00"
        Me.uceLTInitialLoAmt.Location = New System.Drawing.Point(173, 3)
        Me.uceLTInitialLoAmt.MaskInput = "-nnn,nnn,nnn.nn"
        Me.uceLTInitialLoAmt.Name = "uceLTInitialLoAmt"
        Me.uceLTInitialLoAmt.PromptChar = Global.Microsoft.VisualBasic.ChrW(32)
        Me.uceLTInitialLoAmt.Size = New System.Drawing.Size(112, 23)
        Me.uceLTInitialLoAmt.TabIndex = 1
        Me.uceLTInitialLoAmt.TabNavigation = Infragistics.Win.UltraWinMaskedEdit.MaskedEditTabNavigation.NextControl
        '
        'Label150
        '
        Me.Label150.AutoSize = True
        Me.Label150.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label150.ForeColor = System.Drawing.Color.Black
        Me.Label150.Location = New System.Drawing.Point(461, 7)
        Me.Label150.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label150.Name = "Label150"
        Me.Label150.Size = New System.Drawing.Size(190, 15)
        Me.Label150.TabIndex = 4
        Me.Label150.Text = "years. Your initial interest rate is"
        '
        'Label152
        '
        Me.Label152.AutoSize = True
        Me.Label152.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label152.ForeColor = System.Drawing.Color.Black
        Me.Label152.Location = New System.Drawing.Point(289, 7)
        Me.Label152.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label152.Name = "Label152"
        Me.Label152.Size = New System.Drawing.Size(103, 15)
        Me.Label152.TabIndex = 2
        Me.Label152.Text = "Your loan term is"
        '
        'Label156
        '
        Me.Label156.AutoSize = True
        Me.Label156.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label156.ForeColor = System.Drawing.Color.Black
        Me.Label156.Location = New System.Drawing.Point(7, 7)
        Me.Label156.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label156.Name = "Label156"
        Me.Label156.Size = New System.Drawing.Size(162, 15)
        Me.Label156.TabIndex = 0
        Me.Label156.Text = "Your initial loan amount is $"
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label1.ForeColor = System.Drawing.Color.Black
        Me.Label1.Location = New System.Drawing.Point(7, 36)
        Me.Label1.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(506, 15)
        Me.Label1.TabIndex = 7
        Me.Label1.Text = "Your initial monthly amount owed for principal, interest, and any mortgage insura" & _
            "nce is $"
        '
        'uceLTInitialMoPay
        '
        UltraCurrencyEditor2Appearance.FontData.BoldAsString = "False"
        UltraCurrencyEditor2Appearance.FontData.Name = "Courier New"
        Me.uceLTInitialMoPay.Appearance = UltraCurrencyEditor2Appearance
        Me.uceLTInitialMoPay.Font = New System.Drawing.Font("Courier New", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.uceLTInitialMoPay.FormatString = "#,##0.00;-#,##0.00"
        Me.uceLTInitialMoPay.Location = New System.Drawing.Point(518, 32)
        Me.uceLTInitialMoPay.MaskInput = "-nnn,nnn,nnn.nn"
        Me.uceLTInitialMoPay.Name = "uceLTInitialMoPay"
        Me.uceLTInitialMoPay.PromptChar = Global.Microsoft.VisualBasic.ChrW(32)
        Me.uceLTInitialMoPay.Size = New System.Drawing.Size(112, 23)
        Me.uceLTInitialMoPay.TabIndex = 8
        Me.uceLTInitialMoPay.TabNavigation = Infragistics.Win.UltraWinMaskedEdit.MaskedEditTabNavigation.NextControl
        '
        'Label2
        '
        Me.Label2.AutoSize = True
        Me.Label2.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label2.ForeColor = System.Drawing.Color.Black
        Me.Label2.Location = New System.Drawing.Point(634, 36)
        Me.Label2.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(55, 15)
        Me.Label2.TabIndex = 9
        Me.Label2.Text = "includes"
        '
        'chkLTInitialMoPayPrinIncluded
        '
        Me.chkLTInitialMoPayPrinIncluded.AutoSize = True
        Me.chkLTInitialMoPayPrinIncluded.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.chkLTInitialMoPayPrinIncluded.ForeColor = System.Drawing.Color.Black
        Me.chkLTInitialMoPayPrinIncluded.Location = New System.Drawing.Point(380, 61)
        Me.chkLTInitialMoPayPrinIncluded.Name = "chkLTInitialMoPayPrinIncluded"
        Me.chkLTInitialMoPayPrinIncluded.Size = New System.Drawing.Size(76, 19)
        Me.chkLTInitialMoPayPrinIncluded.TabIndex = 10
        Me.chkLTInitialMoPayPrinIncluded.Text = "Principal"
        Me.chkLTInitialMoPayPrinIncluded.UseVisualStyleBackColor = True
        '
        'chkLTInitialMoPayIntIncluded
        '
        Me.chkLTInitialMoPayIntIncluded.AutoSize = True
        Me.chkLTInitialMoPayIntIncluded.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.chkLTInitialMoPayIntIncluded.ForeColor = System.Drawing.Color.Black
        Me.chkLTInitialMoPayIntIncluded.Location = New System.Drawing.Point(462, 61)
        Me.chkLTInitialMoPayIntIncluded.Name = "chkLTInitialMoPayIntIncluded"
        Me.chkLTInitialMoPayIntIncluded.Size = New System.Drawing.Size(70, 19)
        Me.chkLTInitialMoPayIntIncluded.TabIndex = 11
        Me.chkLTInitialMoPayIntIncluded.Text = "Interest"
        Me.chkLTInitialMoPayIntIncluded.UseVisualStyleBackColor = True
        '
        'chkLTInitialMoPayMoIntIncluded
        '
        Me.chkLTInitialMoPayMoIntIncluded.AutoSize = True
        Me.chkLTInitialMoPayMoIntIncluded.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.chkLTInitialMoPayMoIntIncluded.ForeColor = System.Drawing.Color.Black
        Me.chkLTInitialMoPayMoIntIncluded.Location = New System.Drawing.Point(544, 61)
        Me.chkLTInitialMoPayMoIntIncluded.Name = "chkLTInitialMoPayMoIntIncluded"
        Me.chkLTInitialMoPayMoIntIncluded.Size = New System.Drawing.Size(140, 19)
        Me.chkLTInitialMoPayMoIntIncluded.TabIndex = 12
        Me.chkLTInitialMoPayMoIntIncluded.Text = "Mortgage Insurance"
        Me.chkLTInitialMoPayMoIntIncluded.UseVisualStyleBackColor = True
        '
        'optLTIntRiseYes
        '
        Me.optLTIntRiseYes.AutoSize = True
        Me.optLTIntRiseYes.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.optLTIntRiseYes.ForeColor = System.Drawing.Color.Black
        Me.optLTIntRiseYes.Location = New System.Drawing.Point(61, 21)
        Me.optLTIntRiseYes.Margin = New System.Windows.Forms.Padding(4)
        Me.optLTIntRiseYes.Name = "optLTIntRiseYes"
        Me.optLTIntRiseYes.Size = New System.Drawing.Size(46, 19)
        Me.optLTIntRiseYes.TabIndex = 1
        Me.optLTIntRiseYes.TabStop = True
        Me.optLTIntRiseYes.Text = "Yes"
        Me.optLTIntRiseYes.UseVisualStyleBackColor = True
        '
        'optLTIntRiseNo
        '
        Me.optLTIntRiseNo.AutoSize = True
        Me.optLTIntRiseNo.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.optLTIntRiseNo.ForeColor = System.Drawing.Color.Black
        Me.optLTIntRiseNo.Location = New System.Drawing.Point(13, 21)
        Me.optLTIntRiseNo.Margin = New System.Windows.Forms.Padding(4)
        Me.optLTIntRiseNo.Name = "optLTIntRiseNo"
        Me.optLTIntRiseNo.Size = New System.Drawing.Size(40, 19)
        Me.optLTIntRiseNo.TabIndex = 0
        Me.optLTIntRiseNo.TabStop = True
        Me.optLTIntRiseNo.Text = "No"
        Me.optLTIntRiseNo.UseVisualStyleBackColor = True
        '
        'Label4
        '
        Me.Label4.AutoSize = True
        Me.Label4.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label4.ForeColor = System.Drawing.Color.Black
        Me.Label4.Location = New System.Drawing.Point(113, 23)
        Me.Label4.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(170, 15)
        Me.Label4.TabIndex = 2
        Me.Label4.Text = ", it can rise to a maximum of "
        '
        'Label5
        '
        Me.Label5.AutoSize = True
        Me.Label5.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label5.ForeColor = System.Drawing.Color.Black
        Me.Label5.Location = New System.Drawing.Point(355, 23)
        Me.Label5.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label5.Name = "Label5"
        Me.Label5.Size = New System.Drawing.Size(170, 15)
        Me.Label5.TabIndex = 4
        Me.Label5.Text = "%. The first change will be on"
        '
        'dtpLTIntFirstChangeDate
        '
        Me.dtpLTIntFirstChangeDate.Font = New System.Drawing.Font("Courier New", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.dtpLTIntFirstChangeDate.Format = System.Windows.Forms.DateTimePickerFormat.[Short]
        Me.dtpLTIntFirstChangeDate.Location = New System.Drawing.Point(529, 20)
        Me.dtpLTIntFirstChangeDate.Name = "dtpLTIntFirstChangeDate"
        Me.dtpLTIntFirstChangeDate.ShowCheckBox = True
        Me.dtpLTIntFirstChangeDate.Size = New System.Drawing.Size(113, 21)
        Me.dtpLTIntFirstChangeDate.TabIndex = 5
        '
        'Label7
        '
        Me.Label7.AutoSize = True
        Me.Label7.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label7.ForeColor = System.Drawing.Color.Black
        Me.Label7.Location = New System.Drawing.Point(10, 49)
        Me.Label7.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label7.Name = "Label7"
        Me.Label7.Size = New System.Drawing.Size(117, 15)
        Me.Label7.TabIndex = 7
        Me.Label7.Text = "change again every"
        '
        'Label8
        '
        Me.Label8.AutoSize = True
        Me.Label8.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label8.ForeColor = System.Drawing.Color.Black
        Me.Label8.Location = New System.Drawing.Point(324, 49)
        Me.Label8.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label8.Name = "Label8"
        Me.Label8.Size = New System.Drawing.Size(34, 15)
        Me.Label8.TabIndex = 10
        Me.Label8.Text = "after"
        '
        'Label9
        '
        Me.Label9.AutoSize = True
        Me.Label9.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label9.ForeColor = System.Drawing.Color.Black
        Me.Label9.Location = New System.Drawing.Point(10, 76)
        Me.Label9.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label9.Name = "Label9"
        Me.Label9.Size = New System.Drawing.Size(145, 15)
        Me.Label9.TabIndex = 13
        Me.Label9.Text = "increase or decrease by"
        '
        'Label12
        '
        Me.Label12.AutoSize = True
        Me.Label12.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label12.ForeColor = System.Drawing.Color.Black
        Me.Label12.Location = New System.Drawing.Point(81, 103)
        Me.Label12.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label12.Name = "Label12"
        Me.Label12.Size = New System.Drawing.Size(98, 15)
        Me.Label12.TabIndex = 17
        Me.Label12.Text = "% or higher than"
        '
        'Label13
        '
        Me.Label13.AutoSize = True
        Me.Label13.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label13.ForeColor = System.Drawing.Color.Black
        Me.Label13.Location = New System.Drawing.Point(247, 103)
        Me.Label13.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label13.Name = "Label13"
        Me.Label13.Size = New System.Drawing.Size(19, 15)
        Me.Label13.TabIndex = 19
        Me.Label13.Text = "%."
        '
        'Label14
        '
        Me.Label14.AutoSize = True
        Me.Label14.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label14.ForeColor = System.Drawing.Color.Black
        Me.Label14.Location = New System.Drawing.Point(110, 23)
        Me.Label14.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label14.Name = "Label14"
        Me.Label14.Size = New System.Drawing.Size(180, 15)
        Me.Label14.TabIndex = 2
        Me.Label14.Text = ", it can rise to a maximum of  $"
        '
        'uceLTPayMadeBalMax
        '
        UltraCurrencyEditor3Appearance.FontData.BoldAsString = "False"
        UltraCurrencyEditor3Appearance.FontData.Name = "Courier New"
        Me.uceLTPayMadeBalMax.Appearance = UltraCurrencyEditor3Appearance
        Me.uceLTPayMadeBalMax.Font = New System.Drawing.Font("Courier New", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.uceLTPayMadeBalMax.FormatString = "#,##0.00;-#,##0.00"
        Me.uceLTPayMadeBalMax.Location = New System.Drawing.Point(294, 20)
        Me.uceLTPayMadeBalMax.MaskInput = "-nnn,nnn,nnn.nn"
        Me.uceLTPayMadeBalMax.Name = "uceLTPayMadeBalMax"
        Me.uceLTPayMadeBalMax.PromptChar = Global.Microsoft.VisualBasic.ChrW(32)
        Me.uceLTPayMadeBalMax.Size = New System.Drawing.Size(112, 23)
        Me.uceLTPayMadeBalMax.TabIndex = 3
        Me.uceLTPayMadeBalMax.TabNavigation = Infragistics.Win.UltraWinMaskedEdit.MaskedEditTabNavigation.NextControl
        '
        'optLTPayMadeBalRiseNo
        '
        Me.optLTPayMadeBalRiseNo.AutoSize = True
        Me.optLTPayMadeBalRiseNo.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.optLTPayMadeBalRiseNo.ForeColor = System.Drawing.Color.Black
        Me.optLTPayMadeBalRiseNo.Location = New System.Drawing.Point(13, 21)
        Me.optLTPayMadeBalRiseNo.Margin = New System.Windows.Forms.Padding(4)
        Me.optLTPayMadeBalRiseNo.Name = "optLTPayMadeBalRiseNo"
        Me.optLTPayMadeBalRiseNo.Size = New System.Drawing.Size(40, 19)
        Me.optLTPayMadeBalRiseNo.TabIndex = 0
        Me.optLTPayMadeBalRiseNo.TabStop = True
        Me.optLTPayMadeBalRiseNo.Text = "No"
        Me.optLTPayMadeBalRiseNo.UseVisualStyleBackColor = True
        '
        'optLTPayMadeBalRiseYes
        '
        Me.optLTPayMadeBalRiseYes.AutoSize = True
        Me.optLTPayMadeBalRiseYes.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.optLTPayMadeBalRiseYes.ForeColor = System.Drawing.Color.Black
        Me.optLTPayMadeBalRiseYes.Location = New System.Drawing.Point(61, 21)
        Me.optLTPayMadeBalRiseYes.Margin = New System.Windows.Forms.Padding(4)
        Me.optLTPayMadeBalRiseYes.Name = "optLTPayMadeBalRiseYes"
        Me.optLTPayMadeBalRiseYes.Size = New System.Drawing.Size(46, 19)
        Me.optLTPayMadeBalRiseYes.TabIndex = 1
        Me.optLTPayMadeBalRiseYes.TabStop = True
        Me.optLTPayMadeBalRiseYes.Text = "Yes"
        Me.optLTPayMadeBalRiseYes.UseVisualStyleBackColor = True
        '
        'GroupBox1
        '
        Me.GroupBox1.Controls.Add(Me.txtLTDurIntMax)
        Me.GroupBox1.Controls.Add(Me.txtLTDurIntMin)
        Me.GroupBox1.Controls.Add(Me.txtLTIntChangePer)
        Me.GroupBox1.Controls.Add(Me.txtLTIntChangePeriod)
        Me.GroupBox1.Controls.Add(Me.txtLTIntRiseMaxPer)
        Me.GroupBox1.Controls.Add(Me.dtpLTIntChangeAfter)
        Me.GroupBox1.Controls.Add(Me.cboPeriodType)
        Me.GroupBox1.Controls.Add(Me.Label16)
        Me.GroupBox1.Controls.Add(Me.Label6)
        Me.GroupBox1.Controls.Add(Me.Label3)
        Me.GroupBox1.Controls.Add(Me.optLTIntRiseYes)
        Me.GroupBox1.Controls.Add(Me.optLTIntRiseNo)
        Me.GroupBox1.Controls.Add(Me.Label4)
        Me.GroupBox1.Controls.Add(Me.Label5)
        Me.GroupBox1.Controls.Add(Me.Label13)
        Me.GroupBox1.Controls.Add(Me.dtpLTIntFirstChangeDate)
        Me.GroupBox1.Controls.Add(Me.Label12)
        Me.GroupBox1.Controls.Add(Me.Label7)
        Me.GroupBox1.Controls.Add(Me.Label8)
        Me.GroupBox1.Controls.Add(Me.Label9)
        Me.GroupBox1.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.GroupBox1.Location = New System.Drawing.Point(3, 86)
        Me.GroupBox1.Name = "GroupBox1"
        Me.GroupBox1.Size = New System.Drawing.Size(735, 128)
        Me.GroupBox1.TabIndex = 13
        Me.GroupBox1.TabStop = False
        Me.GroupBox1.Text = "Can your interest rate rise?"
        '
        'txtLTDurIntMax
        '
        Me.txtLTDurIntMax.Font = New System.Drawing.Font("Courier New", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtLTDurIntMax.Location = New System.Drawing.Point(179, 100)
        Me.txtLTDurIntMax.Margin = New System.Windows.Forms.Padding(4)
        Me.txtLTDurIntMax.MaxLength = 8
        Me.txtLTDurIntMax.Name = "txtLTDurIntMax"
        Me.txtLTDurIntMax.Size = New System.Drawing.Size(64, 21)
        Me.txtLTDurIntMax.TabIndex = 18
        '
        'txtLTDurIntMin
        '
        Me.txtLTDurIntMin.Font = New System.Drawing.Font("Courier New", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtLTDurIntMin.Location = New System.Drawing.Point(13, 100)
        Me.txtLTDurIntMin.Margin = New System.Windows.Forms.Padding(4)
        Me.txtLTDurIntMin.MaxLength = 8
        Me.txtLTDurIntMin.Name = "txtLTDurIntMin"
        Me.txtLTDurIntMin.Size = New System.Drawing.Size(64, 21)
        Me.txtLTDurIntMin.TabIndex = 16
        '
        'txtLTIntChangePer
        '
        Me.txtLTIntChangePer.Font = New System.Drawing.Font("Courier New", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtLTIntChangePer.Location = New System.Drawing.Point(156, 73)
        Me.txtLTIntChangePer.Margin = New System.Windows.Forms.Padding(4)
        Me.txtLTIntChangePer.MaxLength = 8
        Me.txtLTIntChangePer.Name = "txtLTIntChangePer"
        Me.txtLTIntChangePer.Size = New System.Drawing.Size(64, 21)
        Me.txtLTIntChangePer.TabIndex = 14
        '
        'txtLTIntChangePeriod
        '
        Me.txtLTIntChangePeriod.Font = New System.Drawing.Font("Courier New", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtLTIntChangePeriod.Location = New System.Drawing.Point(131, 46)
        Me.txtLTIntChangePeriod.Margin = New System.Windows.Forms.Padding(4)
        Me.txtLTIntChangePeriod.MaxLength = 5
        Me.txtLTIntChangePeriod.Name = "txtLTIntChangePeriod"
        Me.txtLTIntChangePeriod.Size = New System.Drawing.Size(64, 21)
        Me.txtLTIntChangePeriod.TabIndex = 8
        '
        'txtLTIntRiseMaxPer
        '
        Me.txtLTIntRiseMaxPer.Font = New System.Drawing.Font("Courier New", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtLTIntRiseMaxPer.Location = New System.Drawing.Point(283, 20)
        Me.txtLTIntRiseMaxPer.Margin = New System.Windows.Forms.Padding(4)
        Me.txtLTIntRiseMaxPer.MaxLength = 8
        Me.txtLTIntRiseMaxPer.Name = "txtLTIntRiseMaxPer"
        Me.txtLTIntRiseMaxPer.Size = New System.Drawing.Size(64, 21)
        Me.txtLTIntRiseMaxPer.TabIndex = 3
        '
        'dtpLTIntChangeAfter
        '
        Me.dtpLTIntChangeAfter.Font = New System.Drawing.Font("Courier New", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.dtpLTIntChangeAfter.Format = System.Windows.Forms.DateTimePickerFormat.[Short]
        Me.dtpLTIntChangeAfter.Location = New System.Drawing.Point(363, 47)
        Me.dtpLTIntChangeAfter.Name = "dtpLTIntChangeAfter"
        Me.dtpLTIntChangeAfter.ShowCheckBox = True
        Me.dtpLTIntChangeAfter.Size = New System.Drawing.Size(113, 21)
        Me.dtpLTIntChangeAfter.TabIndex = 11
        '
        'cboPeriodType
        '
        Me.cboPeriodType.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cboPeriodType.Font = New System.Drawing.Font("Courier New", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cboPeriodType.FormattingEnabled = True
        Me.cboPeriodType.Location = New System.Drawing.Point(202, 45)
        Me.cboPeriodType.Name = "cboPeriodType"
        Me.cboPeriodType.Size = New System.Drawing.Size(118, 23)
        Me.cboPeriodType.TabIndex = 9
        '
        'Label16
        '
        Me.Label16.AutoSize = True
        Me.Label16.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label16.ForeColor = System.Drawing.Color.Black
        Me.Label16.Location = New System.Drawing.Point(224, 76)
        Me.Label16.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label16.Name = "Label16"
        Me.Label16.Size = New System.Drawing.Size(466, 15)
        Me.Label16.TabIndex = 15
        Me.Label16.Text = "%. Over the life of the loan, your interest rate is guaranteed to never be lower " & _
            "than"
        '
        'Label6
        '
        Me.Label6.AutoSize = True
        Me.Label6.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label6.ForeColor = System.Drawing.Color.Black
        Me.Label6.Location = New System.Drawing.Point(645, 23)
        Me.Label6.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label6.Name = "Label6"
        Me.Label6.Size = New System.Drawing.Size(52, 15)
        Me.Label6.TabIndex = 6
        Me.Label6.Text = "and can"
        '
        'Label3
        '
        Me.Label3.AutoSize = True
        Me.Label3.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label3.ForeColor = System.Drawing.Color.Black
        Me.Label3.Location = New System.Drawing.Point(480, 49)
        Me.Label3.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(245, 15)
        Me.Label3.TabIndex = 12
        Me.Label3.Text = ". Every change date, your interest rate can"
        '
        'GroupBox2
        '
        Me.GroupBox2.Controls.Add(Me.optLTPayMadeBalRiseYes)
        Me.GroupBox2.Controls.Add(Me.optLTPayMadeBalRiseNo)
        Me.GroupBox2.Controls.Add(Me.uceLTPayMadeBalMax)
        Me.GroupBox2.Controls.Add(Me.Label14)
        Me.GroupBox2.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.GroupBox2.Location = New System.Drawing.Point(3, 220)
        Me.GroupBox2.Name = "GroupBox2"
        Me.GroupBox2.Size = New System.Drawing.Size(735, 51)
        Me.GroupBox2.TabIndex = 15
        Me.GroupBox2.TabStop = False
        Me.GroupBox2.Text = "Even if you make payments on time, can your loan balance rise?"
        '
        'GroupBox3
        '
        Me.GroupBox3.Controls.Add(Me.Label10)
        Me.GroupBox3.Controls.Add(Me.uceLTPayMadeMoAmtRiseMax)
        Me.GroupBox3.Controls.Add(Me.Label18)
        Me.GroupBox3.Controls.Add(Me.Label17)
        Me.GroupBox3.Controls.Add(Me.dtpLTPayMadeFirIncDate)
        Me.GroupBox3.Controls.Add(Me.optLTPayMadeMoAmtRiseYes)
        Me.GroupBox3.Controls.Add(Me.optLTPayMadeMoAmtRiseNo)
        Me.GroupBox3.Controls.Add(Me.uceLTPayMadeMoAmtRiseTo)
        Me.GroupBox3.Controls.Add(Me.Label15)
        Me.GroupBox3.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.GroupBox3.Location = New System.Drawing.Point(3, 277)
        Me.GroupBox3.Name = "GroupBox3"
        Me.GroupBox3.Size = New System.Drawing.Size(735, 77)
        Me.GroupBox3.TabIndex = 16
        Me.GroupBox3.TabStop = False
        Me.GroupBox3.Text = "Even if you make payments on time, can your monthly amount owed for principal, in" & _
            "terest, and mortgage insurance rise?"
        '
        'Label10
        '
        Me.Label10.AutoSize = True
        Me.Label10.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label10.ForeColor = System.Drawing.Color.Black
        Me.Label10.Location = New System.Drawing.Point(10, 51)
        Me.Label10.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label10.Name = "Label10"
        Me.Label10.Size = New System.Drawing.Size(14, 15)
        Me.Label10.TabIndex = 20
        Me.Label10.Text = "$"
        '
        'uceLTPayMadeMoAmtRiseMax
        '
        UltraCurrencyEditor4Appearance.FontData.BoldAsString = "False"
        UltraCurrencyEditor4Appearance.FontData.Name = "Courier New"
        Me.uceLTPayMadeMoAmtRiseMax.Appearance = UltraCurrencyEditor4Appearance
        Me.uceLTPayMadeMoAmtRiseMax.Font = New System.Drawing.Font("Courier New", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.uceLTPayMadeMoAmtRiseMax.FormatString = "#,##0.00;-#,##0.00"
        Me.uceLTPayMadeMoAmtRiseMax.Location = New System.Drawing.Point(358, 47)
        Me.uceLTPayMadeMoAmtRiseMax.MaskInput = "-nnn,nnn,nnn.nn"
        Me.uceLTPayMadeMoAmtRiseMax.Name = "uceLTPayMadeMoAmtRiseMax"
        Me.uceLTPayMadeMoAmtRiseMax.PromptChar = Global.Microsoft.VisualBasic.ChrW(32)
        Me.uceLTPayMadeMoAmtRiseMax.Size = New System.Drawing.Size(112, 23)
        Me.uceLTPayMadeMoAmtRiseMax.TabIndex = 7
        Me.uceLTPayMadeMoAmtRiseMax.TabNavigation = Infragistics.Win.UltraWinMaskedEdit.MaskedEditTabNavigation.NextControl
        '
        'Label18
        '
        Me.Label18.AutoSize = True
        Me.Label18.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label18.ForeColor = System.Drawing.Color.Black
        Me.Label18.Location = New System.Drawing.Point(141, 51)
        Me.Label18.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label18.Name = "Label18"
        Me.Label18.Size = New System.Drawing.Size(218, 15)
        Me.Label18.TabIndex = 6
        Me.Label18.Text = ". The maximum it can ever rise to is $"
        '
        'Label17
        '
        Me.Label17.AutoSize = True
        Me.Label17.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label17.ForeColor = System.Drawing.Color.Black
        Me.Label17.Location = New System.Drawing.Point(110, 23)
        Me.Label17.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label17.Name = "Label17"
        Me.Label17.Size = New System.Drawing.Size(168, 15)
        Me.Label17.TabIndex = 2
        Me.Label17.Text = ", the first increase can be on"
        '
        'dtpLTPayMadeFirIncDate
        '
        Me.dtpLTPayMadeFirIncDate.Font = New System.Drawing.Font("Courier New", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.dtpLTPayMadeFirIncDate.Format = System.Windows.Forms.DateTimePickerFormat.[Short]
        Me.dtpLTPayMadeFirIncDate.Location = New System.Drawing.Point(282, 20)
        Me.dtpLTPayMadeFirIncDate.Name = "dtpLTPayMadeFirIncDate"
        Me.dtpLTPayMadeFirIncDate.ShowCheckBox = True
        Me.dtpLTPayMadeFirIncDate.Size = New System.Drawing.Size(113, 21)
        Me.dtpLTPayMadeFirIncDate.TabIndex = 3
        '
        'optLTPayMadeMoAmtRiseYes
        '
        Me.optLTPayMadeMoAmtRiseYes.AutoSize = True
        Me.optLTPayMadeMoAmtRiseYes.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.optLTPayMadeMoAmtRiseYes.ForeColor = System.Drawing.Color.Black
        Me.optLTPayMadeMoAmtRiseYes.Location = New System.Drawing.Point(61, 21)
        Me.optLTPayMadeMoAmtRiseYes.Margin = New System.Windows.Forms.Padding(4)
        Me.optLTPayMadeMoAmtRiseYes.Name = "optLTPayMadeMoAmtRiseYes"
        Me.optLTPayMadeMoAmtRiseYes.Size = New System.Drawing.Size(46, 19)
        Me.optLTPayMadeMoAmtRiseYes.TabIndex = 1
        Me.optLTPayMadeMoAmtRiseYes.TabStop = True
        Me.optLTPayMadeMoAmtRiseYes.Text = "Yes"
        Me.optLTPayMadeMoAmtRiseYes.UseVisualStyleBackColor = True
        '
        'optLTPayMadeMoAmtRiseNo
        '
        Me.optLTPayMadeMoAmtRiseNo.AutoSize = True
        Me.optLTPayMadeMoAmtRiseNo.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.optLTPayMadeMoAmtRiseNo.ForeColor = System.Drawing.Color.Black
        Me.optLTPayMadeMoAmtRiseNo.Location = New System.Drawing.Point(13, 21)
        Me.optLTPayMadeMoAmtRiseNo.Margin = New System.Windows.Forms.Padding(4)
        Me.optLTPayMadeMoAmtRiseNo.Name = "optLTPayMadeMoAmtRiseNo"
        Me.optLTPayMadeMoAmtRiseNo.Size = New System.Drawing.Size(40, 19)
        Me.optLTPayMadeMoAmtRiseNo.TabIndex = 0
        Me.optLTPayMadeMoAmtRiseNo.TabStop = True
        Me.optLTPayMadeMoAmtRiseNo.Text = "No"
        Me.optLTPayMadeMoAmtRiseNo.UseVisualStyleBackColor = True
        '
        'uceLTPayMadeMoAmtRiseTo
        '
        UltraCurrencyEditor5Appearance.FontData.BoldAsString = "False"
        UltraCurrencyEditor5Appearance.FontData.Name = "Courier New"
        Me.uceLTPayMadeMoAmtRiseTo.Appearance = UltraCurrencyEditor5Appearance
        Me.uceLTPayMadeMoAmtRiseTo.Font = New System.Drawing.Font("Courier New", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.uceLTPayMadeMoAmtRiseTo.FormatString = "#,##0.00;-#,##0.00"
        Me.uceLTPayMadeMoAmtRiseTo.Location = New System.Drawing.Point(26, 47)
        Me.uceLTPayMadeMoAmtRiseTo.MaskInput = "-nnn,nnn,nnn.nn"
        Me.uceLTPayMadeMoAmtRiseTo.Name = "uceLTPayMadeMoAmtRiseTo"
        Me.uceLTPayMadeMoAmtRiseTo.PromptChar = Global.Microsoft.VisualBasic.ChrW(32)
        Me.uceLTPayMadeMoAmtRiseTo.Size = New System.Drawing.Size(112, 23)
        Me.uceLTPayMadeMoAmtRiseTo.TabIndex = 5
        Me.uceLTPayMadeMoAmtRiseTo.TabNavigation = Infragistics.Win.UltraWinMaskedEdit.MaskedEditTabNavigation.NextControl
        '
        'Label15
        '
        Me.Label15.AutoSize = True
        Me.Label15.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label15.ForeColor = System.Drawing.Color.Black
        Me.Label15.Location = New System.Drawing.Point(399, 23)
        Me.Label15.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label15.Name = "Label15"
        Me.Label15.Size = New System.Drawing.Size(240, 15)
        Me.Label15.TabIndex = 4
        Me.Label15.Text = "and the monthly amount owed can rise to"
        '
        'GroupBox4
        '
        Me.GroupBox4.Controls.Add(Me.optLTPrePayPenYes)
        Me.GroupBox4.Controls.Add(Me.optLTPrePayPenNo)
        Me.GroupBox4.Controls.Add(Me.uceLTPrePayPenMaxAmt)
        Me.GroupBox4.Controls.Add(Me.Label19)
        Me.GroupBox4.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.GroupBox4.Location = New System.Drawing.Point(3, 360)
        Me.GroupBox4.Name = "GroupBox4"
        Me.GroupBox4.Size = New System.Drawing.Size(735, 51)
        Me.GroupBox4.TabIndex = 17
        Me.GroupBox4.TabStop = False
        Me.GroupBox4.Text = "Does your loan have a prepayment penalty?"
        '
        'optLTPrePayPenYes
        '
        Me.optLTPrePayPenYes.AutoSize = True
        Me.optLTPrePayPenYes.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.optLTPrePayPenYes.ForeColor = System.Drawing.Color.Black
        Me.optLTPrePayPenYes.Location = New System.Drawing.Point(61, 21)
        Me.optLTPrePayPenYes.Margin = New System.Windows.Forms.Padding(4)
        Me.optLTPrePayPenYes.Name = "optLTPrePayPenYes"
        Me.optLTPrePayPenYes.Size = New System.Drawing.Size(46, 19)
        Me.optLTPrePayPenYes.TabIndex = 1
        Me.optLTPrePayPenYes.TabStop = True
        Me.optLTPrePayPenYes.Text = "Yes"
        Me.optLTPrePayPenYes.UseVisualStyleBackColor = True
        '
        'optLTPrePayPenNo
        '
        Me.optLTPrePayPenNo.AutoSize = True
        Me.optLTPrePayPenNo.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.optLTPrePayPenNo.ForeColor = System.Drawing.Color.Black
        Me.optLTPrePayPenNo.Location = New System.Drawing.Point(13, 21)
        Me.optLTPrePayPenNo.Margin = New System.Windows.Forms.Padding(4)
        Me.optLTPrePayPenNo.Name = "optLTPrePayPenNo"
        Me.optLTPrePayPenNo.Size = New System.Drawing.Size(40, 19)
        Me.optLTPrePayPenNo.TabIndex = 0
        Me.optLTPrePayPenNo.TabStop = True
        Me.optLTPrePayPenNo.Text = "No"
        Me.optLTPrePayPenNo.UseVisualStyleBackColor = True
        '
        'uceLTPrePayPenMaxAmt
        '
        UltraCurrencyEditor6Appearance.FontData.BoldAsString = "False"
        UltraCurrencyEditor6Appearance.FontData.Name = "Courier New"
        Me.uceLTPrePayPenMaxAmt.Appearance = UltraCurrencyEditor6Appearance
        Me.uceLTPrePayPenMaxAmt.Font = New System.Drawing.Font("Courier New", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.uceLTPrePayPenMaxAmt.FormatString = "#,##0.00;-#,##0.00"
        Me.uceLTPrePayPenMaxAmt.Location = New System.Drawing.Point(349, 20)
        Me.uceLTPrePayPenMaxAmt.MaskInput = "-nnn,nnn,nnn.nn"
        Me.uceLTPrePayPenMaxAmt.Name = "uceLTPrePayPenMaxAmt"
        Me.uceLTPrePayPenMaxAmt.PromptChar = Global.Microsoft.VisualBasic.ChrW(32)
        Me.uceLTPrePayPenMaxAmt.Size = New System.Drawing.Size(112, 23)
        Me.uceLTPrePayPenMaxAmt.TabIndex = 3
        Me.uceLTPrePayPenMaxAmt.TabNavigation = Infragistics.Win.UltraWinMaskedEdit.MaskedEditTabNavigation.NextControl
        '
        'Label19
        '
        Me.Label19.AutoSize = True
        Me.Label19.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label19.ForeColor = System.Drawing.Color.Black
        Me.Label19.Location = New System.Drawing.Point(110, 23)
        Me.Label19.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label19.Name = "Label19"
        Me.Label19.Size = New System.Drawing.Size(236, 15)
        Me.Label19.TabIndex = 2
        Me.Label19.Text = ", your maximum prepayment penalty is $"
        '
        'GroupBox5
        '
        Me.GroupBox5.Controls.Add(Me.txtLTBalPayDueIn)
        Me.GroupBox5.Controls.Add(Me.dtpLTBalPayDueOn)
        Me.GroupBox5.Controls.Add(Me.Label22)
        Me.GroupBox5.Controls.Add(Me.Label21)
        Me.GroupBox5.Controls.Add(Me.optLTBalPayYes)
        Me.GroupBox5.Controls.Add(Me.optLTBalPayNo)
        Me.GroupBox5.Controls.Add(Me.uceLTBalPayAmt)
        Me.GroupBox5.Controls.Add(Me.Label20)
        Me.GroupBox5.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.GroupBox5.Location = New System.Drawing.Point(3, 417)
        Me.GroupBox5.Name = "GroupBox5"
        Me.GroupBox5.Size = New System.Drawing.Size(735, 51)
        Me.GroupBox5.TabIndex = 18
        Me.GroupBox5.TabStop = False
        Me.GroupBox5.Text = "Does your loan have a balloon payment?"
        '
        'txtLTBalPayDueIn
        '
        Me.txtLTBalPayDueIn.Font = New System.Drawing.Font("Courier New", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtLTBalPayDueIn.Location = New System.Drawing.Point(463, 20)
        Me.txtLTBalPayDueIn.Margin = New System.Windows.Forms.Padding(4)
        Me.txtLTBalPayDueIn.MaxLength = 5
        Me.txtLTBalPayDueIn.Name = "txtLTBalPayDueIn"
        Me.txtLTBalPayDueIn.Size = New System.Drawing.Size(59, 21)
        Me.txtLTBalPayDueIn.TabIndex = 5
        '
        'dtpLTBalPayDueOn
        '
        Me.dtpLTBalPayDueOn.Font = New System.Drawing.Font("Courier New", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.dtpLTBalPayDueOn.Format = System.Windows.Forms.DateTimePickerFormat.[Short]
        Me.dtpLTBalPayDueOn.Location = New System.Drawing.Point(590, 20)
        Me.dtpLTBalPayDueOn.Name = "dtpLTBalPayDueOn"
        Me.dtpLTBalPayDueOn.ShowCheckBox = True
        Me.dtpLTBalPayDueOn.Size = New System.Drawing.Size(113, 21)
        Me.dtpLTBalPayDueOn.TabIndex = 7
        '
        'Label22
        '
        Me.Label22.AutoSize = True
        Me.Label22.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label22.ForeColor = System.Drawing.Color.Black
        Me.Label22.Location = New System.Drawing.Point(530, 23)
        Me.Label22.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label22.Name = "Label22"
        Me.Label22.Size = New System.Drawing.Size(56, 15)
        Me.Label22.TabIndex = 6
        Me.Label22.Text = "years on"
        '
        'Label21
        '
        Me.Label21.AutoSize = True
        Me.Label21.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label21.ForeColor = System.Drawing.Color.Black
        Me.Label21.Location = New System.Drawing.Point(422, 23)
        Me.Label21.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label21.Name = "Label21"
        Me.Label21.Size = New System.Drawing.Size(41, 15)
        Me.Label21.TabIndex = 4
        Me.Label21.Text = "due in"
        '
        'optLTBalPayYes
        '
        Me.optLTBalPayYes.AutoSize = True
        Me.optLTBalPayYes.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.optLTBalPayYes.ForeColor = System.Drawing.Color.Black
        Me.optLTBalPayYes.Location = New System.Drawing.Point(61, 21)
        Me.optLTBalPayYes.Margin = New System.Windows.Forms.Padding(4)
        Me.optLTBalPayYes.Name = "optLTBalPayYes"
        Me.optLTBalPayYes.Size = New System.Drawing.Size(46, 19)
        Me.optLTBalPayYes.TabIndex = 1
        Me.optLTBalPayYes.TabStop = True
        Me.optLTBalPayYes.Text = "Yes"
        Me.optLTBalPayYes.UseVisualStyleBackColor = True
        '
        'optLTBalPayNo
        '
        Me.optLTBalPayNo.AutoSize = True
        Me.optLTBalPayNo.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.optLTBalPayNo.ForeColor = System.Drawing.Color.Black
        Me.optLTBalPayNo.Location = New System.Drawing.Point(13, 21)
        Me.optLTBalPayNo.Margin = New System.Windows.Forms.Padding(4)
        Me.optLTBalPayNo.Name = "optLTBalPayNo"
        Me.optLTBalPayNo.Size = New System.Drawing.Size(40, 19)
        Me.optLTBalPayNo.TabIndex = 0
        Me.optLTBalPayNo.TabStop = True
        Me.optLTBalPayNo.Text = "No"
        Me.optLTBalPayNo.UseVisualStyleBackColor = True
        '
        'uceLTBalPayAmt
        '
        UltraCurrencyEditor7Appearance.FontData.BoldAsString = "False"
        UltraCurrencyEditor7Appearance.FontData.Name = "Courier New"
        Me.uceLTBalPayAmt.Appearance = UltraCurrencyEditor7Appearance
        Me.uceLTBalPayAmt.Font = New System.Drawing.Font("Courier New", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.uceLTBalPayAmt.FormatString = "#,##0.00;-#,##0.00"
        Me.uceLTBalPayAmt.Location = New System.Drawing.Point(307, 20)
        Me.uceLTBalPayAmt.MaskInput = "-nnn,nnn,nnn.nn"
        Me.uceLTBalPayAmt.Name = "uceLTBalPayAmt"
        Me.uceLTBalPayAmt.PromptChar = Global.Microsoft.VisualBasic.ChrW(32)
        Me.uceLTBalPayAmt.Size = New System.Drawing.Size(112, 23)
        Me.uceLTBalPayAmt.TabIndex = 3
        Me.uceLTBalPayAmt.TabNavigation = Infragistics.Win.UltraWinMaskedEdit.MaskedEditTabNavigation.NextControl
        '
        'Label20
        '
        Me.Label20.AutoSize = True
        Me.Label20.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label20.ForeColor = System.Drawing.Color.Black
        Me.Label20.Location = New System.Drawing.Point(110, 23)
        Me.Label20.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label20.Name = "Label20"
        Me.Label20.Size = New System.Drawing.Size(193, 15)
        Me.Label20.TabIndex = 2
        Me.Label20.Text = ", you have a balloon payment of $"
        '
        'GroupBox6
        '
        Me.GroupBox6.Controls.Add(Me.txtEscIt3Desc)
        Me.GroupBox6.Controls.Add(Me.chkEscIncIt3)
        Me.GroupBox6.Controls.Add(Me.txtEscIt2Desc)
        Me.GroupBox6.Controls.Add(Me.chkEscIncIt2)
        Me.GroupBox6.Controls.Add(Me.txtEscIt1Desc)
        Me.GroupBox6.Controls.Add(Me.chkEscIncIt1)
        Me.GroupBox6.Controls.Add(Me.chkEscIncHomIns)
        Me.GroupBox6.Controls.Add(Me.chkEscIncFloIns)
        Me.GroupBox6.Controls.Add(Me.chkEscIncProTax)
        Me.GroupBox6.Controls.Add(Me.Label25)
        Me.GroupBox6.Controls.Add(Me.uceLTEscTotMoAmt)
        Me.GroupBox6.Controls.Add(Me.Label24)
        Me.GroupBox6.Controls.Add(Me.optLTEscPayYes)
        Me.GroupBox6.Controls.Add(Me.optLTEscPayNo)
        Me.GroupBox6.Controls.Add(Me.uceLTEscAddPay)
        Me.GroupBox6.Controls.Add(Me.Label23)
        Me.GroupBox6.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.GroupBox6.Location = New System.Drawing.Point(3, 474)
        Me.GroupBox6.Name = "GroupBox6"
        Me.GroupBox6.Size = New System.Drawing.Size(735, 228)
        Me.GroupBox6.TabIndex = 19
        Me.GroupBox6.TabStop = False
        Me.GroupBox6.Text = "Total monthly amount owed including escrow account payments"
        '
        'txtEscIt3Desc
        '
        Me.txtEscIt3Desc.Font = New System.Drawing.Font("Courier New", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtEscIt3Desc.Location = New System.Drawing.Point(71, 200)
        Me.txtEscIt3Desc.Margin = New System.Windows.Forms.Padding(4)
        Me.txtEscIt3Desc.MaxLength = 26
        Me.txtEscIt3Desc.Name = "txtEscIt3Desc"
        Me.txtEscIt3Desc.Size = New System.Drawing.Size(373, 21)
        Me.txtEscIt3Desc.TabIndex = 15
        '
        'chkEscIncIt3
        '
        Me.chkEscIncIt3.AutoSize = True
        Me.chkEscIncIt3.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.chkEscIncIt3.Location = New System.Drawing.Point(49, 203)
        Me.chkEscIncIt3.Name = "chkEscIncIt3"
        Me.chkEscIncIt3.Size = New System.Drawing.Size(15, 14)
        Me.chkEscIncIt3.TabIndex = 14
        Me.chkEscIncIt3.UseVisualStyleBackColor = True
        '
        'txtEscIt2Desc
        '
        Me.txtEscIt2Desc.Font = New System.Drawing.Font("Courier New", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtEscIt2Desc.Location = New System.Drawing.Point(71, 171)
        Me.txtEscIt2Desc.Margin = New System.Windows.Forms.Padding(4)
        Me.txtEscIt2Desc.MaxLength = 26
        Me.txtEscIt2Desc.Name = "txtEscIt2Desc"
        Me.txtEscIt2Desc.Size = New System.Drawing.Size(373, 21)
        Me.txtEscIt2Desc.TabIndex = 13
        '
        'chkEscIncIt2
        '
        Me.chkEscIncIt2.AutoSize = True
        Me.chkEscIncIt2.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.chkEscIncIt2.Location = New System.Drawing.Point(49, 174)
        Me.chkEscIncIt2.Name = "chkEscIncIt2"
        Me.chkEscIncIt2.Size = New System.Drawing.Size(15, 14)
        Me.chkEscIncIt2.TabIndex = 12
        Me.chkEscIncIt2.UseVisualStyleBackColor = True
        '
        'txtEscIt1Desc
        '
        Me.txtEscIt1Desc.Font = New System.Drawing.Font("Courier New", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtEscIt1Desc.Location = New System.Drawing.Point(71, 142)
        Me.txtEscIt1Desc.Margin = New System.Windows.Forms.Padding(4)
        Me.txtEscIt1Desc.MaxLength = 26
        Me.txtEscIt1Desc.Name = "txtEscIt1Desc"
        Me.txtEscIt1Desc.Size = New System.Drawing.Size(373, 21)
        Me.txtEscIt1Desc.TabIndex = 11
        '
        'chkEscIncIt1
        '
        Me.chkEscIncIt1.AutoSize = True
        Me.chkEscIncIt1.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.chkEscIncIt1.Location = New System.Drawing.Point(49, 145)
        Me.chkEscIncIt1.Name = "chkEscIncIt1"
        Me.chkEscIncIt1.Size = New System.Drawing.Size(15, 14)
        Me.chkEscIncIt1.TabIndex = 10
        Me.chkEscIncIt1.UseVisualStyleBackColor = True
        '
        'chkEscIncHomIns
        '
        Me.chkEscIncHomIns.AutoSize = True
        Me.chkEscIncHomIns.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.chkEscIncHomIns.ForeColor = System.Drawing.Color.Black
        Me.chkEscIncHomIns.Location = New System.Drawing.Point(165, 116)
        Me.chkEscIncHomIns.Name = "chkEscIncHomIns"
        Me.chkEscIncHomIns.Size = New System.Drawing.Size(165, 19)
        Me.chkEscIncHomIns.TabIndex = 8
        Me.chkEscIncHomIns.Text = "Homeowner’s insurance"
        Me.chkEscIncHomIns.UseVisualStyleBackColor = True
        '
        'chkEscIncFloIns
        '
        Me.chkEscIncFloIns.AutoSize = True
        Me.chkEscIncFloIns.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.chkEscIncFloIns.ForeColor = System.Drawing.Color.Black
        Me.chkEscIncFloIns.Location = New System.Drawing.Point(336, 116)
        Me.chkEscIncFloIns.Name = "chkEscIncFloIns"
        Me.chkEscIncFloIns.Size = New System.Drawing.Size(116, 19)
        Me.chkEscIncFloIns.TabIndex = 9
        Me.chkEscIncFloIns.Text = "Flood insurance"
        Me.chkEscIncFloIns.UseVisualStyleBackColor = True
        '
        'chkEscIncProTax
        '
        Me.chkEscIncProTax.AutoSize = True
        Me.chkEscIncProTax.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.chkEscIncProTax.ForeColor = System.Drawing.Color.Black
        Me.chkEscIncProTax.Location = New System.Drawing.Point(49, 116)
        Me.chkEscIncProTax.Name = "chkEscIncProTax"
        Me.chkEscIncProTax.Size = New System.Drawing.Size(110, 19)
        Me.chkEscIncProTax.TabIndex = 7
        Me.chkEscIncProTax.Text = "Property taxes"
        Me.chkEscIncProTax.UseVisualStyleBackColor = True
        '
        'Label25
        '
        Me.Label25.AutoSize = True
        Me.Label25.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label25.ForeColor = System.Drawing.Color.Black
        Me.Label25.Location = New System.Drawing.Point(212, 88)
        Me.Label25.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label25.Name = "Label25"
        Me.Label25.Size = New System.Drawing.Size(508, 15)
        Me.Label25.TabIndex = 6
        Me.Label25.Text = ". This includes principal, interest, any mortgage insurance and any items checked be" & _
            "low:"
        '
        'uceLTEscTotMoAmt
        '
        UltraCurrencyEditor8Appearance.FontData.BoldAsString = "False"
        UltraCurrencyEditor8Appearance.FontData.Name = "Courier New"
        Me.uceLTEscTotMoAmt.Appearance = UltraCurrencyEditor8Appearance
        Me.uceLTEscTotMoAmt.Font = New System.Drawing.Font("Courier New", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.uceLTEscTotMoAmt.FormatString = "#,##0.00;-#,##0.00"
        Me.uceLTEscTotMoAmt.Location = New System.Drawing.Point(97, 84)
        Me.uceLTEscTotMoAmt.MaskInput = "-nnn,nnn,nnn.nn"
        Me.uceLTEscTotMoAmt.Name = "uceLTEscTotMoAmt"
        Me.uceLTEscTotMoAmt.PromptChar = Global.Microsoft.VisualBasic.ChrW(32)
        Me.uceLTEscTotMoAmt.Size = New System.Drawing.Size(112, 23)
        Me.uceLTEscTotMoAmt.TabIndex = 5
        Me.uceLTEscTotMoAmt.TabNavigation = Infragistics.Win.UltraWinMaskedEdit.MaskedEditTabNavigation.NextControl
        '
        'Label24
        '
        Me.Label24.AutoSize = True
        Me.Label24.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label24.ForeColor = System.Drawing.Color.Black
        Me.Label24.Location = New System.Drawing.Point(31, 88)
        Me.Label24.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label24.Name = "Label24"
        Me.Label24.Size = New System.Drawing.Size(62, 15)
        Me.Label24.TabIndex = 4
        Me.Label24.Text = "owed of $"
        '
        'optLTEscPayYes
        '
        Me.optLTEscPayYes.AutoSize = True
        Me.optLTEscPayYes.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.optLTEscPayYes.ForeColor = System.Drawing.Color.Black
        Me.optLTEscPayYes.Location = New System.Drawing.Point(13, 61)
        Me.optLTEscPayYes.Margin = New System.Windows.Forms.Padding(4)
        Me.optLTEscPayYes.Name = "optLTEscPayYes"
        Me.optLTEscPayYes.Size = New System.Drawing.Size(321, 19)
        Me.optLTEscPayYes.TabIndex = 1
        Me.optLTEscPayYes.TabStop = True
        Me.optLTEscPayYes.Text = "You have an additional monthly escrow payment of $"
        Me.optLTEscPayYes.UseVisualStyleBackColor = True
        '
        'optLTEscPayNo
        '
        Me.optLTEscPayNo.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.optLTEscPayNo.ForeColor = System.Drawing.Color.Black
        Me.optLTEscPayNo.Location = New System.Drawing.Point(13, 18)
        Me.optLTEscPayNo.Margin = New System.Windows.Forms.Padding(4)
        Me.optLTEscPayNo.Name = "optLTEscPayNo"
        Me.optLTEscPayNo.Size = New System.Drawing.Size(710, 35)
        Me.optLTEscPayNo.TabIndex = 0
        Me.optLTEscPayNo.TabStop = True
        Me.optLTEscPayNo.Text = "You do not have a monthly escrow payment for items, such as property taxes and ho" & _
            "meowner’s insurance. You must pay these items directly yourself."
        Me.optLTEscPayNo.UseVisualStyleBackColor = True
        '
        'uceLTEscAddPay
        '
        UltraCurrencyEditor9Appearance.FontData.BoldAsString = "False"
        UltraCurrencyEditor9Appearance.FontData.Name = "Courier New"
        Me.uceLTEscAddPay.Appearance = UltraCurrencyEditor9Appearance
        Me.uceLTEscAddPay.Font = New System.Drawing.Font("Courier New", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.uceLTEscAddPay.FormatString = "#,##0.00;-#,##0.00"
        Me.uceLTEscAddPay.Location = New System.Drawing.Point(337, 60)
        Me.uceLTEscAddPay.MaskInput = "-nnn,nnn,nnn.nn"
        Me.uceLTEscAddPay.Name = "uceLTEscAddPay"
        Me.uceLTEscAddPay.PromptChar = Global.Microsoft.VisualBasic.ChrW(32)
        Me.uceLTEscAddPay.Size = New System.Drawing.Size(112, 23)
        Me.uceLTEscAddPay.TabIndex = 2
        Me.uceLTEscAddPay.TabNavigation = Infragistics.Win.UltraWinMaskedEdit.MaskedEditTabNavigation.NextControl
        '
        'Label23
        '
        Me.Label23.AutoSize = True
        Me.Label23.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label23.ForeColor = System.Drawing.Color.Black
        Me.Label23.Location = New System.Drawing.Point(452, 63)
        Me.Label23.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label23.Name = "Label23"
        Me.Label23.Size = New System.Drawing.Size(250, 15)
        Me.Label23.TabIndex = 3
        Me.Label23.Text = "that results in a total initial monthly amount"
        '
        'Label27
        '
        Me.Label27.AutoSize = True
        Me.Label27.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label27.ForeColor = System.Drawing.Color.Black
        Me.Label27.Location = New System.Drawing.Point(722, 7)
        Me.Label27.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label27.Name = "Label27"
        Me.Label27.Size = New System.Drawing.Size(16, 15)
        Me.Label27.TabIndex = 6
        Me.Label27.Text = "%"
        '
        'txtLTLoTerm
        '
        Me.txtLTLoTerm.Font = New System.Drawing.Font("Courier New", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtLTLoTerm.Location = New System.Drawing.Point(394, 4)
        Me.txtLTLoTerm.Margin = New System.Windows.Forms.Padding(4)
        Me.txtLTLoTerm.MaxLength = 5
        Me.txtLTLoTerm.Name = "txtLTLoTerm"
        Me.txtLTLoTerm.Size = New System.Drawing.Size(59, 21)
        Me.txtLTLoTerm.TabIndex = 3
        '
        'txtLTInitialIntRt
        '
        Me.txtLTInitialIntRt.Font = New System.Drawing.Font("Courier New", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtLTInitialIntRt.Location = New System.Drawing.Point(651, 4)
        Me.txtLTInitialIntRt.Margin = New System.Windows.Forms.Padding(4)
        Me.txtLTInitialIntRt.MaxLength = 8
        Me.txtLTInitialIntRt.Name = "txtLTInitialIntRt"
        Me.txtLTInitialIntRt.Size = New System.Drawing.Size(67, 21)
        Me.txtLTInitialIntRt.TabIndex = 5
        '
        'ucLoanTerm
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(96.0!, 96.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Dpi
        Me.BackColor = System.Drawing.Color.White
        Me.Controls.Add(Me.txtLTInitialIntRt)
        Me.Controls.Add(Me.txtLTLoTerm)
        Me.Controls.Add(Me.Label27)
        Me.Controls.Add(Me.GroupBox6)
        Me.Controls.Add(Me.GroupBox5)
        Me.Controls.Add(Me.GroupBox4)
        Me.Controls.Add(Me.GroupBox3)
        Me.Controls.Add(Me.GroupBox2)
        Me.Controls.Add(Me.GroupBox1)
        Me.Controls.Add(Me.chkLTInitialMoPayMoIntIncluded)
        Me.Controls.Add(Me.chkLTInitialMoPayIntIncluded)
        Me.Controls.Add(Me.chkLTInitialMoPayPrinIncluded)
        Me.Controls.Add(Me.Label2)
        Me.Controls.Add(Me.uceLTInitialMoPay)
        Me.Controls.Add(Me.Label1)
        Me.Controls.Add(Me.uceLTInitialLoAmt)
        Me.Controls.Add(Me.Label150)
        Me.Controls.Add(Me.Label152)
        Me.Controls.Add(Me.Label156)
        Me.Font = New System.Drawing.Font("Courier New", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Name = "ucLoanTerm"
        Me.Size = New System.Drawing.Size(742, 705)
        CType(Me.uceLTInitialLoAmt, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.uceLTInitialMoPay, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.uceLTPayMadeBalMax, System.ComponentModel.ISupportInitialize).EndInit()
        Me.GroupBox1.ResumeLayout(False)
        Me.GroupBox1.PerformLayout()
        Me.GroupBox2.ResumeLayout(False)
        Me.GroupBox2.PerformLayout()
        Me.GroupBox3.ResumeLayout(False)
        Me.GroupBox3.PerformLayout()
        CType(Me.uceLTPayMadeMoAmtRiseMax, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.uceLTPayMadeMoAmtRiseTo, System.ComponentModel.ISupportInitialize).EndInit()
        Me.GroupBox4.ResumeLayout(False)
        Me.GroupBox4.PerformLayout()
        CType(Me.uceLTPrePayPenMaxAmt, System.ComponentModel.ISupportInitialize).EndInit()
        Me.GroupBox5.ResumeLayout(False)
        Me.GroupBox5.PerformLayout()
        CType(Me.uceLTBalPayAmt, System.ComponentModel.ISupportInitialize).EndInit()
        Me.GroupBox6.ResumeLayout(False)
        Me.GroupBox6.PerformLayout()
        CType(Me.uceLTEscTotMoAmt, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.uceLTEscAddPay, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents uceLTInitialLoAmt As Infragistics.Win.UltraWinEditors.UltraCurrencyEditor
    Friend WithEvents Label150 As System.Windows.Forms.Label
    Friend WithEvents Label152 As System.Windows.Forms.Label
    Friend WithEvents Label156 As System.Windows.Forms.Label
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents uceLTInitialMoPay As Infragistics.Win.UltraWinEditors.UltraCurrencyEditor
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents chkLTInitialMoPayPrinIncluded As System.Windows.Forms.CheckBox
    Friend WithEvents chkLTInitialMoPayIntIncluded As System.Windows.Forms.CheckBox
    Friend WithEvents chkLTInitialMoPayMoIntIncluded As System.Windows.Forms.CheckBox
    Friend WithEvents optLTIntRiseYes As System.Windows.Forms.RadioButton
    Friend WithEvents optLTIntRiseNo As System.Windows.Forms.RadioButton
    Friend WithEvents Label4 As System.Windows.Forms.Label
    Friend WithEvents Label5 As System.Windows.Forms.Label
    Friend WithEvents dtpLTIntFirstChangeDate As System.Windows.Forms.DateTimePicker
    Friend WithEvents Label7 As System.Windows.Forms.Label
    Friend WithEvents Label8 As System.Windows.Forms.Label
    Friend WithEvents Label9 As System.Windows.Forms.Label
    Friend WithEvents Label12 As System.Windows.Forms.Label
    Friend WithEvents Label13 As System.Windows.Forms.Label
    Friend WithEvents Label14 As System.Windows.Forms.Label
    Friend WithEvents uceLTPayMadeBalMax As Infragistics.Win.UltraWinEditors.UltraCurrencyEditor
    Friend WithEvents optLTPayMadeBalRiseNo As System.Windows.Forms.RadioButton
    Friend WithEvents optLTPayMadeBalRiseYes As System.Windows.Forms.RadioButton
    Friend WithEvents GroupBox1 As System.Windows.Forms.GroupBox
    Friend WithEvents Label16 As System.Windows.Forms.Label
    Friend WithEvents Label6 As System.Windows.Forms.Label
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents GroupBox2 As System.Windows.Forms.GroupBox
    Friend WithEvents GroupBox3 As System.Windows.Forms.GroupBox
    Friend WithEvents optLTPayMadeMoAmtRiseYes As System.Windows.Forms.RadioButton
    Friend WithEvents optLTPayMadeMoAmtRiseNo As System.Windows.Forms.RadioButton
    Friend WithEvents uceLTPayMadeMoAmtRiseTo As Infragistics.Win.UltraWinEditors.UltraCurrencyEditor
    Friend WithEvents Label15 As System.Windows.Forms.Label
    Friend WithEvents Label17 As System.Windows.Forms.Label
    Friend WithEvents dtpLTPayMadeFirIncDate As System.Windows.Forms.DateTimePicker
    Friend WithEvents uceLTPayMadeMoAmtRiseMax As Infragistics.Win.UltraWinEditors.UltraCurrencyEditor
    Friend WithEvents Label18 As System.Windows.Forms.Label
    Friend WithEvents GroupBox4 As System.Windows.Forms.GroupBox
    Friend WithEvents optLTPrePayPenYes As System.Windows.Forms.RadioButton
    Friend WithEvents optLTPrePayPenNo As System.Windows.Forms.RadioButton
    Friend WithEvents uceLTPrePayPenMaxAmt As Infragistics.Win.UltraWinEditors.UltraCurrencyEditor
    Friend WithEvents Label19 As System.Windows.Forms.Label
    Friend WithEvents GroupBox5 As System.Windows.Forms.GroupBox
    Friend WithEvents optLTBalPayYes As System.Windows.Forms.RadioButton
    Friend WithEvents optLTBalPayNo As System.Windows.Forms.RadioButton
    Friend WithEvents uceLTBalPayAmt As Infragistics.Win.UltraWinEditors.UltraCurrencyEditor
    Friend WithEvents Label20 As System.Windows.Forms.Label
    Friend WithEvents Label22 As System.Windows.Forms.Label
    Friend WithEvents Label21 As System.Windows.Forms.Label
    Friend WithEvents GroupBox6 As System.Windows.Forms.GroupBox
    Friend WithEvents optLTEscPayYes As System.Windows.Forms.RadioButton
    Friend WithEvents optLTEscPayNo As System.Windows.Forms.RadioButton
    Friend WithEvents uceLTEscAddPay As Infragistics.Win.UltraWinEditors.UltraCurrencyEditor
    Friend WithEvents Label23 As System.Windows.Forms.Label
    Friend WithEvents Label25 As System.Windows.Forms.Label
    Friend WithEvents uceLTEscTotMoAmt As Infragistics.Win.UltraWinEditors.UltraCurrencyEditor
    Friend WithEvents Label24 As System.Windows.Forms.Label
    Friend WithEvents chkEscIncHomIns As System.Windows.Forms.CheckBox
    Friend WithEvents chkEscIncFloIns As System.Windows.Forms.CheckBox
    Friend WithEvents chkEscIncProTax As System.Windows.Forms.CheckBox
    Friend WithEvents txtEscIt2Desc As System.Windows.Forms.TextBox
    Friend WithEvents chkEscIncIt2 As System.Windows.Forms.CheckBox
    Friend WithEvents txtEscIt1Desc As System.Windows.Forms.TextBox
    Friend WithEvents chkEscIncIt1 As System.Windows.Forms.CheckBox
    Friend WithEvents Label27 As System.Windows.Forms.Label
    Friend WithEvents cboPeriodType As System.Windows.Forms.ComboBox
    Friend WithEvents dtpLTIntChangeAfter As System.Windows.Forms.DateTimePicker
    Friend WithEvents dtpLTBalPayDueOn As System.Windows.Forms.DateTimePicker
    Friend WithEvents txtEscIt3Desc As System.Windows.Forms.TextBox
    Friend WithEvents chkEscIncIt3 As System.Windows.Forms.CheckBox
    Friend WithEvents txtLTLoTerm As System.Windows.Forms.TextBox
    Friend WithEvents txtLTInitialIntRt As System.Windows.Forms.TextBox
    Friend WithEvents txtLTIntRiseMaxPer As System.Windows.Forms.TextBox
    Friend WithEvents txtLTIntChangePeriod As System.Windows.Forms.TextBox
    Friend WithEvents txtLTIntChangePer As System.Windows.Forms.TextBox
    Friend WithEvents txtLTDurIntMax As System.Windows.Forms.TextBox
    Friend WithEvents txtLTDurIntMin As System.Windows.Forms.TextBox
    Friend WithEvents Label10 As System.Windows.Forms.Label
    Friend WithEvents txtLTBalPayDueIn As System.Windows.Forms.TextBox
End Class
