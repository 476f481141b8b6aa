<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class ucAssets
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
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(ucAssets))
        Dim Appearance5 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim Appearance12 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim Appearance6 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim Appearance1 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim Appearance2 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim Appearance10 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim Appearance8 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim Appearance7 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim Appearance3 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim Appearance4 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim Appearance9 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Me.Label42 = New System.Windows.Forms.Label
        Me.lblNotes = New System.Windows.Forms.Label
        Me.txtAssetsNotes = New System.Windows.Forms.TextBox
        Me.Label2 = New System.Windows.Forms.Label
        Me.Label11 = New System.Windows.Forms.Label
        Me.uneTotalNonExemptAssets = New Infragistics.Win.UltraWinEditors.UltraCurrencyEditor
        Me.uneTotalExemptAssets = New Infragistics.Win.UltraWinEditors.UltraCurrencyEditor
        Me.E_TotalAssets_EN = New System.Windows.Forms.Button
        Me.E_TotalToDistribute_EN = New System.Windows.Forms.Button
        Me.lblPartE = New System.Windows.Forms.Label
        Me.grpUnSpecifiedAssets = New Infragistics.Win.Misc.UltraGroupBox
        Me.grpLifeInsurance = New Infragistics.Win.Misc.UltraGroupBox
        Me.grpBusinessPartner = New Infragistics.Win.Misc.UltraGroupBox
        Me.grpPensionRetirement = New Infragistics.Win.Misc.UltraGroupBox
        Me.grpPersonalProperty = New Infragistics.Win.Misc.UltraGroupBox
        Me.grpVehicles = New Infragistics.Win.Misc.UltraGroupBox
        Me.grpBankCD = New Infragistics.Win.Misc.UltraGroupBox
        Me.grpRealEstate = New Infragistics.Win.Misc.UltraGroupBox
        Me.Label10 = New System.Windows.Forms.Label
        Me.Label9 = New System.Windows.Forms.Label
        Me.Label7 = New System.Windows.Forms.Label
        Me.Label5 = New System.Windows.Forms.Label
        Me.Label4 = New System.Windows.Forms.Label
        Me.Label8 = New System.Windows.Forms.Label
        Me.Label1 = New System.Windows.Forms.Label
        Me.grpStocksBonds = New Infragistics.Win.Misc.UltraGroupBox
        CType(Me.uneTotalNonExemptAssets, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.uneTotalExemptAssets, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.grpUnSpecifiedAssets, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.grpLifeInsurance, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.grpBusinessPartner, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.grpPensionRetirement, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.grpPersonalProperty, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.grpVehicles, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.grpBankCD, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.grpRealEstate, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.grpStocksBonds, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'Label42
        '
        Me.Label42.AutoSize = True
        Me.Label42.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label42.Location = New System.Drawing.Point(250, 1180)
        Me.Label42.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label42.Name = "Label42"
        Me.Label42.Size = New System.Drawing.Size(187, 15)
        Me.Label42.TabIndex = 35
        Me.Label42.Text = "TOTAL ASSETS (NON-EXEMPT) :"
        '
        'lblNotes
        '
        Me.lblNotes.AutoSize = True
        Me.lblNotes.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblNotes.Location = New System.Drawing.Point(4, 1240)
        Me.lblNotes.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.lblNotes.Name = "lblNotes"
        Me.lblNotes.Size = New System.Drawing.Size(360, 15)
        Me.lblNotes.TabIndex = 47
        Me.lblNotes.Text = "Notes (for internal use only - will not be printed with Finances) :"
        Me.lblNotes.TextAlign = System.Drawing.ContentAlignment.TopCenter
        '
        'txtAssetsNotes
        '
        Me.txtAssetsNotes.Font = New System.Drawing.Font("Courier New", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtAssetsNotes.Location = New System.Drawing.Point(5, 1259)
        Me.txtAssetsNotes.Multiline = True
        Me.txtAssetsNotes.Name = "txtAssetsNotes"
        Me.txtAssetsNotes.ScrollBars = System.Windows.Forms.ScrollBars.Vertical
        Me.txtAssetsNotes.Size = New System.Drawing.Size(787, 78)
        Me.txtAssetsNotes.TabIndex = 48
        '
        'Label2
        '
        Me.Label2.AutoSize = True
        Me.Label2.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label2.Location = New System.Drawing.Point(282, 1206)
        Me.Label2.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(150, 15)
        Me.Label2.TabIndex = 35
        Me.Label2.Text = "TOTAL EXEMPT ASSETS :"
        '
        'Label11
        '
        Me.Label11.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label11.Image = My.Resources.Main.bullet_black
        Me.Label11.ImageAlign = System.Drawing.ContentAlignment.TopLeft
        Me.Label11.Location = New System.Drawing.Point(8, 26)
        Me.Label11.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label11.Name = "Label11"
        Me.Label11.Size = New System.Drawing.Size(740, 51)
        Me.Label11.TabIndex = 60
        Me.Label11.Text = resources.GetString("Label11.Text")
        '
        'uneTotalNonExemptAssets
        '
        Appearance5.BackColor = System.Drawing.Color.Red
        Appearance5.BackColorDisabled = System.Drawing.Color.Red
        Appearance5.FontData.BoldAsString = "False"
        Appearance5.FontData.Name = "Courier New"
        Appearance5.ForeColorDisabled = System.Drawing.Color.White
        Me.uneTotalNonExemptAssets.Appearance = Appearance5
        Me.uneTotalNonExemptAssets.BackColor = System.Drawing.Color.Red
        Me.uneTotalNonExemptAssets.Enabled = False
        Me.uneTotalNonExemptAssets.Font = New System.Drawing.Font("Courier New", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.uneTotalNonExemptAssets.FormatString = "#,##0;-#,##0"
        Me.uneTotalNonExemptAssets.Location = New System.Drawing.Point(435, 1176)
        Me.uneTotalNonExemptAssets.MaskInput = "-nnn,nnn,nnn,nnn,nnn"
        Me.uneTotalNonExemptAssets.Name = "uneTotalNonExemptAssets"
        Me.uneTotalNonExemptAssets.PromptChar = Global.Microsoft.VisualBasic.ChrW(32)
        Me.uneTotalNonExemptAssets.Size = New System.Drawing.Size(92, 23)
        Me.uneTotalNonExemptAssets.TabIndex = 164
        Me.uneTotalNonExemptAssets.TabNavigation = Infragistics.Win.UltraWinMaskedEdit.MaskedEditTabNavigation.NextControl
        Me.uneTotalNonExemptAssets.TabStop = False
        '
        'uneTotalExemptAssets
        '
        Appearance12.BackColor = System.Drawing.Color.Red
        Appearance12.BackColorDisabled = System.Drawing.Color.Red
        Appearance12.FontData.BoldAsString = "False"
        Appearance12.FontData.Name = "Courier New"
        Appearance12.ForeColorDisabled = System.Drawing.Color.White
        Me.uneTotalExemptAssets.Appearance = Appearance12
        Me.uneTotalExemptAssets.BackColor = System.Drawing.Color.Red
        Me.uneTotalExemptAssets.Enabled = False
        Me.uneTotalExemptAssets.Font = New System.Drawing.Font("Courier New", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.uneTotalExemptAssets.FormatString = "#,##0;-#,##0"
        Me.uneTotalExemptAssets.Location = New System.Drawing.Point(435, 1203)
        Me.uneTotalExemptAssets.MaskInput = "-nnn,nnn,nnn,nnn,nnn"
        Me.uneTotalExemptAssets.Name = "uneTotalExemptAssets"
        Me.uneTotalExemptAssets.PromptChar = Global.Microsoft.VisualBasic.ChrW(32)
        Me.uneTotalExemptAssets.Size = New System.Drawing.Size(92, 23)
        Me.uneTotalExemptAssets.TabIndex = 164
        Me.uneTotalExemptAssets.TabNavigation = Infragistics.Win.UltraWinMaskedEdit.MaskedEditTabNavigation.NextControl
        Me.uneTotalExemptAssets.TabStop = False
        '
        'E_TotalAssets_EN
        '
        Me.E_TotalAssets_EN.Location = New System.Drawing.Point(533, 1177)
        Me.E_TotalAssets_EN.Name = "E_TotalAssets_EN"
        Me.E_TotalAssets_EN.Size = New System.Drawing.Size(20, 21)
        Me.E_TotalAssets_EN.TabIndex = 167
        Me.E_TotalAssets_EN.TabStop = False
        Me.E_TotalAssets_EN.UseVisualStyleBackColor = True
        '
        'E_TotalToDistribute_EN
        '
        Me.E_TotalToDistribute_EN.Location = New System.Drawing.Point(533, 1203)
        Me.E_TotalToDistribute_EN.Name = "E_TotalToDistribute_EN"
        Me.E_TotalToDistribute_EN.Size = New System.Drawing.Size(20, 21)
        Me.E_TotalToDistribute_EN.TabIndex = 167
        Me.E_TotalToDistribute_EN.TabStop = False
        Me.E_TotalToDistribute_EN.UseVisualStyleBackColor = True
        '
        'lblPartE
        '
        Me.lblPartE.AutoSize = True
        Me.lblPartE.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblPartE.Location = New System.Drawing.Point(8, 5)
        Me.lblPartE.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.lblPartE.Name = "lblPartE"
        Me.lblPartE.Size = New System.Drawing.Size(164, 16)
        Me.lblPartE.TabIndex = 59
        Me.lblPartE.Text = "STATEMENT OF ASSETS"
        '
        'grpUnSpecifiedAssets
        '
        Me.grpUnSpecifiedAssets.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Appearance6.FontData.BoldAsString = "True"
        Me.grpUnSpecifiedAssets.HeaderAppearance = Appearance6
        Me.grpUnSpecifiedAssets.Location = New System.Drawing.Point(5, 1052)
        Me.grpUnSpecifiedAssets.Name = "grpUnSpecifiedAssets"
        Me.grpUnSpecifiedAssets.Size = New System.Drawing.Size(787, 110)
        Me.grpUnSpecifiedAssets.TabIndex = 178
        Me.grpUnSpecifiedAssets.ViewStyle = CType(2, Infragistics.Win.Misc.GroupBoxViewStyle)
        '
        'grpLifeInsurance
        '
        Me.grpLifeInsurance.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Appearance1.FontData.BoldAsString = "True"
        Me.grpLifeInsurance.HeaderAppearance = Appearance1
        Me.grpLifeInsurance.Location = New System.Drawing.Point(5, 363)
        Me.grpLifeInsurance.Name = "grpLifeInsurance"
        Me.grpLifeInsurance.Size = New System.Drawing.Size(787, 91)
        Me.grpLifeInsurance.TabIndex = 176
        Me.grpLifeInsurance.ViewStyle = CType(2, Infragistics.Win.Misc.GroupBoxViewStyle)
        '
        'grpBusinessPartner
        '
        Me.grpBusinessPartner.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Appearance2.FontData.BoldAsString = "True"
        Me.grpBusinessPartner.HeaderAppearance = Appearance2
        Me.grpBusinessPartner.Location = New System.Drawing.Point(5, 684)
        Me.grpBusinessPartner.Name = "grpBusinessPartner"
        Me.grpBusinessPartner.Size = New System.Drawing.Size(787, 110)
        Me.grpBusinessPartner.TabIndex = 175
        Me.grpBusinessPartner.ViewStyle = CType(2, Infragistics.Win.Misc.GroupBoxViewStyle)
        '
        'grpPensionRetirement
        '
        Me.grpPensionRetirement.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Appearance10.FontData.BoldAsString = "True"
        Me.grpPensionRetirement.HeaderAppearance = Appearance10
        Me.grpPensionRetirement.Location = New System.Drawing.Point(5, 456)
        Me.grpPensionRetirement.Name = "grpPensionRetirement"
        Me.grpPensionRetirement.Size = New System.Drawing.Size(787, 113)
        Me.grpPensionRetirement.TabIndex = 173
        Me.grpPensionRetirement.ViewStyle = CType(2, Infragistics.Win.Misc.GroupBoxViewStyle)
        '
        'grpPersonalProperty
        '
        Me.grpPersonalProperty.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Appearance8.FontData.BoldAsString = "True"
        Me.grpPersonalProperty.HeaderAppearance = Appearance8
        Me.grpPersonalProperty.Location = New System.Drawing.Point(3, 926)
        Me.grpPersonalProperty.Name = "grpPersonalProperty"
        Me.grpPersonalProperty.Size = New System.Drawing.Size(787, 123)
        Me.grpPersonalProperty.TabIndex = 171
        Me.grpPersonalProperty.ViewStyle = CType(2, Infragistics.Win.Misc.GroupBoxViewStyle)
        '
        'grpVehicles
        '
        Me.grpVehicles.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Appearance7.FontData.BoldAsString = "True"
        Me.grpVehicles.HeaderAppearance = Appearance7
        Me.grpVehicles.Location = New System.Drawing.Point(3, 796)
        Me.grpVehicles.Name = "grpVehicles"
        Me.grpVehicles.Size = New System.Drawing.Size(787, 127)
        Me.grpVehicles.TabIndex = 170
        Me.grpVehicles.ViewStyle = CType(2, Infragistics.Win.Misc.GroupBoxViewStyle)
        '
        'grpBankCD
        '
        Me.grpBankCD.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Appearance3.FontData.BoldAsString = "True"
        Me.grpBankCD.HeaderAppearance = Appearance3
        Me.grpBankCD.Location = New System.Drawing.Point(5, 127)
        Me.grpBankCD.Name = "grpBankCD"
        Me.grpBankCD.Size = New System.Drawing.Size(787, 108)
        Me.grpBankCD.TabIndex = 169
        Me.grpBankCD.ViewStyle = CType(2, Infragistics.Win.Misc.GroupBoxViewStyle)
        '
        'grpRealEstate
        '
        Me.grpRealEstate.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Appearance4.FontData.BoldAsString = "True"
        Me.grpRealEstate.HeaderAppearance = Appearance4
        Me.grpRealEstate.Location = New System.Drawing.Point(5, 571)
        Me.grpRealEstate.Name = "grpRealEstate"
        Me.grpRealEstate.Size = New System.Drawing.Size(787, 110)
        Me.grpRealEstate.TabIndex = 168
        Me.grpRealEstate.ViewStyle = CType(2, Infragistics.Win.Misc.GroupBoxViewStyle)
        '
        'Label10
        '
        Me.Label10.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label10.Location = New System.Drawing.Point(616, 86)
        Me.Label10.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label10.Name = "Label10"
        Me.Label10.Size = New System.Drawing.Size(126, 18)
        Me.Label10.TabIndex = 180
        Me.Label10.Text = "Contested Position"
        '
        'Label9
        '
        Me.Label9.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label9.Location = New System.Drawing.Point(335, 76)
        Me.Label9.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label9.Name = "Label9"
        Me.Label9.Size = New System.Drawing.Size(71, 51)
        Me.Label9.TabIndex = 183
        Me.Label9.Text = "    Date Acquired     (Mo/Day/Yr). "
        '
        'Label7
        '
        Me.Label7.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label7.Location = New System.Drawing.Point(490, 90)
        Me.Label7.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label7.Name = "Label7"
        Me.Label7.Size = New System.Drawing.Size(58, 15)
        Me.Label7.TabIndex = 185
        Me.Label7.Text = "$ Value"
        '
        'Label5
        '
        Me.Label5.AutoSize = True
        Me.Label5.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label5.Location = New System.Drawing.Point(413, 90)
        Me.Label5.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label5.Name = "Label5"
        Me.Label5.Size = New System.Drawing.Size(69, 15)
        Me.Label5.TabIndex = 179
        Me.Label5.Text = "Ownership"
        '
        'Label4
        '
        Me.Label4.AutoSize = True
        Me.Label4.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label4.Location = New System.Drawing.Point(84, 90)
        Me.Label4.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(72, 15)
        Me.Label4.TabIndex = 181
        Me.Label4.Text = "Description"
        '
        'Label8
        '
        Me.Label8.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label8.Location = New System.Drawing.Point(562, 89)
        Me.Label8.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label8.Name = "Label8"
        Me.Label8.Size = New System.Drawing.Size(45, 15)
        Me.Label8.TabIndex = 182
        Me.Label8.Text = "Status"
        '
        'Label1
        '
        Me.Label1.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label1.Location = New System.Drawing.Point(626, 100)
        Me.Label1.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(92, 16)
        Me.Label1.TabIndex = 180
        Me.Label1.Text = " (Non-Marital)"
        '
        'grpStocksBonds
        '
        Me.grpStocksBonds.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Appearance9.FontData.BoldAsString = "True"
        Me.grpStocksBonds.HeaderAppearance = Appearance9
        Me.grpStocksBonds.Location = New System.Drawing.Point(5, 236)
        Me.grpStocksBonds.Name = "grpStocksBonds"
        Me.grpStocksBonds.Size = New System.Drawing.Size(787, 125)
        Me.grpStocksBonds.TabIndex = 186
        Me.grpStocksBonds.ViewStyle = CType(2, Infragistics.Win.Misc.GroupBoxViewStyle)
        '
        'ucAssets
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(96.0!, 96.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Dpi
        Me.AutoScroll = True
        Me.BackColor = System.Drawing.Color.Transparent
        Me.Controls.Add(Me.grpVehicles)
        Me.Controls.Add(Me.grpRealEstate)
        Me.Controls.Add(Me.grpLifeInsurance)
        Me.Controls.Add(Me.grpStocksBonds)
        Me.Controls.Add(Me.Label1)
        Me.Controls.Add(Me.Label10)
        Me.Controls.Add(Me.Label9)
        Me.Controls.Add(Me.Label7)
        Me.Controls.Add(Me.Label5)
        Me.Controls.Add(Me.Label4)
        Me.Controls.Add(Me.Label8)
        Me.Controls.Add(Me.grpUnSpecifiedAssets)
        Me.Controls.Add(Me.grpBusinessPartner)
        Me.Controls.Add(Me.grpPensionRetirement)
        Me.Controls.Add(Me.grpPersonalProperty)
        Me.Controls.Add(Me.grpBankCD)
        Me.Controls.Add(Me.E_TotalToDistribute_EN)
        Me.Controls.Add(Me.E_TotalAssets_EN)
        Me.Controls.Add(Me.uneTotalExemptAssets)
        Me.Controls.Add(Me.uneTotalNonExemptAssets)
        Me.Controls.Add(Me.lblNotes)
        Me.Controls.Add(Me.txtAssetsNotes)
        Me.Controls.Add(Me.lblPartE)
        Me.Controls.Add(Me.Label11)
        Me.Controls.Add(Me.Label2)
        Me.Controls.Add(Me.Label42)
        Me.Name = "ucAssets"
        Me.Size = New System.Drawing.Size(792, 1348)
        CType(Me.uneTotalNonExemptAssets, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.uneTotalExemptAssets, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.grpUnSpecifiedAssets, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.grpLifeInsurance, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.grpBusinessPartner, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.grpPensionRetirement, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.grpPersonalProperty, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.grpVehicles, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.grpBankCD, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.grpRealEstate, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.grpStocksBonds, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents Label42 As System.Windows.Forms.Label
    Friend WithEvents lblNotes As System.Windows.Forms.Label
    Friend WithEvents txtAssetsNotes As System.Windows.Forms.TextBox
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents Label11 As System.Windows.Forms.Label
    Friend WithEvents uneTotalNonExemptAssets As Infragistics.Win.UltraWinEditors.UltraCurrencyEditor
    Friend WithEvents uneTotalExemptAssets As Infragistics.Win.UltraWinEditors.UltraCurrencyEditor
    Friend WithEvents E_TotalAssets_EN As System.Windows.Forms.Button
    Friend WithEvents E_TotalToDistribute_EN As System.Windows.Forms.Button
    Friend WithEvents lblPartE As System.Windows.Forms.Label
    Friend WithEvents grpUnSpecifiedAssets As Infragistics.Win.Misc.UltraGroupBox
    Friend WithEvents grpLifeInsurance As Infragistics.Win.Misc.UltraGroupBox
    Friend WithEvents grpBusinessPartner As Infragistics.Win.Misc.UltraGroupBox
    Friend WithEvents grpPensionRetirement As Infragistics.Win.Misc.UltraGroupBox
    Friend WithEvents grpPersonalProperty As Infragistics.Win.Misc.UltraGroupBox
    Friend WithEvents grpVehicles As Infragistics.Win.Misc.UltraGroupBox
    Friend WithEvents grpBankCD As Infragistics.Win.Misc.UltraGroupBox
    Friend WithEvents grpRealEstate As Infragistics.Win.Misc.UltraGroupBox
    Friend WithEvents Label10 As System.Windows.Forms.Label
    Friend WithEvents Label9 As System.Windows.Forms.Label
    Friend WithEvents Label7 As System.Windows.Forms.Label
    Friend WithEvents Label5 As System.Windows.Forms.Label
    Friend WithEvents Label4 As System.Windows.Forms.Label
    Friend WithEvents Label8 As System.Windows.Forms.Label
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents grpStocksBonds As Infragistics.Win.Misc.UltraGroupBox

End Class
