<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class RecordFeeUI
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
        Dim Appearance28 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim Appearance58 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim Appearance30 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim Appearance15 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim Appearance49 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim Appearance65 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim Appearance61 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim Appearance4 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim Appearance11 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim Appearance16 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim Appearance1 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim Appearance5 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim Appearance63 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim Appearance26 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim Appearance2 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim Appearance3 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim Appearance25 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim Appearance24 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim Appearance23 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Me.txtPayee = New System.Windows.Forms.TextBox
        Me.lblPayee = New System.Windows.Forms.Label
        Me.chkFixedDeed1 = New System.Windows.Forms.CheckBox
        Me.chkFixedDeed2 = New System.Windows.Forms.CheckBox
        Me.Label1 = New System.Windows.Forms.Label
        Me.chkFixedAmt = New System.Windows.Forms.CheckBox
        Me.Label2 = New System.Windows.Forms.Label
        Me.Label3 = New System.Windows.Forms.Label
        Me.Label4 = New System.Windows.Forms.Label
        Me.chkFixedMort1 = New System.Windows.Forms.CheckBox
        Me.Label8 = New System.Windows.Forms.Label
        Me.chkFixedMort2 = New System.Windows.Forms.CheckBox
        Me.chkFixedRelease1 = New System.Windows.Forms.CheckBox
        Me.Label5 = New System.Windows.Forms.Label
        Me.chkFixedRelease2 = New System.Windows.Forms.CheckBox
        Me.Label6 = New System.Windows.Forms.Label
        Me.lblSellerPerDeed = New System.Windows.Forms.Label
        Me.Label12 = New System.Windows.Forms.Label
        Me.Label7 = New System.Windows.Forms.Label
        Me.Label10 = New System.Windows.Forms.Label
        Me.lblSellerPerMort = New System.Windows.Forms.Label
        Me.lblSellerPerRelease = New System.Windows.Forms.Label
        Me.Label11 = New System.Windows.Forms.Label
        Me.Label13 = New System.Windows.Forms.Label
        Me.Label14 = New System.Windows.Forms.Label
        Me.chkAutoCalculate = New System.Windows.Forms.CheckBox
        Me.Label15 = New System.Windows.Forms.Label
        Me.Label16 = New System.Windows.Forms.Label
        Me.Label17 = New System.Windows.Forms.Label
        Me.uceAmtPerPgDeed1 = New Infragistics.Win.UltraWinEditors.UltraCurrencyEditor
        Me.uceAmtDeed = New Infragistics.Win.UltraWinEditors.UltraCurrencyEditor
        Me.uceAmtMort = New Infragistics.Win.UltraWinEditors.UltraCurrencyEditor
        Me.uceAmtRelease = New Infragistics.Win.UltraWinEditors.UltraCurrencyEditor
        Me.uceAmtPerPgDeed2 = New Infragistics.Win.UltraWinEditors.UltraCurrencyEditor
        Me.uceAmtPerPgMort2 = New Infragistics.Win.UltraWinEditors.UltraCurrencyEditor
        Me.uceAmtPerPgRelease2 = New Infragistics.Win.UltraWinEditors.UltraCurrencyEditor
        Me.uceAmtPerPgMort1 = New Infragistics.Win.UltraWinEditors.UltraCurrencyEditor
        Me.uceAmtPerPgRelease1 = New Infragistics.Win.UltraWinEditors.UltraCurrencyEditor
        Me.uceFixedAmt = New Infragistics.Win.UltraWinEditors.UltraCurrencyEditor
        Me.Label18 = New System.Windows.Forms.Label
        Me.Label19 = New System.Windows.Forms.Label
        Me.uceNumOfPgsDeed1 = New Infragistics.Win.UltraWinEditors.UltraCurrencyEditor
        Me.uceNumOfPgsMort1 = New Infragistics.Win.UltraWinEditors.UltraCurrencyEditor
        Me.uceNumOfPgsRelease1 = New Infragistics.Win.UltraWinEditors.UltraCurrencyEditor
        Me.uceNumOfPgsDeed2 = New Infragistics.Win.UltraWinEditors.UltraCurrencyEditor
        Me.uceNumOfPgsMort2 = New Infragistics.Win.UltraWinEditors.UltraCurrencyEditor
        Me.uceNumOfPgsRelease2 = New Infragistics.Win.UltraWinEditors.UltraCurrencyEditor
        Me.uceBuyerPerDeed = New Infragistics.Win.UltraWinEditors.UltraCurrencyEditor
        Me.uceBuyerPerMort = New Infragistics.Win.UltraWinEditors.UltraCurrencyEditor
        Me.uceBuyerPerRelease = New Infragistics.Win.UltraWinEditors.UltraCurrencyEditor
        Me.Label9 = New System.Windows.Forms.Label
        CType(Me.uceAmtPerPgDeed1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.uceAmtDeed, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.uceAmtMort, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.uceAmtRelease, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.uceAmtPerPgDeed2, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.uceAmtPerPgMort2, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.uceAmtPerPgRelease2, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.uceAmtPerPgMort1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.uceAmtPerPgRelease1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.uceFixedAmt, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.uceNumOfPgsDeed1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.uceNumOfPgsMort1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.uceNumOfPgsRelease1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.uceNumOfPgsDeed2, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.uceNumOfPgsMort2, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.uceNumOfPgsRelease2, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.uceBuyerPerDeed, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.uceBuyerPerMort, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.uceBuyerPerRelease, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'txtPayee
        '
        Me.txtPayee.AcceptsReturn = True
        Me.txtPayee.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.txtPayee.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtPayee.ForeColor = System.Drawing.SystemColors.WindowText
        Me.txtPayee.Location = New System.Drawing.Point(439, 109)
        Me.txtPayee.MaxLength = 40
        Me.txtPayee.Name = "txtPayee"
        Me.txtPayee.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.txtPayee.Size = New System.Drawing.Size(243, 20)
        Me.txtPayee.TabIndex = 50
        '
        'lblPayee
        '
        Me.lblPayee.AutoSize = True
        Me.lblPayee.BackColor = System.Drawing.Color.Transparent
        Me.lblPayee.Cursor = System.Windows.Forms.Cursors.Default
        Me.lblPayee.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblPayee.ForeColor = System.Drawing.SystemColors.ControlText
        Me.lblPayee.Location = New System.Drawing.Point(391, 112)
        Me.lblPayee.Name = "lblPayee"
        Me.lblPayee.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lblPayee.Size = New System.Drawing.Size(42, 13)
        Me.lblPayee.TabIndex = 49
        Me.lblPayee.Text = "Payee"
        '
        'chkFixedDeed1
        '
        Me.chkFixedDeed1.AutoSize = True
        Me.chkFixedDeed1.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.chkFixedDeed1.Location = New System.Drawing.Point(235, 24)
        Me.chkFixedDeed1.Name = "chkFixedDeed1"
        Me.chkFixedDeed1.Size = New System.Drawing.Size(15, 14)
        Me.chkFixedDeed1.TabIndex = 12
        Me.chkFixedDeed1.UseVisualStyleBackColor = True
        '
        'chkFixedDeed2
        '
        Me.chkFixedDeed2.AutoSize = True
        Me.chkFixedDeed2.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.chkFixedDeed2.Location = New System.Drawing.Point(429, 23)
        Me.chkFixedDeed2.Name = "chkFixedDeed2"
        Me.chkFixedDeed2.Size = New System.Drawing.Size(15, 14)
        Me.chkFixedDeed2.TabIndex = 15
        Me.chkFixedDeed2.UseVisualStyleBackColor = True
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.BackColor = System.Drawing.Color.Transparent
        Me.Label1.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label1.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label1.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label1.Location = New System.Drawing.Point(448, 2)
        Me.Label1.Name = "Label1"
        Me.Label1.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label1.Size = New System.Drawing.Size(64, 13)
        Me.Label1.TabIndex = 6
        Me.Label1.Text = "Buyer Pay"
        Me.Label1.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'chkFixedAmt
        '
        Me.chkFixedAmt.AutoSize = True
        Me.chkFixedAmt.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.chkFixedAmt.Location = New System.Drawing.Point(235, 99)
        Me.chkFixedAmt.Name = "chkFixedAmt"
        Me.chkFixedAmt.Size = New System.Drawing.Size(102, 17)
        Me.chkFixedAmt.TabIndex = 47
        Me.chkFixedAmt.Text = "Fixed Amount"
        Me.chkFixedAmt.UseVisualStyleBackColor = True
        '
        'Label2
        '
        Me.Label2.AutoSize = True
        Me.Label2.BackColor = System.Drawing.Color.Transparent
        Me.Label2.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label2.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label2.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label2.Location = New System.Drawing.Point(8, 24)
        Me.Label2.Name = "Label2"
        Me.Label2.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label2.Size = New System.Drawing.Size(37, 13)
        Me.Label2.TabIndex = 9
        Me.Label2.Text = "Deed"
        '
        'Label3
        '
        Me.Label3.AutoSize = True
        Me.Label3.BackColor = System.Drawing.Color.Transparent
        Me.Label3.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label3.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label3.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label3.Location = New System.Drawing.Point(145, 2)
        Me.Label3.Name = "Label3"
        Me.Label3.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label3.Size = New System.Drawing.Size(56, 13)
        Me.Label3.TabIndex = 1
        Me.Label3.Text = "$ Per Pg"
        '
        'Label4
        '
        Me.Label4.AutoSize = True
        Me.Label4.BackColor = System.Drawing.Color.Transparent
        Me.Label4.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label4.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label4.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label4.Location = New System.Drawing.Point(343, 2)
        Me.Label4.Name = "Label4"
        Me.Label4.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label4.Size = New System.Drawing.Size(56, 13)
        Me.Label4.TabIndex = 4
        Me.Label4.Text = "$ Per Pg"
        '
        'chkFixedMort1
        '
        Me.chkFixedMort1.AutoSize = True
        Me.chkFixedMort1.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.chkFixedMort1.Location = New System.Drawing.Point(235, 49)
        Me.chkFixedMort1.Name = "chkFixedMort1"
        Me.chkFixedMort1.Size = New System.Drawing.Size(15, 14)
        Me.chkFixedMort1.TabIndex = 24
        Me.chkFixedMort1.UseVisualStyleBackColor = True
        '
        'Label8
        '
        Me.Label8.AutoSize = True
        Me.Label8.BackColor = System.Drawing.Color.Transparent
        Me.Label8.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label8.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label8.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label8.Location = New System.Drawing.Point(8, 48)
        Me.Label8.Name = "Label8"
        Me.Label8.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label8.Size = New System.Drawing.Size(60, 13)
        Me.Label8.TabIndex = 21
        Me.Label8.Text = "Mortgage"
        '
        'chkFixedMort2
        '
        Me.chkFixedMort2.AutoSize = True
        Me.chkFixedMort2.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.chkFixedMort2.Location = New System.Drawing.Point(429, 49)
        Me.chkFixedMort2.Name = "chkFixedMort2"
        Me.chkFixedMort2.Size = New System.Drawing.Size(15, 14)
        Me.chkFixedMort2.TabIndex = 27
        Me.chkFixedMort2.UseVisualStyleBackColor = True
        '
        'chkFixedRelease1
        '
        Me.chkFixedRelease1.AutoSize = True
        Me.chkFixedRelease1.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.chkFixedRelease1.Location = New System.Drawing.Point(235, 76)
        Me.chkFixedRelease1.Name = "chkFixedRelease1"
        Me.chkFixedRelease1.Size = New System.Drawing.Size(15, 14)
        Me.chkFixedRelease1.TabIndex = 36
        Me.chkFixedRelease1.UseVisualStyleBackColor = True
        '
        'Label5
        '
        Me.Label5.AutoSize = True
        Me.Label5.BackColor = System.Drawing.Color.Transparent
        Me.Label5.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label5.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label5.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label5.Location = New System.Drawing.Point(8, 73)
        Me.Label5.Name = "Label5"
        Me.Label5.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label5.Size = New System.Drawing.Size(53, 13)
        Me.Label5.TabIndex = 33
        Me.Label5.Text = "Release"
        '
        'chkFixedRelease2
        '
        Me.chkFixedRelease2.AutoSize = True
        Me.chkFixedRelease2.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.chkFixedRelease2.Location = New System.Drawing.Point(429, 75)
        Me.chkFixedRelease2.Name = "chkFixedRelease2"
        Me.chkFixedRelease2.Size = New System.Drawing.Size(15, 14)
        Me.chkFixedRelease2.TabIndex = 39
        Me.chkFixedRelease2.UseVisualStyleBackColor = True
        '
        'Label6
        '
        Me.Label6.AutoSize = True
        Me.Label6.BackColor = System.Drawing.Color.Transparent
        Me.Label6.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label6.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label6.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label6.Location = New System.Drawing.Point(511, 2)
        Me.Label6.Name = "Label6"
        Me.Label6.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label6.Size = New System.Drawing.Size(64, 13)
        Me.Label6.TabIndex = 7
        Me.Label6.Text = "Seller Pay"
        Me.Label6.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'lblSellerPerDeed
        '
        Me.lblSellerPerDeed.BackColor = System.Drawing.Color.Transparent
        Me.lblSellerPerDeed.Cursor = System.Windows.Forms.Cursors.Default
        Me.lblSellerPerDeed.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblSellerPerDeed.ForeColor = System.Drawing.SystemColors.ControlText
        Me.lblSellerPerDeed.Location = New System.Drawing.Point(512, 24)
        Me.lblSellerPerDeed.Name = "lblSellerPerDeed"
        Me.lblSellerPerDeed.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lblSellerPerDeed.Size = New System.Drawing.Size(46, 13)
        Me.lblSellerPerDeed.TabIndex = 18
        Me.lblSellerPerDeed.Text = "0"
        Me.lblSellerPerDeed.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'Label12
        '
        Me.Label12.AutoSize = True
        Me.Label12.BackColor = System.Drawing.Color.Transparent
        Me.Label12.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label12.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label12.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label12.Location = New System.Drawing.Point(556, 24)
        Me.Label12.Name = "Label12"
        Me.Label12.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label12.Size = New System.Drawing.Size(16, 13)
        Me.Label12.TabIndex = 19
        Me.Label12.Text = "%"
        Me.Label12.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'Label7
        '
        Me.Label7.AutoSize = True
        Me.Label7.BackColor = System.Drawing.Color.Transparent
        Me.Label7.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label7.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label7.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label7.Location = New System.Drawing.Point(498, 24)
        Me.Label7.Name = "Label7"
        Me.Label7.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label7.Size = New System.Drawing.Size(16, 13)
        Me.Label7.TabIndex = 17
        Me.Label7.Text = "%"
        Me.Label7.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'Label10
        '
        Me.Label10.AutoSize = True
        Me.Label10.BackColor = System.Drawing.Color.Transparent
        Me.Label10.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label10.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label10.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label10.Location = New System.Drawing.Point(498, 75)
        Me.Label10.Name = "Label10"
        Me.Label10.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label10.Size = New System.Drawing.Size(16, 13)
        Me.Label10.TabIndex = 41
        Me.Label10.Text = "%"
        Me.Label10.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'lblSellerPerMort
        '
        Me.lblSellerPerMort.BackColor = System.Drawing.Color.Transparent
        Me.lblSellerPerMort.Cursor = System.Windows.Forms.Cursors.Default
        Me.lblSellerPerMort.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblSellerPerMort.ForeColor = System.Drawing.SystemColors.ControlText
        Me.lblSellerPerMort.Location = New System.Drawing.Point(512, 50)
        Me.lblSellerPerMort.Name = "lblSellerPerMort"
        Me.lblSellerPerMort.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lblSellerPerMort.Size = New System.Drawing.Size(46, 13)
        Me.lblSellerPerMort.TabIndex = 30
        Me.lblSellerPerMort.Text = "0"
        Me.lblSellerPerMort.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'lblSellerPerRelease
        '
        Me.lblSellerPerRelease.BackColor = System.Drawing.Color.Transparent
        Me.lblSellerPerRelease.Cursor = System.Windows.Forms.Cursors.Default
        Me.lblSellerPerRelease.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblSellerPerRelease.ForeColor = System.Drawing.SystemColors.ControlText
        Me.lblSellerPerRelease.Location = New System.Drawing.Point(512, 75)
        Me.lblSellerPerRelease.Name = "lblSellerPerRelease"
        Me.lblSellerPerRelease.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lblSellerPerRelease.Size = New System.Drawing.Size(46, 13)
        Me.lblSellerPerRelease.TabIndex = 42
        Me.lblSellerPerRelease.Text = "100"
        Me.lblSellerPerRelease.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'Label11
        '
        Me.Label11.AutoSize = True
        Me.Label11.BackColor = System.Drawing.Color.Transparent
        Me.Label11.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label11.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label11.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label11.Location = New System.Drawing.Point(556, 50)
        Me.Label11.Name = "Label11"
        Me.Label11.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label11.Size = New System.Drawing.Size(16, 13)
        Me.Label11.TabIndex = 31
        Me.Label11.Text = "%"
        Me.Label11.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'Label13
        '
        Me.Label13.AutoSize = True
        Me.Label13.BackColor = System.Drawing.Color.Transparent
        Me.Label13.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label13.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label13.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label13.Location = New System.Drawing.Point(556, 75)
        Me.Label13.Name = "Label13"
        Me.Label13.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label13.Size = New System.Drawing.Size(16, 13)
        Me.Label13.TabIndex = 43
        Me.Label13.Text = "%"
        Me.Label13.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'Label14
        '
        Me.Label14.AutoSize = True
        Me.Label14.BackColor = System.Drawing.Color.Transparent
        Me.Label14.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label14.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label14.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label14.Location = New System.Drawing.Point(606, 2)
        Me.Label14.Name = "Label14"
        Me.Label14.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label14.Size = New System.Drawing.Size(49, 13)
        Me.Label14.TabIndex = 8
        Me.Label14.Text = "Amount"
        Me.Label14.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'chkAutoCalculate
        '
        Me.chkAutoCalculate.AutoSize = True
        Me.chkAutoCalculate.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.chkAutoCalculate.Location = New System.Drawing.Point(4, 114)
        Me.chkAutoCalculate.Name = "chkAutoCalculate"
        Me.chkAutoCalculate.Size = New System.Drawing.Size(101, 17)
        Me.chkAutoCalculate.TabIndex = 48
        Me.chkAutoCalculate.Text = "Auto calc tax"
        Me.chkAutoCalculate.UseVisualStyleBackColor = True
        '
        'Label15
        '
        Me.Label15.AutoSize = True
        Me.Label15.BackColor = System.Drawing.Color.Transparent
        Me.Label15.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label15.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label15.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label15.Location = New System.Drawing.Point(252, 2)
        Me.Label15.Name = "Label15"
        Me.Label15.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label15.Size = New System.Drawing.Size(103, 13)
        Me.Label15.TabIndex = 3
        Me.Label15.Text = "2nd Set:# of Pgs"
        '
        'Label16
        '
        Me.Label16.AutoSize = True
        Me.Label16.BackColor = System.Drawing.Color.Transparent
        Me.Label16.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label16.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label16.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label16.Location = New System.Drawing.Point(56, 2)
        Me.Label16.Name = "Label16"
        Me.Label16.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label16.Size = New System.Drawing.Size(99, 13)
        Me.Label16.TabIndex = 0
        Me.Label16.Text = "1st Set:# of Pgs"
        '
        'Label17
        '
        Me.Label17.AutoSize = True
        Me.Label17.BackColor = System.Drawing.Color.Transparent
        Me.Label17.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label17.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label17.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label17.Location = New System.Drawing.Point(69, 98)
        Me.Label17.Name = "Label17"
        Me.Label17.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label17.Size = New System.Drawing.Size(62, 13)
        Me.Label17.TabIndex = 45
        Me.Label17.Text = "Fixed Amt"
        '
        'uceAmtPerPgDeed1
        '
        Appearance28.FontData.BoldAsString = "False"
        Appearance28.FontData.Name = "Courier New"
        Me.uceAmtPerPgDeed1.Appearance = Appearance28
        Me.uceAmtPerPgDeed1.Font = New System.Drawing.Font("Courier New", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.uceAmtPerPgDeed1.FormatString = "#,##0.00000000;-#,##0.00000000"
        Me.uceAmtPerPgDeed1.Location = New System.Drawing.Point(133, 19)
        Me.uceAmtPerPgDeed1.MaskInput = "-nnn,nnn,nnn.nnnnnnnn"
        Me.uceAmtPerPgDeed1.Name = "uceAmtPerPgDeed1"
        Me.uceAmtPerPgDeed1.PromptChar = Global.Microsoft.VisualBasic.ChrW(32)
        Me.uceAmtPerPgDeed1.Size = New System.Drawing.Size(98, 23)
        Me.uceAmtPerPgDeed1.TabIndex = 11
        Me.uceAmtPerPgDeed1.TabNavigation = Infragistics.Win.UltraWinMaskedEdit.MaskedEditTabNavigation.NextSection
        '
        'uceAmtDeed
        '
        Appearance58.FontData.BoldAsString = "False"
        Appearance58.FontData.Name = "Courier New"
        Me.uceAmtDeed.Appearance = Appearance58
        Me.uceAmtDeed.Font = New System.Drawing.Font("Courier New", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.uceAmtDeed.FormatString = "#,##0.00;-#,##0.00"
        Me.uceAmtDeed.Location = New System.Drawing.Point(570, 20)
        Me.uceAmtDeed.MaskInput = "-nnn,nnn,nnn.nn"
        Me.uceAmtDeed.Name = "uceAmtDeed"
        Me.uceAmtDeed.PromptChar = Global.Microsoft.VisualBasic.ChrW(32)
        Me.uceAmtDeed.Size = New System.Drawing.Size(112, 23)
        Me.uceAmtDeed.TabIndex = 20
        Me.uceAmtDeed.TabNavigation = Infragistics.Win.UltraWinMaskedEdit.MaskedEditTabNavigation.NextSection
        '
        'uceAmtMort
        '
        Appearance30.FontData.BoldAsString = "False"
        Appearance30.FontData.Name = "Courier New"
        Me.uceAmtMort.Appearance = Appearance30
        Me.uceAmtMort.Font = New System.Drawing.Font("Courier New", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.uceAmtMort.FormatString = "#,##0.00;-#,##0.00"
        Me.uceAmtMort.Location = New System.Drawing.Point(570, 45)
        Me.uceAmtMort.MaskInput = "-nnn,nnn,nnn.nn"
        Me.uceAmtMort.Name = "uceAmtMort"
        Me.uceAmtMort.PromptChar = Global.Microsoft.VisualBasic.ChrW(32)
        Me.uceAmtMort.Size = New System.Drawing.Size(112, 23)
        Me.uceAmtMort.TabIndex = 32
        Me.uceAmtMort.TabNavigation = Infragistics.Win.UltraWinMaskedEdit.MaskedEditTabNavigation.NextSection
        '
        'uceAmtRelease
        '
        Appearance15.FontData.BoldAsString = "False"
        Appearance15.FontData.Name = "Courier New"
        Me.uceAmtRelease.Appearance = Appearance15
        Me.uceAmtRelease.Font = New System.Drawing.Font("Courier New", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.uceAmtRelease.FormatString = "#,##0.00;-#,##0.00"
        Me.uceAmtRelease.Location = New System.Drawing.Point(570, 70)
        Me.uceAmtRelease.MaskInput = "-nnn,nnn,nnn.nn"
        Me.uceAmtRelease.Name = "uceAmtRelease"
        Me.uceAmtRelease.PromptChar = Global.Microsoft.VisualBasic.ChrW(32)
        Me.uceAmtRelease.Size = New System.Drawing.Size(112, 23)
        Me.uceAmtRelease.TabIndex = 44
        Me.uceAmtRelease.TabNavigation = Infragistics.Win.UltraWinMaskedEdit.MaskedEditTabNavigation.NextSection
        '
        'uceAmtPerPgDeed2
        '
        Appearance49.FontData.BoldAsString = "False"
        Appearance49.FontData.Name = "Courier New"
        Me.uceAmtPerPgDeed2.Appearance = Appearance49
        Me.uceAmtPerPgDeed2.Font = New System.Drawing.Font("Courier New", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.uceAmtPerPgDeed2.FormatString = "#,##0.00000000;-#,##0.00000000"
        Me.uceAmtPerPgDeed2.Location = New System.Drawing.Point(327, 19)
        Me.uceAmtPerPgDeed2.MaskInput = "-nnn,nnn,nnn.nnnnnnnn"
        Me.uceAmtPerPgDeed2.Name = "uceAmtPerPgDeed2"
        Me.uceAmtPerPgDeed2.PromptChar = Global.Microsoft.VisualBasic.ChrW(32)
        Me.uceAmtPerPgDeed2.Size = New System.Drawing.Size(98, 23)
        Me.uceAmtPerPgDeed2.TabIndex = 14
        Me.uceAmtPerPgDeed2.TabNavigation = Infragistics.Win.UltraWinMaskedEdit.MaskedEditTabNavigation.NextSection
        '
        'uceAmtPerPgMort2
        '
        Appearance61.FontData.BoldAsString = "False"
        Appearance61.FontData.Name = "Courier New"
        Me.uceAmtPerPgMort2.Appearance = Appearance61
        Me.uceAmtPerPgMort2.Font = New System.Drawing.Font("Courier New", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.uceAmtPerPgMort2.FormatString = "#,##0.00000000;-#,##0.00000000"
        Me.uceAmtPerPgMort2.Location = New System.Drawing.Point(327, 45)
        Me.uceAmtPerPgMort2.MaskInput = "-nnn,nnn,nnn.nnnnnnnn"
        Me.uceAmtPerPgMort2.Name = "uceAmtPerPgMort2"
        Me.uceAmtPerPgMort2.PromptChar = Global.Microsoft.VisualBasic.ChrW(32)
        Me.uceAmtPerPgMort2.Size = New System.Drawing.Size(98, 23)
        Me.uceAmtPerPgMort2.TabIndex = 26
        Me.uceAmtPerPgMort2.TabNavigation = Infragistics.Win.UltraWinMaskedEdit.MaskedEditTabNavigation.NextSection
        '
        'uceAmtPerPgRelease2
        '
        Appearance4.FontData.BoldAsString = "False"
        Appearance4.FontData.Name = "Courier New"
        Me.uceAmtPerPgRelease2.Appearance = Appearance4
        Me.uceAmtPerPgRelease2.Font = New System.Drawing.Font("Courier New", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.uceAmtPerPgRelease2.FormatString = "#,##0.00000000;-#,##0.00000000"
        Me.uceAmtPerPgRelease2.Location = New System.Drawing.Point(327, 71)
        Me.uceAmtPerPgRelease2.MaskInput = "-nnn,nnn,nnn.nnnnnnnn"
        Me.uceAmtPerPgRelease2.Name = "uceAmtPerPgRelease2"
        Me.uceAmtPerPgRelease2.PromptChar = Global.Microsoft.VisualBasic.ChrW(32)
        Me.uceAmtPerPgRelease2.Size = New System.Drawing.Size(98, 23)
        Me.uceAmtPerPgRelease2.TabIndex = 38
        Me.uceAmtPerPgRelease2.TabNavigation = Infragistics.Win.UltraWinMaskedEdit.MaskedEditTabNavigation.NextSection
        '
        'uceAmtPerPgMort1
        '
        Appearance65.FontData.BoldAsString = "False"
        Appearance65.FontData.Name = "Courier New"
        Me.uceAmtPerPgMort1.Appearance = Appearance65
        Me.uceAmtPerPgMort1.Font = New System.Drawing.Font("Courier New", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.uceAmtPerPgMort1.FormatString = "#,##0.00000000;-#,##0.00000000"
        Me.uceAmtPerPgMort1.Location = New System.Drawing.Point(133, 45)
        Me.uceAmtPerPgMort1.MaskInput = "-nnn,nnn,nnn.nnnnnnnn"
        Me.uceAmtPerPgMort1.Name = "uceAmtPerPgMort1"
        Me.uceAmtPerPgMort1.PromptChar = Global.Microsoft.VisualBasic.ChrW(32)
        Me.uceAmtPerPgMort1.Size = New System.Drawing.Size(98, 23)
        Me.uceAmtPerPgMort1.TabIndex = 23
        Me.uceAmtPerPgMort1.TabNavigation = Infragistics.Win.UltraWinMaskedEdit.MaskedEditTabNavigation.NextSection
        '
        'uceAmtPerPgRelease1
        '
        Appearance1.FontData.BoldAsString = "False"
        Appearance1.FontData.Name = "Courier New"
        Me.uceAmtPerPgRelease1.Appearance = Appearance1
        Me.uceAmtPerPgRelease1.Font = New System.Drawing.Font("Courier New", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.uceAmtPerPgRelease1.FormatString = "#,##0.00000000;-#,##0.00000000"
        Me.uceAmtPerPgRelease1.Location = New System.Drawing.Point(133, 71)
        Me.uceAmtPerPgRelease1.MaskInput = "-nnn,nnn,nnn.nnnnnnnn"
        Me.uceAmtPerPgRelease1.Name = "uceAmtPerPgRelease1"
        Me.uceAmtPerPgRelease1.PromptChar = Global.Microsoft.VisualBasic.ChrW(32)
        Me.uceAmtPerPgRelease1.Size = New System.Drawing.Size(98, 23)
        Me.uceAmtPerPgRelease1.TabIndex = 35
        Me.uceAmtPerPgRelease1.TabNavigation = Infragistics.Win.UltraWinMaskedEdit.MaskedEditTabNavigation.NextSection
        '
        'uceFixedAmt
        '
        Appearance5.FontData.BoldAsString = "False"
        Appearance5.FontData.Name = "Courier New"
        Me.uceFixedAmt.Appearance = Appearance5
        Me.uceFixedAmt.Font = New System.Drawing.Font("Courier New", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.uceFixedAmt.FormatString = "#,##0.00;-#,##0.00"
        Me.uceFixedAmt.Location = New System.Drawing.Point(133, 96)
        Me.uceFixedAmt.MaskInput = "-nnn,nnn,nnn.nn"
        Me.uceFixedAmt.Name = "uceFixedAmt"
        Me.uceFixedAmt.PromptChar = Global.Microsoft.VisualBasic.ChrW(32)
        Me.uceFixedAmt.Size = New System.Drawing.Size(98, 23)
        Me.uceFixedAmt.TabIndex = 46
        Me.uceFixedAmt.TabNavigation = Infragistics.Win.UltraWinMaskedEdit.MaskedEditTabNavigation.NextSection
        '
        'Label18
        '
        Me.Label18.AutoSize = True
        Me.Label18.BackColor = System.Drawing.Color.Transparent
        Me.Label18.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label18.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label18.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label18.Location = New System.Drawing.Point(218, 2)
        Me.Label18.Name = "Label18"
        Me.Label18.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label18.Size = New System.Drawing.Size(37, 13)
        Me.Label18.TabIndex = 2
        Me.Label18.Text = "Fixed"
        '
        'Label19
        '
        Me.Label19.AutoSize = True
        Me.Label19.BackColor = System.Drawing.Color.Transparent
        Me.Label19.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label19.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label19.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label19.Location = New System.Drawing.Point(414, 2)
        Me.Label19.Name = "Label19"
        Me.Label19.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label19.Size = New System.Drawing.Size(37, 13)
        Me.Label19.TabIndex = 5
        Me.Label19.Text = "Fixed"
        '
        'uceNumOfPgsDeed1
        '
        Appearance63.FontData.BoldAsString = "False"
        Appearance63.FontData.Name = "Courier New"
        Me.uceNumOfPgsDeed1.Appearance = Appearance63
        Me.uceNumOfPgsDeed1.Font = New System.Drawing.Font("Courier New", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.uceNumOfPgsDeed1.FormatString = "#,###0;#,###0"
        Me.uceNumOfPgsDeed1.Location = New System.Drawing.Point(62, 19)
        Me.uceNumOfPgsDeed1.MaskInput = "nn,nnn"
        Me.uceNumOfPgsDeed1.Name = "uceNumOfPgsDeed1"
        Me.uceNumOfPgsDeed1.PromptChar = Global.Microsoft.VisualBasic.ChrW(32)
        Me.uceNumOfPgsDeed1.Size = New System.Drawing.Size(69, 23)
        Me.uceNumOfPgsDeed1.TabIndex = 10
        Me.uceNumOfPgsDeed1.TabNavigation = Infragistics.Win.UltraWinMaskedEdit.MaskedEditTabNavigation.NextSection
        '
        'uceNumOfPgsMort1
        '
        Appearance26.FontData.BoldAsString = "False"
        Appearance26.FontData.Name = "Courier New"
        Me.uceNumOfPgsMort1.Appearance = Appearance26
        Me.uceNumOfPgsMort1.Font = New System.Drawing.Font("Courier New", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.uceNumOfPgsMort1.FormatString = "#,###0;#,###0"
        Me.uceNumOfPgsMort1.Location = New System.Drawing.Point(62, 45)
        Me.uceNumOfPgsMort1.MaskInput = "nn,nnn"
        Me.uceNumOfPgsMort1.Name = "uceNumOfPgsMort1"
        Me.uceNumOfPgsMort1.PromptChar = Global.Microsoft.VisualBasic.ChrW(32)
        Me.uceNumOfPgsMort1.Size = New System.Drawing.Size(69, 23)
        Me.uceNumOfPgsMort1.TabIndex = 22
        Me.uceNumOfPgsMort1.TabNavigation = Infragistics.Win.UltraWinMaskedEdit.MaskedEditTabNavigation.NextSection
        '
        'uceNumOfPgsRelease1
        '
        Appearance16.FontData.BoldAsString = "False"
        Appearance16.FontData.Name = "Courier New"
        Me.uceNumOfPgsRelease1.Appearance = Appearance16
        Me.uceNumOfPgsRelease1.Font = New System.Drawing.Font("Courier New", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.uceNumOfPgsRelease1.FormatString = "#,###0;#,###0"
        Me.uceNumOfPgsRelease1.Location = New System.Drawing.Point(62, 71)
        Me.uceNumOfPgsRelease1.MaskInput = "nn,nnn"
        Me.uceNumOfPgsRelease1.Name = "uceNumOfPgsRelease1"
        Me.uceNumOfPgsRelease1.PromptChar = Global.Microsoft.VisualBasic.ChrW(32)
        Me.uceNumOfPgsRelease1.Size = New System.Drawing.Size(69, 23)
        Me.uceNumOfPgsRelease1.TabIndex = 34
        Me.uceNumOfPgsRelease1.TabNavigation = Infragistics.Win.UltraWinMaskedEdit.MaskedEditTabNavigation.NextSection
        '
        'uceNumOfPgsDeed2
        '
        Appearance11.FontData.BoldAsString = "False"
        Appearance11.FontData.Name = "Courier New"
        Me.uceNumOfPgsDeed2.Appearance = Appearance11
        Me.uceNumOfPgsDeed2.Font = New System.Drawing.Font("Courier New", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.uceNumOfPgsDeed2.FormatString = "#,###0;#,###0"
        Me.uceNumOfPgsDeed2.Location = New System.Drawing.Point(254, 19)
        Me.uceNumOfPgsDeed2.MaskInput = "nn,nnn"
        Me.uceNumOfPgsDeed2.Name = "uceNumOfPgsDeed2"
        Me.uceNumOfPgsDeed2.PromptChar = Global.Microsoft.VisualBasic.ChrW(32)
        Me.uceNumOfPgsDeed2.Size = New System.Drawing.Size(69, 23)
        Me.uceNumOfPgsDeed2.TabIndex = 13
        Me.uceNumOfPgsDeed2.TabNavigation = Infragistics.Win.UltraWinMaskedEdit.MaskedEditTabNavigation.NextSection
        '
        'uceNumOfPgsMort2
        '
        Appearance2.FontData.BoldAsString = "False"
        Appearance2.FontData.Name = "Courier New"
        Me.uceNumOfPgsMort2.Appearance = Appearance2
        Me.uceNumOfPgsMort2.Font = New System.Drawing.Font("Courier New", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.uceNumOfPgsMort2.FormatString = "#,###0;#,###0"
        Me.uceNumOfPgsMort2.Location = New System.Drawing.Point(254, 45)
        Me.uceNumOfPgsMort2.MaskInput = "nn,nnn"
        Me.uceNumOfPgsMort2.Name = "uceNumOfPgsMort2"
        Me.uceNumOfPgsMort2.PromptChar = Global.Microsoft.VisualBasic.ChrW(32)
        Me.uceNumOfPgsMort2.Size = New System.Drawing.Size(69, 23)
        Me.uceNumOfPgsMort2.TabIndex = 25
        Me.uceNumOfPgsMort2.TabNavigation = Infragistics.Win.UltraWinMaskedEdit.MaskedEditTabNavigation.NextSection
        '
        'uceNumOfPgsRelease2
        '
        Appearance3.FontData.BoldAsString = "False"
        Appearance3.FontData.Name = "Courier New"
        Me.uceNumOfPgsRelease2.Appearance = Appearance3
        Me.uceNumOfPgsRelease2.Font = New System.Drawing.Font("Courier New", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.uceNumOfPgsRelease2.FormatString = "#,###0;#,###0"
        Me.uceNumOfPgsRelease2.Location = New System.Drawing.Point(254, 71)
        Me.uceNumOfPgsRelease2.MaskInput = "nn,nnn"
        Me.uceNumOfPgsRelease2.Name = "uceNumOfPgsRelease2"
        Me.uceNumOfPgsRelease2.PromptChar = Global.Microsoft.VisualBasic.ChrW(32)
        Me.uceNumOfPgsRelease2.Size = New System.Drawing.Size(69, 23)
        Me.uceNumOfPgsRelease2.TabIndex = 37
        Me.uceNumOfPgsRelease2.TabNavigation = Infragistics.Win.UltraWinMaskedEdit.MaskedEditTabNavigation.NextSection
        '
        'uceBuyerPerDeed
        '
        Appearance25.FontData.BoldAsString = "False"
        Appearance25.FontData.Name = "Courier New"
        Me.uceBuyerPerDeed.Appearance = Appearance25
        Me.uceBuyerPerDeed.Font = New System.Drawing.Font("Courier New", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.uceBuyerPerDeed.FormatString = "##0.00;"
        Me.uceBuyerPerDeed.Location = New System.Drawing.Point(447, 19)
        Me.uceBuyerPerDeed.MaskInput = "nnn.nn"
        Me.uceBuyerPerDeed.MaxValue = New Decimal(New Integer() {100, 0, 0, 0})
        Me.uceBuyerPerDeed.Name = "uceBuyerPerDeed"
        Me.uceBuyerPerDeed.PromptChar = Global.Microsoft.VisualBasic.ChrW(32)
        Me.uceBuyerPerDeed.Size = New System.Drawing.Size(52, 23)
        Me.uceBuyerPerDeed.TabIndex = 16
        Me.uceBuyerPerDeed.TabNavigation = Infragistics.Win.UltraWinMaskedEdit.MaskedEditTabNavigation.NextSection
        '
        'uceBuyerPerMort
        '
        Appearance24.FontData.BoldAsString = "False"
        Appearance24.FontData.Name = "Courier New"
        Me.uceBuyerPerMort.Appearance = Appearance24
        Me.uceBuyerPerMort.Font = New System.Drawing.Font("Courier New", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.uceBuyerPerMort.FormatString = "##0.00;"
        Me.uceBuyerPerMort.Location = New System.Drawing.Point(447, 45)
        Me.uceBuyerPerMort.MaskInput = "nnn.nn"
        Me.uceBuyerPerMort.MaxValue = New Decimal(New Integer() {100, 0, 0, 0})
        Me.uceBuyerPerMort.Name = "uceBuyerPerMort"
        Me.uceBuyerPerMort.PromptChar = Global.Microsoft.VisualBasic.ChrW(32)
        Me.uceBuyerPerMort.Size = New System.Drawing.Size(52, 23)
        Me.uceBuyerPerMort.TabIndex = 28
        Me.uceBuyerPerMort.TabNavigation = Infragistics.Win.UltraWinMaskedEdit.MaskedEditTabNavigation.NextSection
        '
        'uceBuyerPerRelease
        '
        Appearance23.FontData.BoldAsString = "False"
        Appearance23.FontData.Name = "Courier New"
        Me.uceBuyerPerRelease.Appearance = Appearance23
        Me.uceBuyerPerRelease.Font = New System.Drawing.Font("Courier New", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.uceBuyerPerRelease.FormatString = "##0.00;"
        Me.uceBuyerPerRelease.Location = New System.Drawing.Point(447, 71)
        Me.uceBuyerPerRelease.MaskInput = "nnn.nn"
        Me.uceBuyerPerRelease.MaxValue = New Decimal(New Integer() {100, 0, 0, 0})
        Me.uceBuyerPerRelease.Name = "uceBuyerPerRelease"
        Me.uceBuyerPerRelease.PromptChar = Global.Microsoft.VisualBasic.ChrW(32)
        Me.uceBuyerPerRelease.Size = New System.Drawing.Size(52, 23)
        Me.uceBuyerPerRelease.TabIndex = 40
        Me.uceBuyerPerRelease.TabNavigation = Infragistics.Win.UltraWinMaskedEdit.MaskedEditTabNavigation.NextSection
        '
        'Label9
        '
        Me.Label9.AutoSize = True
        Me.Label9.BackColor = System.Drawing.Color.Transparent
        Me.Label9.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label9.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label9.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label9.Location = New System.Drawing.Point(498, 50)
        Me.Label9.Name = "Label9"
        Me.Label9.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label9.Size = New System.Drawing.Size(16, 13)
        Me.Label9.TabIndex = 29
        Me.Label9.Text = "%"
        Me.Label9.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'RecordFeeUI
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(96.0!, 96.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Dpi
        Me.Controls.Add(Me.uceBuyerPerRelease)
        Me.Controls.Add(Me.uceBuyerPerMort)
        Me.Controls.Add(Me.uceBuyerPerDeed)
        Me.Controls.Add(Me.uceNumOfPgsRelease2)
        Me.Controls.Add(Me.uceNumOfPgsRelease1)
        Me.Controls.Add(Me.uceNumOfPgsMort2)
        Me.Controls.Add(Me.uceNumOfPgsMort1)
        Me.Controls.Add(Me.uceNumOfPgsDeed2)
        Me.Controls.Add(Me.uceNumOfPgsDeed1)
        Me.Controls.Add(Me.uceFixedAmt)
        Me.Controls.Add(Me.uceAmtPerPgRelease2)
        Me.Controls.Add(Me.uceAmtPerPgRelease1)
        Me.Controls.Add(Me.uceAmtPerPgMort2)
        Me.Controls.Add(Me.uceAmtRelease)
        Me.Controls.Add(Me.uceAmtPerPgMort1)
        Me.Controls.Add(Me.uceAmtPerPgDeed2)
        Me.Controls.Add(Me.uceAmtMort)
        Me.Controls.Add(Me.uceAmtDeed)
        Me.Controls.Add(Me.uceAmtPerPgDeed1)
        Me.Controls.Add(Me.lblSellerPerRelease)
        Me.Controls.Add(Me.lblSellerPerMort)
        Me.Controls.Add(Me.lblSellerPerDeed)
        Me.Controls.Add(Me.Label14)
        Me.Controls.Add(Me.Label6)
        Me.Controls.Add(Me.chkFixedRelease1)
        Me.Controls.Add(Me.chkFixedAmt)
        Me.Controls.Add(Me.Label17)
        Me.Controls.Add(Me.Label5)
        Me.Controls.Add(Me.chkFixedRelease2)
        Me.Controls.Add(Me.chkFixedMort1)
        Me.Controls.Add(Me.Label8)
        Me.Controls.Add(Me.Label16)
        Me.Controls.Add(Me.chkFixedMort2)
        Me.Controls.Add(Me.Label15)
        Me.Controls.Add(Me.Label18)
        Me.Controls.Add(Me.Label19)
        Me.Controls.Add(Me.Label4)
        Me.Controls.Add(Me.chkFixedDeed1)
        Me.Controls.Add(Me.Label1)
        Me.Controls.Add(Me.Label3)
        Me.Controls.Add(Me.Label2)
        Me.Controls.Add(Me.chkFixedDeed2)
        Me.Controls.Add(Me.chkAutoCalculate)
        Me.Controls.Add(Me.txtPayee)
        Me.Controls.Add(Me.lblPayee)
        Me.Controls.Add(Me.Label13)
        Me.Controls.Add(Me.Label11)
        Me.Controls.Add(Me.Label12)
        Me.Controls.Add(Me.Label10)
        Me.Controls.Add(Me.Label9)
        Me.Controls.Add(Me.Label7)
        Me.Name = "RecordFeeUI"
        Me.Size = New System.Drawing.Size(688, 132)
        CType(Me.uceAmtPerPgDeed1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.uceAmtDeed, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.uceAmtMort, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.uceAmtRelease, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.uceAmtPerPgDeed2, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.uceAmtPerPgMort2, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.uceAmtPerPgRelease2, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.uceAmtPerPgMort1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.uceAmtPerPgRelease1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.uceFixedAmt, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.uceNumOfPgsDeed1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.uceNumOfPgsMort1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.uceNumOfPgsRelease1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.uceNumOfPgsDeed2, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.uceNumOfPgsMort2, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.uceNumOfPgsRelease2, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.uceBuyerPerDeed, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.uceBuyerPerMort, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.uceBuyerPerRelease, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Public WithEvents txtPayee As System.Windows.Forms.TextBox
    Public WithEvents lblPayee As System.Windows.Forms.Label
    Friend WithEvents chkFixedDeed1 As System.Windows.Forms.CheckBox
    Friend WithEvents chkFixedDeed2 As System.Windows.Forms.CheckBox
    Public WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents chkFixedAmt As System.Windows.Forms.CheckBox
    Public WithEvents Label2 As System.Windows.Forms.Label
    Public WithEvents Label3 As System.Windows.Forms.Label
    Public WithEvents Label4 As System.Windows.Forms.Label
    Friend WithEvents chkFixedMort1 As System.Windows.Forms.CheckBox
    Public WithEvents Label8 As System.Windows.Forms.Label
    Friend WithEvents chkFixedMort2 As System.Windows.Forms.CheckBox
    Friend WithEvents chkFixedRelease1 As System.Windows.Forms.CheckBox
    Public WithEvents Label5 As System.Windows.Forms.Label
    Friend WithEvents chkFixedRelease2 As System.Windows.Forms.CheckBox
    Public WithEvents Label6 As System.Windows.Forms.Label
    Public WithEvents lblSellerPerDeed As System.Windows.Forms.Label
    Public WithEvents Label12 As System.Windows.Forms.Label
    Public WithEvents Label7 As System.Windows.Forms.Label
    Public WithEvents Label10 As System.Windows.Forms.Label
    Public WithEvents lblSellerPerMort As System.Windows.Forms.Label
    Public WithEvents lblSellerPerRelease As System.Windows.Forms.Label
    Public WithEvents Label11 As System.Windows.Forms.Label
    Public WithEvents Label13 As System.Windows.Forms.Label
    Public WithEvents Label14 As System.Windows.Forms.Label
    Friend WithEvents chkAutoCalculate As System.Windows.Forms.CheckBox
    Public WithEvents Label15 As System.Windows.Forms.Label
    Public WithEvents Label16 As System.Windows.Forms.Label
    Public WithEvents Label17 As System.Windows.Forms.Label
    Friend WithEvents uceAmtPerPgDeed1 As Infragistics.Win.UltraWinEditors.UltraCurrencyEditor
    Friend WithEvents uceAmtDeed As Infragistics.Win.UltraWinEditors.UltraCurrencyEditor
    Friend WithEvents uceAmtMort As Infragistics.Win.UltraWinEditors.UltraCurrencyEditor
    Friend WithEvents uceAmtRelease As Infragistics.Win.UltraWinEditors.UltraCurrencyEditor
    Friend WithEvents uceAmtPerPgDeed2 As Infragistics.Win.UltraWinEditors.UltraCurrencyEditor
    Friend WithEvents uceAmtPerPgMort2 As Infragistics.Win.UltraWinEditors.UltraCurrencyEditor
    Friend WithEvents uceAmtPerPgRelease2 As Infragistics.Win.UltraWinEditors.UltraCurrencyEditor
    Friend WithEvents uceAmtPerPgMort1 As Infragistics.Win.UltraWinEditors.UltraCurrencyEditor
    Friend WithEvents uceAmtPerPgRelease1 As Infragistics.Win.UltraWinEditors.UltraCurrencyEditor
    Friend WithEvents uceFixedAmt As Infragistics.Win.UltraWinEditors.UltraCurrencyEditor
    Public WithEvents Label18 As System.Windows.Forms.Label
    Public WithEvents Label19 As System.Windows.Forms.Label
    Friend WithEvents uceNumOfPgsDeed1 As Infragistics.Win.UltraWinEditors.UltraCurrencyEditor
    Friend WithEvents uceNumOfPgsMort1 As Infragistics.Win.UltraWinEditors.UltraCurrencyEditor
    Friend WithEvents uceNumOfPgsRelease1 As Infragistics.Win.UltraWinEditors.UltraCurrencyEditor
    Friend WithEvents uceNumOfPgsDeed2 As Infragistics.Win.UltraWinEditors.UltraCurrencyEditor
    Friend WithEvents uceNumOfPgsMort2 As Infragistics.Win.UltraWinEditors.UltraCurrencyEditor
    Friend WithEvents uceNumOfPgsRelease2 As Infragistics.Win.UltraWinEditors.UltraCurrencyEditor
    Friend WithEvents uceBuyerPerDeed As Infragistics.Win.UltraWinEditors.UltraCurrencyEditor
    Friend WithEvents uceBuyerPerMort As Infragistics.Win.UltraWinEditors.UltraCurrencyEditor
    Friend WithEvents uceBuyerPerRelease As Infragistics.Win.UltraWinEditors.UltraCurrencyEditor
    Public WithEvents Label9 As System.Windows.Forms.Label
End Class
