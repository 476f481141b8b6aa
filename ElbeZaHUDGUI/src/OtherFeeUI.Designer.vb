Imports System.Windows.Forms
Imports System.Drawing

<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class OtherFeeUI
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
        Dim Appearance7 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim Appearance9 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim Appearance8 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim Appearance4 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim Appearance1 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim Appearance17 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim Appearance15 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim Appearance11 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim Appearance12 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim Appearance5 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim Appearance2 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim Appearance6 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim Appearance10 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim Appearance13 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim Appearance14 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim Appearance16 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Me.txtPayee = New System.Windows.Forms.TextBox
        Me.lblPayee = New System.Windows.Forms.Label
        Me.Label8 = New System.Windows.Forms.Label
        Me.Label2 = New System.Windows.Forms.Label
        Me.Label4 = New System.Windows.Forms.Label
        Me.Label1 = New System.Windows.Forms.Label
        Me.Label3 = New System.Windows.Forms.Label
        Me.Label5 = New System.Windows.Forms.Label
        Me.Label6 = New System.Windows.Forms.Label
        Me.Label7 = New System.Windows.Forms.Label
        Me.Label9 = New System.Windows.Forms.Label
        Me.cboTier1AmtLimitType = New System.Windows.Forms.ComboBox
        Me.Label10 = New System.Windows.Forms.Label
        Me.Label11 = New System.Windows.Forms.Label
        Me.lblSellerPerMort = New System.Windows.Forms.Label
        Me.Label14 = New System.Windows.Forms.Label
        Me.Label15 = New System.Windows.Forms.Label
        Me.Label12 = New System.Windows.Forms.Label
        Me.Label13 = New System.Windows.Forms.Label
        Me.chkAutoCalculate = New System.Windows.Forms.CheckBox
        Me.uceT1UnitRateDeed = New Infragistics.Win.UltraWinEditors.UltraCurrencyEditor
        Me.uceT1UnitRateMort = New Infragistics.Win.UltraWinEditors.UltraCurrencyEditor
        Me.uceAmtDeed = New Infragistics.Win.UltraWinEditors.UltraCurrencyEditor
        Me.uceAmtMort = New Infragistics.Win.UltraWinEditors.UltraCurrencyEditor
        Me.uceMaxTaxDeed = New Infragistics.Win.UltraWinEditors.UltraCurrencyEditor
        Me.uceMaxTaxMort = New Infragistics.Win.UltraWinEditors.UltraCurrencyEditor
        Me.uceTotalAmtDeed = New Infragistics.Win.UltraWinEditors.UltraCurrencyEditor
        Me.uceTotalAmtMort = New Infragistics.Win.UltraWinEditors.UltraCurrencyEditor
        Me.uceT2UnitRateDeed = New Infragistics.Win.UltraWinEditors.UltraCurrencyEditor
        Me.uceT2UnitRateMort = New Infragistics.Win.UltraWinEditors.UltraCurrencyEditor
        Me.uceT1UnitSizeMort = New Infragistics.Win.UltraWinEditors.UltraCurrencyEditor
        Me.uceT1UnitSizeDeed = New Infragistics.Win.UltraWinEditors.UltraCurrencyEditor
        Me.uceT2UnitSizeDeed = New Infragistics.Win.UltraWinEditors.UltraCurrencyEditor
        Me.uceT2UnitSizeMort = New Infragistics.Win.UltraWinEditors.UltraCurrencyEditor
        Me.uceBuyerPerDeed = New Infragistics.Win.UltraWinEditors.UltraCurrencyEditor
        Me.uceBuyerPerMort = New Infragistics.Win.UltraWinEditors.UltraCurrencyEditor
        Me.lblSellerPerMirt = New System.Windows.Forms.Label
        Me.lblSellerPerDeed = New System.Windows.Forms.Label
        CType(Me.uceT1UnitRateDeed, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.uceT1UnitRateMort, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.uceAmtDeed, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.uceAmtMort, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.uceMaxTaxDeed, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.uceMaxTaxMort, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.uceTotalAmtDeed, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.uceTotalAmtMort, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.uceT2UnitRateDeed, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.uceT2UnitRateMort, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.uceT1UnitSizeMort, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.uceT1UnitSizeDeed, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.uceT2UnitSizeDeed, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.uceT2UnitSizeMort, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.uceBuyerPerDeed, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.uceBuyerPerMort, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'txtPayee
        '
        Me.txtPayee.AcceptsReturn = True
        Me.txtPayee.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.txtPayee.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtPayee.ForeColor = System.Drawing.SystemColors.WindowText
        Me.txtPayee.Location = New System.Drawing.Point(5, 212)
        Me.txtPayee.MaxLength = 40
        Me.txtPayee.Name = "txtPayee"
        Me.txtPayee.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.txtPayee.Size = New System.Drawing.Size(137, 20)
        Me.txtPayee.TabIndex = 34
        '
        'lblPayee
        '
        Me.lblPayee.AutoSize = True
        Me.lblPayee.BackColor = System.Drawing.Color.Transparent
        Me.lblPayee.Cursor = System.Windows.Forms.Cursors.Default
        Me.lblPayee.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblPayee.ForeColor = System.Drawing.SystemColors.ControlText
        Me.lblPayee.Location = New System.Drawing.Point(3, 195)
        Me.lblPayee.Name = "lblPayee"
        Me.lblPayee.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lblPayee.Size = New System.Drawing.Size(46, 13)
        Me.lblPayee.TabIndex = 28
        Me.lblPayee.Text = "Payee:"
        '
        'Label8
        '
        Me.Label8.AutoSize = True
        Me.Label8.BackColor = System.Drawing.Color.Transparent
        Me.Label8.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label8.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label8.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label8.Location = New System.Drawing.Point(265, 0)
        Me.Label8.Name = "Label8"
        Me.Label8.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label8.Size = New System.Drawing.Size(60, 13)
        Me.Label8.TabIndex = 1
        Me.Label8.Text = "Mortgage"
        '
        'Label2
        '
        Me.Label2.AutoSize = True
        Me.Label2.BackColor = System.Drawing.Color.Transparent
        Me.Label2.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label2.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label2.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label2.Location = New System.Drawing.Point(171, 0)
        Me.Label2.Name = "Label2"
        Me.Label2.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label2.Size = New System.Drawing.Size(37, 13)
        Me.Label2.TabIndex = 0
        Me.Label2.Text = "Deed"
        '
        'Label4
        '
        Me.Label4.AutoSize = True
        Me.Label4.BackColor = System.Drawing.Color.Transparent
        Me.Label4.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label4.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label4.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label4.Location = New System.Drawing.Point(2, 44)
        Me.Label4.Name = "Label4"
        Me.Label4.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label4.Size = New System.Drawing.Size(95, 13)
        Me.Label4.TabIndex = 5
        Me.Label4.Text = "Tier-1 Unit Size"
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.BackColor = System.Drawing.Color.Transparent
        Me.Label1.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label1.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label1.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label1.Location = New System.Drawing.Point(103, 169)
        Me.Label1.Name = "Label1"
        Me.Label1.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label1.Size = New System.Drawing.Size(39, 13)
        Me.Label1.TabIndex = 23
        Me.Label1.Text = "Buyer"
        Me.Label1.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'Label3
        '
        Me.Label3.AutoSize = True
        Me.Label3.BackColor = System.Drawing.Color.Transparent
        Me.Label3.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label3.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label3.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label3.Location = New System.Drawing.Point(2, 19)
        Me.Label3.Name = "Label3"
        Me.Label3.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label3.Size = New System.Drawing.Size(98, 13)
        Me.Label3.TabIndex = 2
        Me.Label3.Text = "Tier-1 Unit Rate"
        '
        'Label5
        '
        Me.Label5.AutoSize = True
        Me.Label5.BackColor = System.Drawing.Color.Transparent
        Me.Label5.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label5.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label5.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label5.Location = New System.Drawing.Point(2, 119)
        Me.Label5.Name = "Label5"
        Me.Label5.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label5.Size = New System.Drawing.Size(95, 13)
        Me.Label5.TabIndex = 16
        Me.Label5.Text = "Tier-2 Unit Size"
        '
        'Label6
        '
        Me.Label6.AutoSize = True
        Me.Label6.BackColor = System.Drawing.Color.Transparent
        Me.Label6.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label6.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label6.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label6.Location = New System.Drawing.Point(2, 92)
        Me.Label6.Name = "Label6"
        Me.Label6.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label6.Size = New System.Drawing.Size(98, 13)
        Me.Label6.TabIndex = 13
        Me.Label6.Text = "Tier-2 Unit Rate"
        '
        'Label7
        '
        Me.Label7.AutoSize = True
        Me.Label7.BackColor = System.Drawing.Color.Transparent
        Me.Label7.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label7.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label7.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label7.Location = New System.Drawing.Point(2, 144)
        Me.Label7.Name = "Label7"
        Me.Label7.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label7.Size = New System.Drawing.Size(135, 13)
        Me.Label7.TabIndex = 19
        Me.Label7.Text = "Max tax per instrument"
        '
        'Label9
        '
        Me.Label9.AutoSize = True
        Me.Label9.BackColor = System.Drawing.Color.Transparent
        Me.Label9.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label9.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label9.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label9.Location = New System.Drawing.Point(3, 69)
        Me.Label9.Name = "Label9"
        Me.Label9.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label9.Size = New System.Drawing.Size(29, 13)
        Me.Label9.TabIndex = 8
        Me.Label9.Text = "Use"
        '
        'cboTier1AmtLimitType
        '
        Me.cboTier1AmtLimitType.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cboTier1AmtLimitType.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cboTier1AmtLimitType.FormattingEnabled = True
        Me.cboTier1AmtLimitType.Location = New System.Drawing.Point(36, 66)
        Me.cboTier1AmtLimitType.Name = "cboTier1AmtLimitType"
        Me.cboTier1AmtLimitType.Size = New System.Drawing.Size(74, 21)
        Me.cboTier1AmtLimitType.TabIndex = 9
        '
        'Label10
        '
        Me.Label10.AutoSize = True
        Me.Label10.BackColor = System.Drawing.Color.Transparent
        Me.Label10.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label10.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label10.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label10.Location = New System.Drawing.Point(112, 69)
        Me.Label10.Name = "Label10"
        Me.Label10.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label10.Size = New System.Drawing.Size(27, 13)
        Me.Label10.TabIndex = 10
        Me.Label10.Text = "amt"
        '
        'Label11
        '
        Me.Label11.AutoSize = True
        Me.Label11.BackColor = System.Drawing.Color.Transparent
        Me.Label11.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label11.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label11.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label11.Location = New System.Drawing.Point(102, 195)
        Me.Label11.Name = "Label11"
        Me.Label11.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label11.Size = New System.Drawing.Size(39, 13)
        Me.Label11.TabIndex = 29
        Me.Label11.Text = "Seller"
        Me.Label11.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'lblSellerPerMort
        '
        Me.lblSellerPerMort.BackColor = System.Drawing.Color.Transparent
        Me.lblSellerPerMort.Cursor = System.Windows.Forms.Cursors.Default
        Me.lblSellerPerMort.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblSellerPerMort.ForeColor = System.Drawing.SystemColors.ControlText
        Me.lblSellerPerMort.Location = New System.Drawing.Point(253, 195)
        Me.lblSellerPerMort.Name = "lblSellerPerMort"
        Me.lblSellerPerMort.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lblSellerPerMort.Size = New System.Drawing.Size(50, 13)
        Me.lblSellerPerMort.TabIndex = 32
        Me.lblSellerPerMort.Text = "0"
        Me.lblSellerPerMort.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'Label14
        '
        Me.Label14.AutoSize = True
        Me.Label14.BackColor = System.Drawing.Color.Transparent
        Me.Label14.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label14.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label14.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label14.Location = New System.Drawing.Point(214, 171)
        Me.Label14.Name = "Label14"
        Me.Label14.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.Label14.Size = New System.Drawing.Size(16, 13)
        Me.Label14.TabIndex = 25
        Me.Label14.Text = "%"
        Me.Label14.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'Label15
        '
        Me.Label15.AutoSize = True
        Me.Label15.BackColor = System.Drawing.Color.Transparent
        Me.Label15.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label15.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label15.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label15.Location = New System.Drawing.Point(309, 171)
        Me.Label15.Name = "Label15"
        Me.Label15.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.Label15.Size = New System.Drawing.Size(16, 13)
        Me.Label15.TabIndex = 27
        Me.Label15.Text = "%"
        Me.Label15.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'Label12
        '
        Me.Label12.AutoSize = True
        Me.Label12.BackColor = System.Drawing.Color.Transparent
        Me.Label12.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label12.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label12.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label12.Location = New System.Drawing.Point(214, 195)
        Me.Label12.Name = "Label12"
        Me.Label12.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.Label12.Size = New System.Drawing.Size(16, 13)
        Me.Label12.TabIndex = 31
        Me.Label12.Text = "%"
        Me.Label12.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'Label13
        '
        Me.Label13.AutoSize = True
        Me.Label13.BackColor = System.Drawing.Color.Transparent
        Me.Label13.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label13.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label13.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label13.Location = New System.Drawing.Point(309, 195)
        Me.Label13.Name = "Label13"
        Me.Label13.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.Label13.Size = New System.Drawing.Size(16, 13)
        Me.Label13.TabIndex = 33
        Me.Label13.Text = "%"
        Me.Label13.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'chkAutoCalculate
        '
        Me.chkAutoCalculate.AutoSize = True
        Me.chkAutoCalculate.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.chkAutoCalculate.Location = New System.Drawing.Point(5, 167)
        Me.chkAutoCalculate.Name = "chkAutoCalculate"
        Me.chkAutoCalculate.Size = New System.Drawing.Size(101, 17)
        Me.chkAutoCalculate.TabIndex = 22
        Me.chkAutoCalculate.Text = "Auto calc tax"
        Me.chkAutoCalculate.UseVisualStyleBackColor = True
        '
        'uceT1UnitRateDeed
        '
        Appearance7.FontData.BoldAsString = "False"
        Appearance7.FontData.Name = "Courier New"
        Me.uceT1UnitRateDeed.Appearance = Appearance7
        Me.uceT1UnitRateDeed.Font = New System.Drawing.Font("Courier New", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.uceT1UnitRateDeed.FormatString = "#,##0.00000000;-#,##0.00000000"
        Me.uceT1UnitRateDeed.Location = New System.Drawing.Point(143, 16)
        Me.uceT1UnitRateDeed.MaskInput = "-n,nnn,nnn.nnnnnnnn"
        Me.uceT1UnitRateDeed.Name = "uceT1UnitRateDeed"
        Me.uceT1UnitRateDeed.PromptChar = Global.Microsoft.VisualBasic.ChrW(32)
        Me.uceT1UnitRateDeed.Size = New System.Drawing.Size(93, 23)
        Me.uceT1UnitRateDeed.TabIndex = 3
        Me.uceT1UnitRateDeed.TabNavigation = Infragistics.Win.UltraWinMaskedEdit.MaskedEditTabNavigation.NextControl
        '
        'uceT1UnitRateMort
        '
        Appearance9.FontData.BoldAsString = "False"
        Appearance9.FontData.Name = "Courier New"
        Me.uceT1UnitRateMort.Appearance = Appearance9
        Me.uceT1UnitRateMort.Font = New System.Drawing.Font("Courier New", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.uceT1UnitRateMort.FormatString = "#,##0.00000000;-#,##0.00000000"
        Me.uceT1UnitRateMort.Location = New System.Drawing.Point(238, 16)
        Me.uceT1UnitRateMort.MaskInput = "-n,nnn,nnn.nnnnnnnn"
        Me.uceT1UnitRateMort.Name = "uceT1UnitRateMort"
        Me.uceT1UnitRateMort.PromptChar = Global.Microsoft.VisualBasic.ChrW(32)
        Me.uceT1UnitRateMort.Size = New System.Drawing.Size(93, 23)
        Me.uceT1UnitRateMort.TabIndex = 4
        Me.uceT1UnitRateMort.TabNavigation = Infragistics.Win.UltraWinMaskedEdit.MaskedEditTabNavigation.NextControl
        '
        'uceAmtDeed
        '
        Appearance8.FontData.BoldAsString = "False"
        Appearance8.FontData.Name = "Courier New"
        Me.uceAmtDeed.Appearance = Appearance8
        Me.uceAmtDeed.Font = New System.Drawing.Font("Courier New", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.uceAmtDeed.FormatString = "#,##0.00;-#,##0.00"
        Me.uceAmtDeed.Location = New System.Drawing.Point(143, 66)
        Me.uceAmtDeed.MaskInput = "-n,nnn,nnn.nn"
        Me.uceAmtDeed.Name = "uceAmtDeed"
        Me.uceAmtDeed.PromptChar = Global.Microsoft.VisualBasic.ChrW(32)
        Me.uceAmtDeed.Size = New System.Drawing.Size(93, 23)
        Me.uceAmtDeed.TabIndex = 11
        Me.uceAmtDeed.TabNavigation = Infragistics.Win.UltraWinMaskedEdit.MaskedEditTabNavigation.NextControl
        '
        'uceAmtMort
        '
        Appearance4.FontData.BoldAsString = "False"
        Appearance4.FontData.Name = "Courier New"
        Me.uceAmtMort.Appearance = Appearance4
        Me.uceAmtMort.Font = New System.Drawing.Font("Courier New", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.uceAmtMort.FormatString = "#,##0.00;-#,##0.00"
        Me.uceAmtMort.Location = New System.Drawing.Point(238, 66)
        Me.uceAmtMort.MaskInput = "-n,nnn,nnn.nn"
        Me.uceAmtMort.Name = "uceAmtMort"
        Me.uceAmtMort.PromptChar = Global.Microsoft.VisualBasic.ChrW(32)
        Me.uceAmtMort.Size = New System.Drawing.Size(93, 23)
        Me.uceAmtMort.TabIndex = 12
        Me.uceAmtMort.TabNavigation = Infragistics.Win.UltraWinMaskedEdit.MaskedEditTabNavigation.NextControl
        '
        'uceMaxTaxDeed
        '
        Appearance1.FontData.BoldAsString = "False"
        Appearance1.FontData.Name = "Courier New"
        Me.uceMaxTaxDeed.Appearance = Appearance1
        Me.uceMaxTaxDeed.Font = New System.Drawing.Font("Courier New", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.uceMaxTaxDeed.FormatString = "#,##0.00;-#,##0.00"
        Me.uceMaxTaxDeed.Location = New System.Drawing.Point(143, 141)
        Me.uceMaxTaxDeed.MaskInput = "-n,nnn,nnn.nn"
        Me.uceMaxTaxDeed.Name = "uceMaxTaxDeed"
        Me.uceMaxTaxDeed.PromptChar = Global.Microsoft.VisualBasic.ChrW(32)
        Me.uceMaxTaxDeed.Size = New System.Drawing.Size(93, 23)
        Me.uceMaxTaxDeed.TabIndex = 20
        Me.uceMaxTaxDeed.TabNavigation = Infragistics.Win.UltraWinMaskedEdit.MaskedEditTabNavigation.NextControl
        '
        'uceMaxTaxMort
        '
        Appearance17.FontData.BoldAsString = "False"
        Appearance17.FontData.Name = "Courier New"
        Me.uceMaxTaxMort.Appearance = Appearance17
        Me.uceMaxTaxMort.Font = New System.Drawing.Font("Courier New", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.uceMaxTaxMort.FormatString = "#,##0.00;-#,##0.00"
        Me.uceMaxTaxMort.Location = New System.Drawing.Point(238, 141)
        Me.uceMaxTaxMort.MaskInput = "-n,nnn,nnn.nn"
        Me.uceMaxTaxMort.Name = "uceMaxTaxMort"
        Me.uceMaxTaxMort.PromptChar = Global.Microsoft.VisualBasic.ChrW(32)
        Me.uceMaxTaxMort.Size = New System.Drawing.Size(93, 23)
        Me.uceMaxTaxMort.TabIndex = 21
        Me.uceMaxTaxMort.TabNavigation = Infragistics.Win.UltraWinMaskedEdit.MaskedEditTabNavigation.NextControl
        '
        'uceTotalAmtDeed
        '
        Appearance15.FontData.BoldAsString = "False"
        Appearance15.FontData.Name = "Courier New"
        Me.uceTotalAmtDeed.Appearance = Appearance15
        Me.uceTotalAmtDeed.Font = New System.Drawing.Font("Courier New", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.uceTotalAmtDeed.FormatString = "#,##0.00;-#,##0.00"
        Me.uceTotalAmtDeed.Location = New System.Drawing.Point(144, 211)
        Me.uceTotalAmtDeed.MaskInput = "-nnn,nnn,nnn.nn"
        Me.uceTotalAmtDeed.Name = "uceTotalAmtDeed"
        Me.uceTotalAmtDeed.PromptChar = Global.Microsoft.VisualBasic.ChrW(32)
        Me.uceTotalAmtDeed.Size = New System.Drawing.Size(92, 23)
        Me.uceTotalAmtDeed.TabIndex = 35
        Me.uceTotalAmtDeed.TabNavigation = Infragistics.Win.UltraWinMaskedEdit.MaskedEditTabNavigation.NextControl
        '
        'uceTotalAmtMort
        '
        Appearance11.FontData.BoldAsString = "False"
        Appearance11.FontData.Name = "Courier New"
        Me.uceTotalAmtMort.Appearance = Appearance11
        Me.uceTotalAmtMort.Font = New System.Drawing.Font("Courier New", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.uceTotalAmtMort.FormatString = "#,##0.00;-#,##0.00"
        Me.uceTotalAmtMort.Location = New System.Drawing.Point(239, 211)
        Me.uceTotalAmtMort.MaskInput = "-nnn,nnn,nnn.nn"
        Me.uceTotalAmtMort.Name = "uceTotalAmtMort"
        Me.uceTotalAmtMort.PromptChar = Global.Microsoft.VisualBasic.ChrW(32)
        Me.uceTotalAmtMort.Size = New System.Drawing.Size(92, 23)
        Me.uceTotalAmtMort.TabIndex = 36
        Me.uceTotalAmtMort.TabNavigation = Infragistics.Win.UltraWinMaskedEdit.MaskedEditTabNavigation.NextControl
        '
        'uceT2UnitRateDeed
        '
        Appearance12.FontData.BoldAsString = "False"
        Appearance12.FontData.Name = "Courier New"
        Me.uceT2UnitRateDeed.Appearance = Appearance12
        Me.uceT2UnitRateDeed.Font = New System.Drawing.Font("Courier New", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.uceT2UnitRateDeed.FormatString = "#,##0.00000000;-#,##0.00000000"
        Me.uceT2UnitRateDeed.Location = New System.Drawing.Point(143, 91)
        Me.uceT2UnitRateDeed.MaskInput = "-n,nnn,nnn.nnnnnnnn"
        Me.uceT2UnitRateDeed.Name = "uceT2UnitRateDeed"
        Me.uceT2UnitRateDeed.PromptChar = Global.Microsoft.VisualBasic.ChrW(32)
        Me.uceT2UnitRateDeed.Size = New System.Drawing.Size(93, 23)
        Me.uceT2UnitRateDeed.TabIndex = 14
        Me.uceT2UnitRateDeed.TabNavigation = Infragistics.Win.UltraWinMaskedEdit.MaskedEditTabNavigation.NextControl
        '
        'uceT2UnitRateMort
        '
        Appearance5.FontData.BoldAsString = "False"
        Appearance5.FontData.Name = "Courier New"
        Me.uceT2UnitRateMort.Appearance = Appearance5
        Me.uceT2UnitRateMort.Font = New System.Drawing.Font("Courier New", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.uceT2UnitRateMort.FormatString = "#,##0.00000000;-#,##0.00000000"
        Me.uceT2UnitRateMort.Location = New System.Drawing.Point(238, 91)
        Me.uceT2UnitRateMort.MaskInput = "-n,nnn,nnn.nnnnnnnn"
        Me.uceT2UnitRateMort.Name = "uceT2UnitRateMort"
        Me.uceT2UnitRateMort.PromptChar = Global.Microsoft.VisualBasic.ChrW(32)
        Me.uceT2UnitRateMort.Size = New System.Drawing.Size(93, 23)
        Me.uceT2UnitRateMort.TabIndex = 15
        Me.uceT2UnitRateMort.TabNavigation = Infragistics.Win.UltraWinMaskedEdit.MaskedEditTabNavigation.NextControl
        '
        'uceT1UnitSizeMort
        '
        Appearance2.FontData.BoldAsString = "False"
        Appearance2.FontData.Name = "Courier New"
        Me.uceT1UnitSizeMort.Appearance = Appearance2
        Me.uceT1UnitSizeMort.Font = New System.Drawing.Font("Courier New", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.uceT1UnitSizeMort.FormatString = "#,##0.00000000;#,##0.00000000"
        Me.uceT1UnitSizeMort.Location = New System.Drawing.Point(238, 41)
        Me.uceT1UnitSizeMort.MaskInput = "nn,nnn.nnnnnnnn"
        Me.uceT1UnitSizeMort.Name = "uceT1UnitSizeMort"
        Me.uceT1UnitSizeMort.PromptChar = Global.Microsoft.VisualBasic.ChrW(32)
        Me.uceT1UnitSizeMort.Size = New System.Drawing.Size(93, 23)
        Me.uceT1UnitSizeMort.TabIndex = 7
        Me.uceT1UnitSizeMort.TabNavigation = Infragistics.Win.UltraWinMaskedEdit.MaskedEditTabNavigation.NextControl
        '
        'uceT1UnitSizeDeed
        '
        Appearance13.FontData.BoldAsString = "False"
        Appearance13.FontData.Name = "Courier New"
        Me.uceT1UnitSizeDeed.Appearance = Appearance13
        Me.uceT1UnitSizeDeed.Font = New System.Drawing.Font("Courier New", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.uceT1UnitSizeDeed.FormatString = "#,##0.00000000;#,##0.00000000"
        Me.uceT1UnitSizeDeed.Location = New System.Drawing.Point(143, 41)
        Me.uceT1UnitSizeDeed.MaskInput = "nn,nnn.nnnnnnnn"
        Me.uceT1UnitSizeDeed.Name = "uceT1UnitSizeDeed"
        Me.uceT1UnitSizeDeed.PromptChar = Global.Microsoft.VisualBasic.ChrW(32)
        Me.uceT1UnitSizeDeed.Size = New System.Drawing.Size(93, 23)
        Me.uceT1UnitSizeDeed.TabIndex = 6
        Me.uceT1UnitSizeDeed.TabNavigation = Infragistics.Win.UltraWinMaskedEdit.MaskedEditTabNavigation.NextControl
        '
        'uceT2UnitSizeDeed
        '
        Appearance10.FontData.BoldAsString = "False"
        Appearance10.FontData.Name = "Courier New"
        Me.uceT2UnitSizeDeed.Appearance = Appearance10
        Me.uceT2UnitSizeDeed.Font = New System.Drawing.Font("Courier New", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.uceT2UnitSizeDeed.FormatString = "#,##0.00000000;#,##0.00000000"
        Me.uceT2UnitSizeDeed.Location = New System.Drawing.Point(143, 116)
        Me.uceT2UnitSizeDeed.MaskInput = "nn,nnn.nnnnnnnn"
        Me.uceT2UnitSizeDeed.Name = "uceT2UnitSizeDeed"
        Me.uceT2UnitSizeDeed.PromptChar = Global.Microsoft.VisualBasic.ChrW(32)
        Me.uceT2UnitSizeDeed.Size = New System.Drawing.Size(93, 23)
        Me.uceT2UnitSizeDeed.TabIndex = 17
        Me.uceT2UnitSizeDeed.TabNavigation = Infragistics.Win.UltraWinMaskedEdit.MaskedEditTabNavigation.NextControl
        '
        'uceT2UnitSizeMort
        '
        Appearance16.FontData.BoldAsString = "False"
        Appearance16.FontData.Name = "Courier New"
        Me.uceT2UnitSizeMort.Appearance = Appearance16
        Me.uceT2UnitSizeMort.Font = New System.Drawing.Font("Courier New", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.uceT2UnitSizeMort.FormatString = "#,##0.00000000;#,##0.00000000"
        Me.uceT2UnitSizeMort.Location = New System.Drawing.Point(238, 116)
        Me.uceT2UnitSizeMort.MaskInput = "nn,nnn.nnnnnnnn"
        Me.uceT2UnitSizeMort.Name = "uceT2UnitSizeMort"
        Me.uceT2UnitSizeMort.PromptChar = Global.Microsoft.VisualBasic.ChrW(32)
        Me.uceT2UnitSizeMort.Size = New System.Drawing.Size(93, 23)
        Me.uceT2UnitSizeMort.TabIndex = 18
        Me.uceT2UnitSizeMort.TabNavigation = Infragistics.Win.UltraWinMaskedEdit.MaskedEditTabNavigation.NextControl
        '
        'uceBuyerPerDeed
        '
        Appearance6.FontData.BoldAsString = "False"
        Appearance6.FontData.Name = "Courier New"
        Me.uceBuyerPerDeed.Appearance = Appearance6
        Me.uceBuyerPerDeed.Font = New System.Drawing.Font("Courier New", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.uceBuyerPerDeed.FormatString = "##0.00;"
        Me.uceBuyerPerDeed.Location = New System.Drawing.Point(143, 167)
        Me.uceBuyerPerDeed.MaskInput = "nnn.nn"
        Me.uceBuyerPerDeed.MaxValue = New Decimal(New Integer() {100, 0, 0, 0})
        Me.uceBuyerPerDeed.Name = "uceBuyerPerDeed"
        Me.uceBuyerPerDeed.PromptChar = Global.Microsoft.VisualBasic.ChrW(32)
        Me.uceBuyerPerDeed.Size = New System.Drawing.Size(65, 23)
        Me.uceBuyerPerDeed.TabIndex = 24
        Me.uceBuyerPerDeed.TabNavigation = Infragistics.Win.UltraWinMaskedEdit.MaskedEditTabNavigation.NextControl
        '
        'uceBuyerPerMort
        '
        Appearance14.FontData.BoldAsString = "False"
        Appearance14.FontData.Name = "Courier New"
        Me.uceBuyerPerMort.Appearance = Appearance14
        Me.uceBuyerPerMort.Font = New System.Drawing.Font("Courier New", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.uceBuyerPerMort.FormatString = "##0.00;"
        Me.uceBuyerPerMort.Location = New System.Drawing.Point(238, 167)
        Me.uceBuyerPerMort.MaskInput = "nnn.nn"
        Me.uceBuyerPerMort.MaxValue = New Decimal(New Integer() {100, 0, 0, 0})
        Me.uceBuyerPerMort.Name = "uceBuyerPerMort"
        Me.uceBuyerPerMort.PromptChar = Global.Microsoft.VisualBasic.ChrW(32)
        Me.uceBuyerPerMort.Size = New System.Drawing.Size(65, 23)
        Me.uceBuyerPerMort.TabIndex = 26
        Me.uceBuyerPerMort.TabNavigation = Infragistics.Win.UltraWinMaskedEdit.MaskedEditTabNavigation.NextControl
        '
        'lblSellerPerMirt
        '
        Me.lblSellerPerMirt.AutoSize = True
        Me.lblSellerPerMirt.BackColor = System.Drawing.Color.Transparent
        Me.lblSellerPerMirt.Cursor = System.Windows.Forms.Cursors.Default
        Me.lblSellerPerMirt.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblSellerPerMirt.ForeColor = System.Drawing.SystemColors.ControlText
        Me.lblSellerPerMirt.Location = New System.Drawing.Point(235, 195)
        Me.lblSellerPerMirt.Name = "lblSellerPerMirt"
        Me.lblSellerPerMirt.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lblSellerPerMirt.Size = New System.Drawing.Size(14, 13)
        Me.lblSellerPerMirt.TabIndex = 56
        Me.lblSellerPerMirt.Text = "0"
        Me.lblSellerPerMirt.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'lblSellerPerDeed
        '
        Me.lblSellerPerDeed.BackColor = System.Drawing.Color.Transparent
        Me.lblSellerPerDeed.Cursor = System.Windows.Forms.Cursors.Default
        Me.lblSellerPerDeed.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblSellerPerDeed.ForeColor = System.Drawing.SystemColors.ControlText
        Me.lblSellerPerDeed.Location = New System.Drawing.Point(150, 195)
        Me.lblSellerPerDeed.Name = "lblSellerPerDeed"
        Me.lblSellerPerDeed.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lblSellerPerDeed.Size = New System.Drawing.Size(56, 13)
        Me.lblSellerPerDeed.TabIndex = 30
        Me.lblSellerPerDeed.Text = "100"
        Me.lblSellerPerDeed.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'OtherFeeUI
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(96.0!, 96.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Dpi
        Me.Controls.Add(Me.uceTotalAmtMort)
        Me.Controls.Add(Me.uceTotalAmtDeed)
        Me.Controls.Add(Me.uceBuyerPerMort)
        Me.Controls.Add(Me.uceBuyerPerDeed)
        Me.Controls.Add(Me.uceMaxTaxMort)
        Me.Controls.Add(Me.uceMaxTaxDeed)
        Me.Controls.Add(Me.uceT2UnitRateMort)
        Me.Controls.Add(Me.uceT2UnitRateDeed)
        Me.Controls.Add(Me.uceAmtMort)
        Me.Controls.Add(Me.uceAmtDeed)
        Me.Controls.Add(Me.uceT1UnitRateMort)
        Me.Controls.Add(Me.uceT2UnitSizeMort)
        Me.Controls.Add(Me.uceT2UnitSizeDeed)
        Me.Controls.Add(Me.uceT1UnitSizeMort)
        Me.Controls.Add(Me.uceT1UnitSizeDeed)
        Me.Controls.Add(Me.uceT1UnitRateDeed)
        Me.Controls.Add(Me.chkAutoCalculate)
        Me.Controls.Add(Me.lblSellerPerMort)
        Me.Controls.Add(Me.lblSellerPerDeed)
        Me.Controls.Add(Me.Label11)
        Me.Controls.Add(Me.cboTier1AmtLimitType)
        Me.Controls.Add(Me.Label10)
        Me.Controls.Add(Me.Label9)
        Me.Controls.Add(Me.Label7)
        Me.Controls.Add(Me.Label5)
        Me.Controls.Add(Me.Label6)
        Me.Controls.Add(Me.Label4)
        Me.Controls.Add(Me.Label13)
        Me.Controls.Add(Me.Label15)
        Me.Controls.Add(Me.Label12)
        Me.Controls.Add(Me.Label14)
        Me.Controls.Add(Me.Label1)
        Me.Controls.Add(Me.Label3)
        Me.Controls.Add(Me.Label8)
        Me.Controls.Add(Me.Label2)
        Me.Controls.Add(Me.txtPayee)
        Me.Controls.Add(Me.lblPayee)
        Me.Name = "OtherFeeUI"
        Me.Size = New System.Drawing.Size(335, 237)
        CType(Me.uceT1UnitRateDeed, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.uceT1UnitRateMort, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.uceAmtDeed, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.uceAmtMort, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.uceMaxTaxDeed, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.uceMaxTaxMort, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.uceTotalAmtDeed, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.uceTotalAmtMort, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.uceT2UnitRateDeed, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.uceT2UnitRateMort, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.uceT1UnitSizeMort, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.uceT1UnitSizeDeed, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.uceT2UnitSizeDeed, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.uceT2UnitSizeMort, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.uceBuyerPerDeed, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.uceBuyerPerMort, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub

    Public WithEvents txtPayee As System.Windows.Forms.TextBox
    Public WithEvents lblPayee As System.Windows.Forms.Label
    Public WithEvents Label8 As System.Windows.Forms.Label
    Public WithEvents Label2 As System.Windows.Forms.Label
    Public WithEvents Label4 As System.Windows.Forms.Label
    Public WithEvents Label1 As System.Windows.Forms.Label
    Public WithEvents Label3 As System.Windows.Forms.Label
    Public WithEvents Label5 As System.Windows.Forms.Label
    Public WithEvents Label6 As System.Windows.Forms.Label
    Public WithEvents Label7 As System.Windows.Forms.Label
    Public WithEvents Label9 As System.Windows.Forms.Label
    Friend WithEvents cboTier1AmtLimitType As System.Windows.Forms.ComboBox
    Public WithEvents Label10 As System.Windows.Forms.Label
    Public WithEvents Label11 As System.Windows.Forms.Label
    Public WithEvents lblSellerPerMort As System.Windows.Forms.Label
    Public WithEvents Label14 As System.Windows.Forms.Label
    Public WithEvents Label15 As System.Windows.Forms.Label
    Public WithEvents Label12 As System.Windows.Forms.Label
    Public WithEvents Label13 As System.Windows.Forms.Label
    Friend WithEvents chkAutoCalculate As System.Windows.Forms.CheckBox
    Friend WithEvents uceT1UnitRateDeed As Infragistics.Win.UltraWinEditors.UltraCurrencyEditor
    Friend WithEvents uceT1UnitRateMort As Infragistics.Win.UltraWinEditors.UltraCurrencyEditor
    Friend WithEvents uceAmtDeed As Infragistics.Win.UltraWinEditors.UltraCurrencyEditor
    Friend WithEvents uceAmtMort As Infragistics.Win.UltraWinEditors.UltraCurrencyEditor
    Friend WithEvents uceMaxTaxDeed As Infragistics.Win.UltraWinEditors.UltraCurrencyEditor
    Friend WithEvents uceMaxTaxMort As Infragistics.Win.UltraWinEditors.UltraCurrencyEditor
    Friend WithEvents uceTotalAmtDeed As Infragistics.Win.UltraWinEditors.UltraCurrencyEditor
    Friend WithEvents uceTotalAmtMort As Infragistics.Win.UltraWinEditors.UltraCurrencyEditor
    Friend WithEvents uceT2UnitRateDeed As Infragistics.Win.UltraWinEditors.UltraCurrencyEditor
    Friend WithEvents uceT2UnitRateMort As Infragistics.Win.UltraWinEditors.UltraCurrencyEditor
    Friend WithEvents uceT1UnitSizeMort As Infragistics.Win.UltraWinEditors.UltraCurrencyEditor
    Friend WithEvents uceT1UnitSizeDeed As Infragistics.Win.UltraWinEditors.UltraCurrencyEditor
    Friend WithEvents uceT2UnitSizeDeed As Infragistics.Win.UltraWinEditors.UltraCurrencyEditor
    Friend WithEvents uceT2UnitSizeMort As Infragistics.Win.UltraWinEditors.UltraCurrencyEditor
    Friend WithEvents uceBuyerPerDeed As Infragistics.Win.UltraWinEditors.UltraCurrencyEditor
    Friend WithEvents uceBuyerPerMort As Infragistics.Win.UltraWinEditors.UltraCurrencyEditor
    Public WithEvents lblSellerPerMirt As System.Windows.Forms.Label
    Public WithEvents lblSellerPerDeed As System.Windows.Forms.Label

End Class
