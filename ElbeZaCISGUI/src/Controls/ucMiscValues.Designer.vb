#Region " Option Statements "

Option Explicit On

#End Region

Namespace Controls
<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class ucMiscValues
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
        Dim Appearance4 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim Appearance5 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim Appearance6 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim Appearance7 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim Appearance8 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim Appearance9 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim Appearance10 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Me.GroupBox26 = New System.Windows.Forms.GroupBox
        Me.dtpMiscDate10 = New System.Windows.Forms.DateTimePicker
        Me.Label294 = New System.Windows.Forms.Label
        Me.dtpMiscDate9 = New System.Windows.Forms.DateTimePicker
        Me.Label295 = New System.Windows.Forms.Label
        Me.dtpMiscDate8 = New System.Windows.Forms.DateTimePicker
        Me.Label292 = New System.Windows.Forms.Label
        Me.dtpMiscDate7 = New System.Windows.Forms.DateTimePicker
        Me.Label293 = New System.Windows.Forms.Label
        Me.dtpMiscDate6 = New System.Windows.Forms.DateTimePicker
        Me.Label290 = New System.Windows.Forms.Label
        Me.dtpMiscDate5 = New System.Windows.Forms.DateTimePicker
        Me.Label291 = New System.Windows.Forms.Label
        Me.dtpMiscDate4 = New System.Windows.Forms.DateTimePicker
        Me.Label288 = New System.Windows.Forms.Label
        Me.dtpMiscDate3 = New System.Windows.Forms.DateTimePicker
        Me.Label289 = New System.Windows.Forms.Label
        Me.dtpMiscDate2 = New System.Windows.Forms.DateTimePicker
        Me.Label287 = New System.Windows.Forms.Label
        Me.dtpMiscDate1 = New System.Windows.Forms.DateTimePicker
        Me.Label286 = New System.Windows.Forms.Label
        Me.uceMiscNum10 = New Infragistics.Win.UltraWinEditors.UltraCurrencyEditor
        Me.Label284 = New System.Windows.Forms.Label
        Me.uceMiscNum9 = New Infragistics.Win.UltraWinEditors.UltraCurrencyEditor
        Me.Label285 = New System.Windows.Forms.Label
        Me.uceMiscNum8 = New Infragistics.Win.UltraWinEditors.UltraCurrencyEditor
        Me.Label282 = New System.Windows.Forms.Label
        Me.uceMiscNum7 = New Infragistics.Win.UltraWinEditors.UltraCurrencyEditor
        Me.Label283 = New System.Windows.Forms.Label
        Me.uceMiscNum6 = New Infragistics.Win.UltraWinEditors.UltraCurrencyEditor
        Me.Label280 = New System.Windows.Forms.Label
        Me.uceMiscNum5 = New Infragistics.Win.UltraWinEditors.UltraCurrencyEditor
        Me.Label281 = New System.Windows.Forms.Label
        Me.uceMiscNum4 = New Infragistics.Win.UltraWinEditors.UltraCurrencyEditor
        Me.Label278 = New System.Windows.Forms.Label
        Me.uceMiscNum3 = New Infragistics.Win.UltraWinEditors.UltraCurrencyEditor
        Me.Label279 = New System.Windows.Forms.Label
        Me.uceMiscNum2 = New Infragistics.Win.UltraWinEditors.UltraCurrencyEditor
        Me.Label277 = New System.Windows.Forms.Label
        Me.Label275 = New System.Windows.Forms.Label
        Me.txtMiscText10 = New System.Windows.Forms.TextBox
        Me.Label276 = New System.Windows.Forms.Label
        Me.txtMiscText9 = New System.Windows.Forms.TextBox
        Me.Label269 = New System.Windows.Forms.Label
        Me.txtMiscText8 = New System.Windows.Forms.TextBox
        Me.Label270 = New System.Windows.Forms.Label
        Me.txtMiscText7 = New System.Windows.Forms.TextBox
        Me.Label271 = New System.Windows.Forms.Label
        Me.txtMiscText6 = New System.Windows.Forms.TextBox
        Me.Label273 = New System.Windows.Forms.Label
        Me.txtMiscText5 = New System.Windows.Forms.TextBox
        Me.Label267 = New System.Windows.Forms.Label
        Me.txtMiscText4 = New System.Windows.Forms.TextBox
        Me.Label268 = New System.Windows.Forms.Label
        Me.txtMiscText3 = New System.Windows.Forms.TextBox
        Me.Label266 = New System.Windows.Forms.Label
        Me.txtMiscText2 = New System.Windows.Forms.TextBox
        Me.uceMiscNum1 = New Infragistics.Win.UltraWinEditors.UltraCurrencyEditor
        Me.Label272 = New System.Windows.Forms.Label
        Me.Label274 = New System.Windows.Forms.Label
        Me.txtMiscText1 = New System.Windows.Forms.TextBox
        Me.Label25 = New System.Windows.Forms.Label
        Me.txtNotes = New System.Windows.Forms.TextBox
        Me.GroupBox26.SuspendLayout()
        CType(Me.uceMiscNum10, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.uceMiscNum9, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.uceMiscNum8, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.uceMiscNum7, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.uceMiscNum6, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.uceMiscNum5, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.uceMiscNum4, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.uceMiscNum3, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.uceMiscNum2, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.uceMiscNum1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'GroupBox26
        '
        Me.GroupBox26.Controls.Add(Me.dtpMiscDate10)
        Me.GroupBox26.Controls.Add(Me.Label294)
        Me.GroupBox26.Controls.Add(Me.dtpMiscDate9)
        Me.GroupBox26.Controls.Add(Me.Label295)
        Me.GroupBox26.Controls.Add(Me.dtpMiscDate8)
        Me.GroupBox26.Controls.Add(Me.Label292)
        Me.GroupBox26.Controls.Add(Me.dtpMiscDate7)
        Me.GroupBox26.Controls.Add(Me.Label293)
        Me.GroupBox26.Controls.Add(Me.dtpMiscDate6)
        Me.GroupBox26.Controls.Add(Me.Label290)
        Me.GroupBox26.Controls.Add(Me.dtpMiscDate5)
        Me.GroupBox26.Controls.Add(Me.Label291)
        Me.GroupBox26.Controls.Add(Me.dtpMiscDate4)
        Me.GroupBox26.Controls.Add(Me.Label288)
        Me.GroupBox26.Controls.Add(Me.dtpMiscDate3)
        Me.GroupBox26.Controls.Add(Me.Label289)
        Me.GroupBox26.Controls.Add(Me.dtpMiscDate2)
        Me.GroupBox26.Controls.Add(Me.Label287)
        Me.GroupBox26.Controls.Add(Me.dtpMiscDate1)
        Me.GroupBox26.Controls.Add(Me.Label286)
        Me.GroupBox26.Controls.Add(Me.uceMiscNum10)
        Me.GroupBox26.Controls.Add(Me.Label284)
        Me.GroupBox26.Controls.Add(Me.uceMiscNum9)
        Me.GroupBox26.Controls.Add(Me.Label285)
        Me.GroupBox26.Controls.Add(Me.uceMiscNum8)
        Me.GroupBox26.Controls.Add(Me.Label282)
        Me.GroupBox26.Controls.Add(Me.uceMiscNum7)
        Me.GroupBox26.Controls.Add(Me.Label283)
        Me.GroupBox26.Controls.Add(Me.uceMiscNum6)
        Me.GroupBox26.Controls.Add(Me.Label280)
        Me.GroupBox26.Controls.Add(Me.uceMiscNum5)
        Me.GroupBox26.Controls.Add(Me.Label281)
        Me.GroupBox26.Controls.Add(Me.uceMiscNum4)
        Me.GroupBox26.Controls.Add(Me.Label278)
        Me.GroupBox26.Controls.Add(Me.uceMiscNum3)
        Me.GroupBox26.Controls.Add(Me.Label279)
        Me.GroupBox26.Controls.Add(Me.uceMiscNum2)
        Me.GroupBox26.Controls.Add(Me.Label277)
        Me.GroupBox26.Controls.Add(Me.Label275)
        Me.GroupBox26.Controls.Add(Me.txtMiscText10)
        Me.GroupBox26.Controls.Add(Me.Label276)
        Me.GroupBox26.Controls.Add(Me.txtMiscText9)
        Me.GroupBox26.Controls.Add(Me.Label269)
        Me.GroupBox26.Controls.Add(Me.txtMiscText8)
        Me.GroupBox26.Controls.Add(Me.Label270)
        Me.GroupBox26.Controls.Add(Me.txtMiscText7)
        Me.GroupBox26.Controls.Add(Me.Label271)
        Me.GroupBox26.Controls.Add(Me.txtMiscText6)
        Me.GroupBox26.Controls.Add(Me.Label273)
        Me.GroupBox26.Controls.Add(Me.txtMiscText5)
        Me.GroupBox26.Controls.Add(Me.Label267)
        Me.GroupBox26.Controls.Add(Me.txtMiscText4)
        Me.GroupBox26.Controls.Add(Me.Label268)
        Me.GroupBox26.Controls.Add(Me.txtMiscText3)
        Me.GroupBox26.Controls.Add(Me.Label266)
        Me.GroupBox26.Controls.Add(Me.txtMiscText2)
        Me.GroupBox26.Controls.Add(Me.uceMiscNum1)
        Me.GroupBox26.Controls.Add(Me.Label272)
        Me.GroupBox26.Controls.Add(Me.Label274)
        Me.GroupBox26.Controls.Add(Me.txtMiscText1)
        Me.GroupBox26.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.GroupBox26.Location = New System.Drawing.Point(4, 0)
        Me.GroupBox26.Margin = New System.Windows.Forms.Padding(4)
        Me.GroupBox26.Name = "GroupBox26"
        Me.GroupBox26.Padding = New System.Windows.Forms.Padding(4)
        Me.GroupBox26.Size = New System.Drawing.Size(721, 596)
        Me.GroupBox26.TabIndex = 1
        Me.GroupBox26.TabStop = False
        '
        'dtpMiscDate10
        '
        Me.dtpMiscDate10.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.dtpMiscDate10.Format = System.Windows.Forms.DateTimePickerFormat.[Short]
        Me.dtpMiscDate10.Location = New System.Drawing.Point(303, 564)
        Me.dtpMiscDate10.Name = "dtpMiscDate10"
        Me.dtpMiscDate10.ShowCheckBox = True
        Me.dtpMiscDate10.Size = New System.Drawing.Size(112, 21)
        Me.dtpMiscDate10.TabIndex = 59
        '
        'Label294
        '
        Me.Label294.AutoSize = True
        Me.Label294.Location = New System.Drawing.Point(248, 567)
        Me.Label294.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label294.Name = "Label294"
        Me.Label294.Size = New System.Drawing.Size(47, 15)
        Me.Label294.TabIndex = 58
        Me.Label294.Text = "Date10"
        '
        'dtpMiscDate9
        '
        Me.dtpMiscDate9.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.dtpMiscDate9.Format = System.Windows.Forms.DateTimePickerFormat.[Short]
        Me.dtpMiscDate9.Location = New System.Drawing.Point(74, 564)
        Me.dtpMiscDate9.Name = "dtpMiscDate9"
        Me.dtpMiscDate9.ShowCheckBox = True
        Me.dtpMiscDate9.Size = New System.Drawing.Size(112, 21)
        Me.dtpMiscDate9.TabIndex = 57
        '
        'Label295
        '
        Me.Label295.AutoSize = True
        Me.Label295.Location = New System.Drawing.Point(26, 567)
        Me.Label295.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label295.Name = "Label295"
        Me.Label295.Size = New System.Drawing.Size(40, 15)
        Me.Label295.TabIndex = 56
        Me.Label295.Text = "Date9"
        '
        'dtpMiscDate8
        '
        Me.dtpMiscDate8.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.dtpMiscDate8.Format = System.Windows.Forms.DateTimePickerFormat.[Short]
        Me.dtpMiscDate8.Location = New System.Drawing.Point(303, 537)
        Me.dtpMiscDate8.Name = "dtpMiscDate8"
        Me.dtpMiscDate8.ShowCheckBox = True
        Me.dtpMiscDate8.Size = New System.Drawing.Size(112, 21)
        Me.dtpMiscDate8.TabIndex = 55
        '
        'Label292
        '
        Me.Label292.AutoSize = True
        Me.Label292.Location = New System.Drawing.Point(255, 540)
        Me.Label292.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label292.Name = "Label292"
        Me.Label292.Size = New System.Drawing.Size(40, 15)
        Me.Label292.TabIndex = 54
        Me.Label292.Text = "Date8"
        '
        'dtpMiscDate7
        '
        Me.dtpMiscDate7.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.dtpMiscDate7.Format = System.Windows.Forms.DateTimePickerFormat.[Short]
        Me.dtpMiscDate7.Location = New System.Drawing.Point(74, 537)
        Me.dtpMiscDate7.Name = "dtpMiscDate7"
        Me.dtpMiscDate7.ShowCheckBox = True
        Me.dtpMiscDate7.Size = New System.Drawing.Size(112, 21)
        Me.dtpMiscDate7.TabIndex = 53
        '
        'Label293
        '
        Me.Label293.AutoSize = True
        Me.Label293.Location = New System.Drawing.Point(26, 540)
        Me.Label293.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label293.Name = "Label293"
        Me.Label293.Size = New System.Drawing.Size(40, 15)
        Me.Label293.TabIndex = 52
        Me.Label293.Text = "Date7"
        '
        'dtpMiscDate6
        '
        Me.dtpMiscDate6.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.dtpMiscDate6.Format = System.Windows.Forms.DateTimePickerFormat.[Short]
        Me.dtpMiscDate6.Location = New System.Drawing.Point(303, 510)
        Me.dtpMiscDate6.Name = "dtpMiscDate6"
        Me.dtpMiscDate6.ShowCheckBox = True
        Me.dtpMiscDate6.Size = New System.Drawing.Size(112, 21)
        Me.dtpMiscDate6.TabIndex = 51
        '
        'Label290
        '
        Me.Label290.AutoSize = True
        Me.Label290.Location = New System.Drawing.Point(255, 513)
        Me.Label290.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label290.Name = "Label290"
        Me.Label290.Size = New System.Drawing.Size(40, 15)
        Me.Label290.TabIndex = 50
        Me.Label290.Text = "Date6"
        '
        'dtpMiscDate5
        '
        Me.dtpMiscDate5.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.dtpMiscDate5.Format = System.Windows.Forms.DateTimePickerFormat.[Short]
        Me.dtpMiscDate5.Location = New System.Drawing.Point(74, 510)
        Me.dtpMiscDate5.Name = "dtpMiscDate5"
        Me.dtpMiscDate5.ShowCheckBox = True
        Me.dtpMiscDate5.Size = New System.Drawing.Size(112, 21)
        Me.dtpMiscDate5.TabIndex = 49
        '
        'Label291
        '
        Me.Label291.AutoSize = True
        Me.Label291.Location = New System.Drawing.Point(26, 513)
        Me.Label291.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label291.Name = "Label291"
        Me.Label291.Size = New System.Drawing.Size(40, 15)
        Me.Label291.TabIndex = 48
        Me.Label291.Text = "Date5"
        '
        'dtpMiscDate4
        '
        Me.dtpMiscDate4.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.dtpMiscDate4.Format = System.Windows.Forms.DateTimePickerFormat.[Short]
        Me.dtpMiscDate4.Location = New System.Drawing.Point(303, 483)
        Me.dtpMiscDate4.Name = "dtpMiscDate4"
        Me.dtpMiscDate4.ShowCheckBox = True
        Me.dtpMiscDate4.Size = New System.Drawing.Size(112, 21)
        Me.dtpMiscDate4.TabIndex = 47
        '
        'Label288
        '
        Me.Label288.AutoSize = True
        Me.Label288.Location = New System.Drawing.Point(255, 486)
        Me.Label288.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label288.Name = "Label288"
        Me.Label288.Size = New System.Drawing.Size(40, 15)
        Me.Label288.TabIndex = 46
        Me.Label288.Text = "Date4"
        '
        'dtpMiscDate3
        '
        Me.dtpMiscDate3.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.dtpMiscDate3.Format = System.Windows.Forms.DateTimePickerFormat.[Short]
        Me.dtpMiscDate3.Location = New System.Drawing.Point(74, 483)
        Me.dtpMiscDate3.Name = "dtpMiscDate3"
        Me.dtpMiscDate3.ShowCheckBox = True
        Me.dtpMiscDate3.Size = New System.Drawing.Size(112, 21)
        Me.dtpMiscDate3.TabIndex = 45
        '
        'Label289
        '
        Me.Label289.AutoSize = True
        Me.Label289.Location = New System.Drawing.Point(26, 486)
        Me.Label289.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label289.Name = "Label289"
        Me.Label289.Size = New System.Drawing.Size(40, 15)
        Me.Label289.TabIndex = 44
        Me.Label289.Text = "Date3"
        '
        'dtpMiscDate2
        '
        Me.dtpMiscDate2.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.dtpMiscDate2.Format = System.Windows.Forms.DateTimePickerFormat.[Short]
        Me.dtpMiscDate2.Location = New System.Drawing.Point(303, 456)
        Me.dtpMiscDate2.Name = "dtpMiscDate2"
        Me.dtpMiscDate2.ShowCheckBox = True
        Me.dtpMiscDate2.Size = New System.Drawing.Size(112, 21)
        Me.dtpMiscDate2.TabIndex = 43
        '
        'Label287
        '
        Me.Label287.AutoSize = True
        Me.Label287.Location = New System.Drawing.Point(255, 459)
        Me.Label287.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label287.Name = "Label287"
        Me.Label287.Size = New System.Drawing.Size(40, 15)
        Me.Label287.TabIndex = 42
        Me.Label287.Text = "Date2"
        '
        'dtpMiscDate1
        '
        Me.dtpMiscDate1.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.dtpMiscDate1.Format = System.Windows.Forms.DateTimePickerFormat.[Short]
        Me.dtpMiscDate1.Location = New System.Drawing.Point(74, 456)
        Me.dtpMiscDate1.Name = "dtpMiscDate1"
        Me.dtpMiscDate1.ShowCheckBox = True
        Me.dtpMiscDate1.Size = New System.Drawing.Size(112, 21)
        Me.dtpMiscDate1.TabIndex = 41
        '
        'Label286
        '
        Me.Label286.AutoSize = True
        Me.Label286.Location = New System.Drawing.Point(26, 459)
        Me.Label286.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label286.Name = "Label286"
        Me.Label286.Size = New System.Drawing.Size(40, 15)
        Me.Label286.TabIndex = 40
        Me.Label286.Text = "Date1"
        '
        'uceMiscNum10
        '
        Appearance1.FontData.BoldAsString = "False"
        Appearance1.FontData.Name = "Courier New"
        Me.uceMiscNum10.Appearance = Appearance1
        Me.uceMiscNum10.Font = New System.Drawing.Font("Courier New", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.uceMiscNum10.FormatString = "#,##0.00;-#,##0.00"
        Me.uceMiscNum10.Location = New System.Drawing.Point(303, 427)
        Me.uceMiscNum10.MaskInput = "-nnn,nnn,nnn.nn"
        Me.uceMiscNum10.Name = "uceMiscNum10"
        Me.uceMiscNum10.PromptChar = Global.Microsoft.VisualBasic.ChrW(32)
        Me.uceMiscNum10.Size = New System.Drawing.Size(112, 23)
        Me.uceMiscNum10.TabIndex = 39
        Me.uceMiscNum10.TabNavigation = Infragistics.Win.UltraWinMaskedEdit.MaskedEditTabNavigation.NextSection
        '
        'Label284
        '
        Me.Label284.AutoSize = True
        Me.Label284.Location = New System.Drawing.Point(230, 430)
        Me.Label284.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label284.Name = "Label284"
        Me.Label284.Size = New System.Drawing.Size(66, 15)
        Me.Label284.TabIndex = 38
        Me.Label284.Text = "Number10"
        '
        'uceMiscNum9
        '
        Appearance2.FontData.BoldAsString = "False"
        Appearance2.FontData.Name = "Courier New"
        Me.uceMiscNum9.Appearance = Appearance2
        Me.uceMiscNum9.Font = New System.Drawing.Font("Courier New", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.uceMiscNum9.FormatString = "#,##0.00;-#,##0.00"
        Me.uceMiscNum9.Location = New System.Drawing.Point(74, 427)
        Me.uceMiscNum9.MaskInput = "-nnn,nnn,nnn.nn"
        Me.uceMiscNum9.Name = "uceMiscNum9"
        Me.uceMiscNum9.PromptChar = Global.Microsoft.VisualBasic.ChrW(32)
        Me.uceMiscNum9.Size = New System.Drawing.Size(112, 23)
        Me.uceMiscNum9.TabIndex = 37
        Me.uceMiscNum9.TabNavigation = Infragistics.Win.UltraWinMaskedEdit.MaskedEditTabNavigation.NextSection
        '
        'Label285
        '
        Me.Label285.AutoSize = True
        Me.Label285.Location = New System.Drawing.Point(8, 430)
        Me.Label285.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label285.Name = "Label285"
        Me.Label285.Size = New System.Drawing.Size(59, 15)
        Me.Label285.TabIndex = 36
        Me.Label285.Text = "Number9"
        '
        'uceMiscNum8
        '
        Appearance3.FontData.BoldAsString = "False"
        Appearance3.FontData.Name = "Courier New"
        Me.uceMiscNum8.Appearance = Appearance3
        Me.uceMiscNum8.Font = New System.Drawing.Font("Courier New", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.uceMiscNum8.FormatString = "#,##0.00;-#,##0.00"
        Me.uceMiscNum8.Location = New System.Drawing.Point(303, 398)
        Me.uceMiscNum8.MaskInput = "-nnn,nnn,nnn.nn"
        Me.uceMiscNum8.Name = "uceMiscNum8"
        Me.uceMiscNum8.PromptChar = Global.Microsoft.VisualBasic.ChrW(32)
        Me.uceMiscNum8.Size = New System.Drawing.Size(112, 23)
        Me.uceMiscNum8.TabIndex = 35
        Me.uceMiscNum8.TabNavigation = Infragistics.Win.UltraWinMaskedEdit.MaskedEditTabNavigation.NextSection
        '
        'Label282
        '
        Me.Label282.AutoSize = True
        Me.Label282.Location = New System.Drawing.Point(237, 401)
        Me.Label282.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label282.Name = "Label282"
        Me.Label282.Size = New System.Drawing.Size(59, 15)
        Me.Label282.TabIndex = 34
        Me.Label282.Text = "Number8"
        '
        'uceMiscNum7
        '
        Appearance4.FontData.BoldAsString = "False"
        Appearance4.FontData.Name = "Courier New"
        Me.uceMiscNum7.Appearance = Appearance4
        Me.uceMiscNum7.Font = New System.Drawing.Font("Courier New", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.uceMiscNum7.FormatString = "#,##0.00;-#,##0.00"
        Me.uceMiscNum7.Location = New System.Drawing.Point(74, 398)
        Me.uceMiscNum7.MaskInput = "-nnn,nnn,nnn.nn"
        Me.uceMiscNum7.Name = "uceMiscNum7"
        Me.uceMiscNum7.PromptChar = Global.Microsoft.VisualBasic.ChrW(32)
        Me.uceMiscNum7.Size = New System.Drawing.Size(112, 23)
        Me.uceMiscNum7.TabIndex = 33
        Me.uceMiscNum7.TabNavigation = Infragistics.Win.UltraWinMaskedEdit.MaskedEditTabNavigation.NextSection
        '
        'Label283
        '
        Me.Label283.AutoSize = True
        Me.Label283.Location = New System.Drawing.Point(8, 401)
        Me.Label283.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label283.Name = "Label283"
        Me.Label283.Size = New System.Drawing.Size(59, 15)
        Me.Label283.TabIndex = 32
        Me.Label283.Text = "Number7"
        '
        'uceMiscNum6
        '
        Appearance5.FontData.BoldAsString = "False"
        Appearance5.FontData.Name = "Courier New"
        Me.uceMiscNum6.Appearance = Appearance5
        Me.uceMiscNum6.Font = New System.Drawing.Font("Courier New", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.uceMiscNum6.FormatString = "#,##0.00;-#,##0.00"
        Me.uceMiscNum6.Location = New System.Drawing.Point(303, 369)
        Me.uceMiscNum6.MaskInput = "-nnn,nnn,nnn.nn"
        Me.uceMiscNum6.Name = "uceMiscNum6"
        Me.uceMiscNum6.PromptChar = Global.Microsoft.VisualBasic.ChrW(32)
        Me.uceMiscNum6.Size = New System.Drawing.Size(112, 23)
        Me.uceMiscNum6.TabIndex = 31
        Me.uceMiscNum6.TabNavigation = Infragistics.Win.UltraWinMaskedEdit.MaskedEditTabNavigation.NextSection
        '
        'Label280
        '
        Me.Label280.AutoSize = True
        Me.Label280.Location = New System.Drawing.Point(237, 372)
        Me.Label280.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label280.Name = "Label280"
        Me.Label280.Size = New System.Drawing.Size(59, 15)
        Me.Label280.TabIndex = 30
        Me.Label280.Text = "Number6"
        '
        'uceMiscNum5
        '
        Appearance6.FontData.BoldAsString = "False"
        Appearance6.FontData.Name = "Courier New"
        Me.uceMiscNum5.Appearance = Appearance6
        Me.uceMiscNum5.Font = New System.Drawing.Font("Courier New", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.uceMiscNum5.FormatString = "#,##0.00;-#,##0.00"
        Me.uceMiscNum5.Location = New System.Drawing.Point(74, 369)
        Me.uceMiscNum5.MaskInput = "-nnn,nnn,nnn.nn"
        Me.uceMiscNum5.Name = "uceMiscNum5"
        Me.uceMiscNum5.PromptChar = Global.Microsoft.VisualBasic.ChrW(32)
        Me.uceMiscNum5.Size = New System.Drawing.Size(112, 23)
        Me.uceMiscNum5.TabIndex = 29
        Me.uceMiscNum5.TabNavigation = Infragistics.Win.UltraWinMaskedEdit.MaskedEditTabNavigation.NextSection
        '
        'Label281
        '
        Me.Label281.AutoSize = True
        Me.Label281.Location = New System.Drawing.Point(8, 372)
        Me.Label281.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label281.Name = "Label281"
        Me.Label281.Size = New System.Drawing.Size(59, 15)
        Me.Label281.TabIndex = 28
        Me.Label281.Text = "Number5"
        '
        'uceMiscNum4
        '
        Appearance7.FontData.BoldAsString = "False"
        Appearance7.FontData.Name = "Courier New"
        Me.uceMiscNum4.Appearance = Appearance7
        Me.uceMiscNum4.Font = New System.Drawing.Font("Courier New", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.uceMiscNum4.FormatString = "#,##0.00;-#,##0.00"
        Me.uceMiscNum4.Location = New System.Drawing.Point(303, 340)
        Me.uceMiscNum4.MaskInput = "-nnn,nnn,nnn.nn"
        Me.uceMiscNum4.Name = "uceMiscNum4"
        Me.uceMiscNum4.PromptChar = Global.Microsoft.VisualBasic.ChrW(32)
        Me.uceMiscNum4.Size = New System.Drawing.Size(112, 23)
        Me.uceMiscNum4.TabIndex = 27
        Me.uceMiscNum4.TabNavigation = Infragistics.Win.UltraWinMaskedEdit.MaskedEditTabNavigation.NextSection
        '
        'Label278
        '
        Me.Label278.AutoSize = True
        Me.Label278.Location = New System.Drawing.Point(237, 343)
        Me.Label278.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label278.Name = "Label278"
        Me.Label278.Size = New System.Drawing.Size(59, 15)
        Me.Label278.TabIndex = 26
        Me.Label278.Text = "Number4"
        '
        'uceMiscNum3
        '
        Appearance8.FontData.BoldAsString = "False"
        Appearance8.FontData.Name = "Courier New"
        Me.uceMiscNum3.Appearance = Appearance8
        Me.uceMiscNum3.Font = New System.Drawing.Font("Courier New", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.uceMiscNum3.FormatString = "#,##0.00;-#,##0.00"
        Me.uceMiscNum3.Location = New System.Drawing.Point(74, 340)
        Me.uceMiscNum3.MaskInput = "-nnn,nnn,nnn.nn"
        Me.uceMiscNum3.Name = "uceMiscNum3"
        Me.uceMiscNum3.PromptChar = Global.Microsoft.VisualBasic.ChrW(32)
        Me.uceMiscNum3.Size = New System.Drawing.Size(112, 23)
        Me.uceMiscNum3.TabIndex = 25
        Me.uceMiscNum3.TabNavigation = Infragistics.Win.UltraWinMaskedEdit.MaskedEditTabNavigation.NextSection
        '
        'Label279
        '
        Me.Label279.AutoSize = True
        Me.Label279.Location = New System.Drawing.Point(8, 343)
        Me.Label279.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label279.Name = "Label279"
        Me.Label279.Size = New System.Drawing.Size(59, 15)
        Me.Label279.TabIndex = 24
        Me.Label279.Text = "Number3"
        '
        'uceMiscNum2
        '
        Appearance9.FontData.BoldAsString = "False"
        Appearance9.FontData.Name = "Courier New"
        Me.uceMiscNum2.Appearance = Appearance9
        Me.uceMiscNum2.Font = New System.Drawing.Font("Courier New", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.uceMiscNum2.FormatString = "#,##0.00;-#,##0.00"
        Me.uceMiscNum2.Location = New System.Drawing.Point(303, 311)
        Me.uceMiscNum2.MaskInput = "-nnn,nnn,nnn.nn"
        Me.uceMiscNum2.Name = "uceMiscNum2"
        Me.uceMiscNum2.PromptChar = Global.Microsoft.VisualBasic.ChrW(32)
        Me.uceMiscNum2.Size = New System.Drawing.Size(112, 23)
        Me.uceMiscNum2.TabIndex = 23
        Me.uceMiscNum2.TabNavigation = Infragistics.Win.UltraWinMaskedEdit.MaskedEditTabNavigation.NextSection
        '
        'Label277
        '
        Me.Label277.AutoSize = True
        Me.Label277.Location = New System.Drawing.Point(237, 314)
        Me.Label277.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label277.Name = "Label277"
        Me.Label277.Size = New System.Drawing.Size(59, 15)
        Me.Label277.TabIndex = 22
        Me.Label277.Text = "Number2"
        '
        'Label275
        '
        Me.Label275.AutoSize = True
        Me.Label275.Location = New System.Drawing.Point(20, 286)
        Me.Label275.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label275.Name = "Label275"
        Me.Label275.Size = New System.Drawing.Size(46, 15)
        Me.Label275.TabIndex = 18
        Me.Label275.Text = "Text10"
        '
        'txtMiscText10
        '
        Me.txtMiscText10.Font = New System.Drawing.Font("Courier New", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtMiscText10.Location = New System.Drawing.Point(74, 283)
        Me.txtMiscText10.Margin = New System.Windows.Forms.Padding(4)
        Me.txtMiscText10.Name = "txtMiscText10"
        Me.txtMiscText10.Size = New System.Drawing.Size(341, 21)
        Me.txtMiscText10.TabIndex = 19
        '
        'Label276
        '
        Me.Label276.AutoSize = True
        Me.Label276.Location = New System.Drawing.Point(27, 257)
        Me.Label276.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label276.Name = "Label276"
        Me.Label276.Size = New System.Drawing.Size(39, 15)
        Me.Label276.TabIndex = 16
        Me.Label276.Text = "Text9"
        '
        'txtMiscText9
        '
        Me.txtMiscText9.Font = New System.Drawing.Font("Courier New", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtMiscText9.Location = New System.Drawing.Point(74, 254)
        Me.txtMiscText9.Margin = New System.Windows.Forms.Padding(4)
        Me.txtMiscText9.Name = "txtMiscText9"
        Me.txtMiscText9.Size = New System.Drawing.Size(341, 21)
        Me.txtMiscText9.TabIndex = 17
        '
        'Label269
        '
        Me.Label269.AutoSize = True
        Me.Label269.Location = New System.Drawing.Point(27, 228)
        Me.Label269.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label269.Name = "Label269"
        Me.Label269.Size = New System.Drawing.Size(39, 15)
        Me.Label269.TabIndex = 14
        Me.Label269.Text = "Text8"
        '
        'txtMiscText8
        '
        Me.txtMiscText8.Font = New System.Drawing.Font("Courier New", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtMiscText8.Location = New System.Drawing.Point(74, 225)
        Me.txtMiscText8.Margin = New System.Windows.Forms.Padding(4)
        Me.txtMiscText8.Name = "txtMiscText8"
        Me.txtMiscText8.Size = New System.Drawing.Size(341, 21)
        Me.txtMiscText8.TabIndex = 15
        '
        'Label270
        '
        Me.Label270.AutoSize = True
        Me.Label270.Location = New System.Drawing.Point(27, 199)
        Me.Label270.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label270.Name = "Label270"
        Me.Label270.Size = New System.Drawing.Size(39, 15)
        Me.Label270.TabIndex = 12
        Me.Label270.Text = "Text7"
        '
        'txtMiscText7
        '
        Me.txtMiscText7.Font = New System.Drawing.Font("Courier New", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtMiscText7.Location = New System.Drawing.Point(74, 196)
        Me.txtMiscText7.Margin = New System.Windows.Forms.Padding(4)
        Me.txtMiscText7.Name = "txtMiscText7"
        Me.txtMiscText7.Size = New System.Drawing.Size(341, 21)
        Me.txtMiscText7.TabIndex = 13
        '
        'Label271
        '
        Me.Label271.AutoSize = True
        Me.Label271.Location = New System.Drawing.Point(27, 170)
        Me.Label271.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label271.Name = "Label271"
        Me.Label271.Size = New System.Drawing.Size(39, 15)
        Me.Label271.TabIndex = 10
        Me.Label271.Text = "Text6"
        '
        'txtMiscText6
        '
        Me.txtMiscText6.Font = New System.Drawing.Font("Courier New", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtMiscText6.Location = New System.Drawing.Point(74, 167)
        Me.txtMiscText6.Margin = New System.Windows.Forms.Padding(4)
        Me.txtMiscText6.Name = "txtMiscText6"
        Me.txtMiscText6.Size = New System.Drawing.Size(341, 21)
        Me.txtMiscText6.TabIndex = 11
        '
        'Label273
        '
        Me.Label273.AutoSize = True
        Me.Label273.Location = New System.Drawing.Point(27, 141)
        Me.Label273.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label273.Name = "Label273"
        Me.Label273.Size = New System.Drawing.Size(39, 15)
        Me.Label273.TabIndex = 8
        Me.Label273.Text = "Text5"
        '
        'txtMiscText5
        '
        Me.txtMiscText5.Font = New System.Drawing.Font("Courier New", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtMiscText5.Location = New System.Drawing.Point(74, 138)
        Me.txtMiscText5.Margin = New System.Windows.Forms.Padding(4)
        Me.txtMiscText5.Name = "txtMiscText5"
        Me.txtMiscText5.Size = New System.Drawing.Size(341, 21)
        Me.txtMiscText5.TabIndex = 9
        '
        'Label267
        '
        Me.Label267.AutoSize = True
        Me.Label267.Location = New System.Drawing.Point(27, 112)
        Me.Label267.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label267.Name = "Label267"
        Me.Label267.Size = New System.Drawing.Size(39, 15)
        Me.Label267.TabIndex = 6
        Me.Label267.Text = "Text4"
        '
        'txtMiscText4
        '
        Me.txtMiscText4.Font = New System.Drawing.Font("Courier New", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtMiscText4.Location = New System.Drawing.Point(74, 109)
        Me.txtMiscText4.Margin = New System.Windows.Forms.Padding(4)
        Me.txtMiscText4.Name = "txtMiscText4"
        Me.txtMiscText4.Size = New System.Drawing.Size(341, 21)
        Me.txtMiscText4.TabIndex = 7
        '
        'Label268
        '
        Me.Label268.AutoSize = True
        Me.Label268.Location = New System.Drawing.Point(27, 83)
        Me.Label268.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label268.Name = "Label268"
        Me.Label268.Size = New System.Drawing.Size(39, 15)
        Me.Label268.TabIndex = 4
        Me.Label268.Text = "Text3"
        '
        'txtMiscText3
        '
        Me.txtMiscText3.Font = New System.Drawing.Font("Courier New", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtMiscText3.Location = New System.Drawing.Point(74, 80)
        Me.txtMiscText3.Margin = New System.Windows.Forms.Padding(4)
        Me.txtMiscText3.Name = "txtMiscText3"
        Me.txtMiscText3.Size = New System.Drawing.Size(341, 21)
        Me.txtMiscText3.TabIndex = 5
        '
        'Label266
        '
        Me.Label266.AutoSize = True
        Me.Label266.Location = New System.Drawing.Point(27, 54)
        Me.Label266.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label266.Name = "Label266"
        Me.Label266.Size = New System.Drawing.Size(39, 15)
        Me.Label266.TabIndex = 2
        Me.Label266.Text = "Text2"
        '
        'txtMiscText2
        '
        Me.txtMiscText2.Font = New System.Drawing.Font("Courier New", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtMiscText2.Location = New System.Drawing.Point(74, 51)
        Me.txtMiscText2.Margin = New System.Windows.Forms.Padding(4)
        Me.txtMiscText2.Name = "txtMiscText2"
        Me.txtMiscText2.Size = New System.Drawing.Size(341, 21)
        Me.txtMiscText2.TabIndex = 3
        '
        'uceMiscNum1
        '
        Appearance10.FontData.BoldAsString = "False"
        Appearance10.FontData.Name = "Courier New"
        Me.uceMiscNum1.Appearance = Appearance10
        Me.uceMiscNum1.Font = New System.Drawing.Font("Courier New", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.uceMiscNum1.FormatString = "#,##0.00;-#,##0.00"
        Me.uceMiscNum1.Location = New System.Drawing.Point(74, 311)
        Me.uceMiscNum1.MaskInput = "-nnn,nnn,nnn.nn"
        Me.uceMiscNum1.Name = "uceMiscNum1"
        Me.uceMiscNum1.PromptChar = Global.Microsoft.VisualBasic.ChrW(32)
        Me.uceMiscNum1.Size = New System.Drawing.Size(112, 23)
        Me.uceMiscNum1.TabIndex = 21
        Me.uceMiscNum1.TabNavigation = Infragistics.Win.UltraWinMaskedEdit.MaskedEditTabNavigation.NextSection
        '
        'Label272
        '
        Me.Label272.AutoSize = True
        Me.Label272.Location = New System.Drawing.Point(8, 314)
        Me.Label272.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label272.Name = "Label272"
        Me.Label272.Size = New System.Drawing.Size(59, 15)
        Me.Label272.TabIndex = 20
        Me.Label272.Text = "Number1"
        '
        'Label274
        '
        Me.Label274.AutoSize = True
        Me.Label274.Location = New System.Drawing.Point(27, 25)
        Me.Label274.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label274.Name = "Label274"
        Me.Label274.Size = New System.Drawing.Size(39, 15)
        Me.Label274.TabIndex = 0
        Me.Label274.Text = "Text1"
        '
        'txtMiscText1
        '
        Me.txtMiscText1.Font = New System.Drawing.Font("Courier New", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtMiscText1.Location = New System.Drawing.Point(74, 22)
        Me.txtMiscText1.Margin = New System.Windows.Forms.Padding(4)
        Me.txtMiscText1.Name = "txtMiscText1"
        Me.txtMiscText1.Size = New System.Drawing.Size(341, 21)
        Me.txtMiscText1.TabIndex = 1
        '
        'Label25
        '
        Me.Label25.AutoSize = True
        Me.Label25.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label25.Location = New System.Drawing.Point(13, 606)
        Me.Label25.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label25.Name = "Label25"
        Me.Label25.Size = New System.Drawing.Size(279, 15)
        Me.Label25.TabIndex = 89
        Me.Label25.Text = "Notes (for internal use only - will not be printed) :"
        Me.Label25.TextAlign = System.Drawing.ContentAlignment.TopCenter
        '
        'txtNotes
        '
        Me.txtNotes.Font = New System.Drawing.Font("Courier New", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtNotes.Location = New System.Drawing.Point(6, 624)
        Me.txtNotes.Multiline = True
        Me.txtNotes.Name = "txtNotes"
        Me.txtNotes.ScrollBars = System.Windows.Forms.ScrollBars.Vertical
        Me.txtNotes.Size = New System.Drawing.Size(714, 78)
        Me.txtNotes.TabIndex = 88
        '
        'ucMiscValues
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(96.0!, 96.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Dpi
        Me.AutoScroll = True
        Me.BackColor = System.Drawing.Color.Transparent
        Me.Controls.Add(Me.Label25)
        Me.Controls.Add(Me.txtNotes)
        Me.Controls.Add(Me.GroupBox26)
        Me.Name = "ucMiscValues"
        Me.Size = New System.Drawing.Size(753, 710)
        Me.GroupBox26.ResumeLayout(False)
        Me.GroupBox26.PerformLayout()
        CType(Me.uceMiscNum10, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.uceMiscNum9, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.uceMiscNum8, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.uceMiscNum7, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.uceMiscNum6, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.uceMiscNum5, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.uceMiscNum4, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.uceMiscNum3, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.uceMiscNum2, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.uceMiscNum1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents GroupBox26 As System.Windows.Forms.GroupBox
    Friend WithEvents dtpMiscDate10 As System.Windows.Forms.DateTimePicker
    Friend WithEvents Label294 As System.Windows.Forms.Label
    Friend WithEvents dtpMiscDate9 As System.Windows.Forms.DateTimePicker
    Friend WithEvents Label295 As System.Windows.Forms.Label
    Friend WithEvents dtpMiscDate8 As System.Windows.Forms.DateTimePicker
    Friend WithEvents Label292 As System.Windows.Forms.Label
    Friend WithEvents dtpMiscDate7 As System.Windows.Forms.DateTimePicker
    Friend WithEvents Label293 As System.Windows.Forms.Label
    Friend WithEvents dtpMiscDate6 As System.Windows.Forms.DateTimePicker
    Friend WithEvents Label290 As System.Windows.Forms.Label
    Friend WithEvents dtpMiscDate5 As System.Windows.Forms.DateTimePicker
    Friend WithEvents Label291 As System.Windows.Forms.Label
    Friend WithEvents dtpMiscDate4 As System.Windows.Forms.DateTimePicker
    Friend WithEvents Label288 As System.Windows.Forms.Label
    Friend WithEvents dtpMiscDate3 As System.Windows.Forms.DateTimePicker
    Friend WithEvents Label289 As System.Windows.Forms.Label
    Friend WithEvents dtpMiscDate2 As System.Windows.Forms.DateTimePicker
    Friend WithEvents Label287 As System.Windows.Forms.Label
    Friend WithEvents dtpMiscDate1 As System.Windows.Forms.DateTimePicker
    Friend WithEvents Label286 As System.Windows.Forms.Label
    Friend WithEvents uceMiscNum10 As Infragistics.Win.UltraWinEditors.UltraCurrencyEditor
    Friend WithEvents Label284 As System.Windows.Forms.Label
    Friend WithEvents uceMiscNum9 As Infragistics.Win.UltraWinEditors.UltraCurrencyEditor
    Friend WithEvents Label285 As System.Windows.Forms.Label
    Friend WithEvents uceMiscNum8 As Infragistics.Win.UltraWinEditors.UltraCurrencyEditor
    Friend WithEvents Label282 As System.Windows.Forms.Label
    Friend WithEvents uceMiscNum7 As Infragistics.Win.UltraWinEditors.UltraCurrencyEditor
    Friend WithEvents Label283 As System.Windows.Forms.Label
    Friend WithEvents uceMiscNum6 As Infragistics.Win.UltraWinEditors.UltraCurrencyEditor
    Friend WithEvents Label280 As System.Windows.Forms.Label
    Friend WithEvents uceMiscNum5 As Infragistics.Win.UltraWinEditors.UltraCurrencyEditor
    Friend WithEvents Label281 As System.Windows.Forms.Label
    Friend WithEvents uceMiscNum4 As Infragistics.Win.UltraWinEditors.UltraCurrencyEditor
    Friend WithEvents Label278 As System.Windows.Forms.Label
    Friend WithEvents uceMiscNum3 As Infragistics.Win.UltraWinEditors.UltraCurrencyEditor
    Friend WithEvents Label279 As System.Windows.Forms.Label
    Friend WithEvents uceMiscNum2 As Infragistics.Win.UltraWinEditors.UltraCurrencyEditor
    Friend WithEvents Label277 As System.Windows.Forms.Label
    Friend WithEvents Label275 As System.Windows.Forms.Label
    Friend WithEvents txtMiscText10 As System.Windows.Forms.TextBox
    Friend WithEvents Label276 As System.Windows.Forms.Label
    Friend WithEvents txtMiscText9 As System.Windows.Forms.TextBox
    Friend WithEvents Label269 As System.Windows.Forms.Label
    Friend WithEvents txtMiscText8 As System.Windows.Forms.TextBox
    Friend WithEvents Label270 As System.Windows.Forms.Label
    Friend WithEvents txtMiscText7 As System.Windows.Forms.TextBox
    Friend WithEvents Label271 As System.Windows.Forms.Label
    Friend WithEvents txtMiscText6 As System.Windows.Forms.TextBox
    Friend WithEvents Label273 As System.Windows.Forms.Label
    Friend WithEvents txtMiscText5 As System.Windows.Forms.TextBox
    Friend WithEvents Label267 As System.Windows.Forms.Label
    Friend WithEvents txtMiscText4 As System.Windows.Forms.TextBox
    Friend WithEvents Label268 As System.Windows.Forms.Label
    Friend WithEvents txtMiscText3 As System.Windows.Forms.TextBox
    Friend WithEvents Label266 As System.Windows.Forms.Label
    Friend WithEvents txtMiscText2 As System.Windows.Forms.TextBox
    Friend WithEvents uceMiscNum1 As Infragistics.Win.UltraWinEditors.UltraCurrencyEditor
    Friend WithEvents Label272 As System.Windows.Forms.Label
    Friend WithEvents Label274 As System.Windows.Forms.Label
    Friend WithEvents txtMiscText1 As System.Windows.Forms.TextBox
    Friend WithEvents Label25 As System.Windows.Forms.Label
    Friend WithEvents txtNotes As System.Windows.Forms.TextBox

End Class
End Namespace
