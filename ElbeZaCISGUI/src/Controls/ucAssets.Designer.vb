Namespace Controls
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
        Dim Appearance2 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim Appearance3 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim Appearance4 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Me.Label42 = New System.Windows.Forms.Label
        Me.lblNotes = New System.Windows.Forms.Label
        Me.txtAssetsNotes = New System.Windows.Forms.TextBox
        Me.Label1 = New System.Windows.Forms.Label
        Me.Label2 = New System.Windows.Forms.Label
        Me.Label10 = New System.Windows.Forms.Label
        Me.Label9 = New System.Windows.Forms.Label
        Me.Label8 = New System.Windows.Forms.Label
        Me.Label7 = New System.Windows.Forms.Label
        Me.Label6 = New System.Windows.Forms.Label
        Me.Label5 = New System.Windows.Forms.Label
        Me.Label11 = New System.Windows.Forms.Label
        Me.Label4 = New System.Windows.Forms.Label
        Me.lblPartE = New System.Windows.Forms.Label
        Me.uneTotalGrossAssets = New Infragistics.Win.UltraWinEditors.UltraCurrencyEditor
        Me.uneNoDistributionTotal = New Infragistics.Win.UltraWinEditors.UltraCurrencyEditor
        Me.uneDistributionTotal = New Infragistics.Win.UltraWinEditors.UltraCurrencyEditor
        Me.E_TotalAssets_EN = New System.Windows.Forms.Button
        Me.E_TotalToDistribute_EN = New System.Windows.Forms.Button
        Me.E_TotalNotToDistribute_EN = New System.Windows.Forms.Button
        Me.pnlToolStrip = New System.Windows.Forms.Panel
        Me.pnlMainGrid = New System.Windows.Forms.Panel
        CType(Me.uneTotalGrossAssets, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.uneNoDistributionTotal, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.uneDistributionTotal, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'Label42
        '
        Me.Label42.AutoSize = True
        Me.Label42.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label42.Location = New System.Drawing.Point(276, 545)
        Me.Label42.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label42.Name = "Label42"
        Me.Label42.Size = New System.Drawing.Size(141, 15)
        Me.Label42.TabIndex = 35
        Me.Label42.Text = "TOTAL GROSS ASSETS:"
        '
        'lblNotes
        '
        Me.lblNotes.AutoSize = True
        Me.lblNotes.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblNotes.Location = New System.Drawing.Point(12, 624)
        Me.lblNotes.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.lblNotes.Name = "lblNotes"
        Me.lblNotes.Size = New System.Drawing.Size(328, 15)
        Me.lblNotes.TabIndex = 47
        Me.lblNotes.Text = "Notes (for internal use only - will not be printed with CIS) :"
        Me.lblNotes.TextAlign = System.Drawing.ContentAlignment.TopCenter
        '
        'txtAssetsNotes
        '
        Me.txtAssetsNotes.Font = New System.Drawing.Font("Courier New", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtAssetsNotes.Location = New System.Drawing.Point(13, 643)
        Me.txtAssetsNotes.Multiline = True
        Me.txtAssetsNotes.Name = "txtAssetsNotes"
        Me.txtAssetsNotes.ScrollBars = System.Windows.Forms.ScrollBars.Vertical
        Me.txtAssetsNotes.Size = New System.Drawing.Size(787, 78)
        Me.txtAssetsNotes.TabIndex = 48
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label1.Location = New System.Drawing.Point(117, 596)
        Me.Label1.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(300, 15)
        Me.Label1.TabIndex = 35
        Me.Label1.Text = "TOTAL NOT SUBJECT TO EQUITABLE DISTRIBUTION:"
        '
        'Label2
        '
        Me.Label2.AutoSize = True
        Me.Label2.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label2.Location = New System.Drawing.Point(144, 568)
        Me.Label2.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(273, 15)
        Me.Label2.TabIndex = 35
        Me.Label2.Text = "TOTAL SUBJECT TO EQUITABLE DISTRIBUTION:"
        '
        'Label10
        '
        Me.Label10.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label10.Location = New System.Drawing.Point(616, 92)
        Me.Label10.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label10.Name = "Label10"
        Me.Label10.Size = New System.Drawing.Size(53, 15)
        Me.Label10.TabIndex = 62
        Me.Label10.Text = "Exempt"
        '
        'Label9
        '
        Me.Label9.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label9.Location = New System.Drawing.Point(675, 75)
        Me.Label9.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label9.Name = "Label9"
        Me.Label9.Size = New System.Drawing.Size(75, 51)
        Me.Label9.TabIndex = 65
        Me.Label9.Text = "Date of Evaluation (Mo/Day/Yr). "
        '
        'Label8
        '
        Me.Label8.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label8.Location = New System.Drawing.Point(546, 92)
        Me.Label8.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label8.Name = "Label8"
        Me.Label8.Size = New System.Drawing.Size(45, 15)
        Me.Label8.TabIndex = 64
        Me.Label8.Text = "Status"
        '
        'Label7
        '
        Me.Label7.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label7.Location = New System.Drawing.Point(476, 92)
        Me.Label7.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label7.Name = "Label7"
        Me.Label7.Size = New System.Drawing.Size(58, 15)
        Me.Label7.TabIndex = 67
        Me.Label7.Text = "$ Value"
        '
        'Label6
        '
        Me.Label6.AutoSize = True
        Me.Label6.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label6.Location = New System.Drawing.Point(346, 92)
        Me.Label6.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label6.Name = "Label6"
        Me.Label6.Size = New System.Drawing.Size(46, 15)
        Me.Label6.TabIndex = 66
        Me.Label6.Text = "Details"
        '
        'Label5
        '
        Me.Label5.AutoSize = True
        Me.Label5.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label5.Location = New System.Drawing.Point(246, 92)
        Me.Label5.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label5.Name = "Label5"
        Me.Label5.Size = New System.Drawing.Size(31, 15)
        Me.Label5.TabIndex = 61
        Me.Label5.Text = "Title"
        '
        'Label11
        '
        Me.Label11.AutoSize = True
        Me.Label11.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label11.Location = New System.Drawing.Point(8, 25)
        Me.Label11.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label11.Name = "Label11"
        Me.Label11.Size = New System.Drawing.Size(747, 15)
        Me.Label11.TabIndex = 60
        Me.Label11.Text = "In Details, enter Date of purchase/acquisition. If claim that asset is exempt, st" & _
            "ate reason and value of what is claimed to be exempt."
        '
        'Label4
        '
        Me.Label4.AutoSize = True
        Me.Label4.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label4.Location = New System.Drawing.Point(69, 92)
        Me.Label4.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(72, 15)
        Me.Label4.TabIndex = 63
        Me.Label4.Text = "Description"
        '
        'lblPartE
        '
        Me.lblPartE.AutoSize = True
        Me.lblPartE.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblPartE.Location = New System.Drawing.Point(8, 5)
        Me.lblPartE.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.lblPartE.Name = "lblPartE"
        Me.lblPartE.Size = New System.Drawing.Size(219, 16)
        Me.lblPartE.TabIndex = 59
        Me.lblPartE.Text = "PART &E. STATEMENT OF ASSETS"
        '
        'uneTotalGrossAssets
        '
        Appearance2.BackColor = System.Drawing.Color.Red
        Appearance2.BackColorDisabled = System.Drawing.Color.Red
        Appearance2.FontData.BoldAsString = "False"
        Appearance2.FontData.Name = "Courier New"
        Appearance2.ForeColorDisabled = System.Drawing.Color.White
        Me.uneTotalGrossAssets.Appearance = Appearance2
        Me.uneTotalGrossAssets.BackColor = System.Drawing.Color.Red
        Me.uneTotalGrossAssets.Enabled = False
        Me.uneTotalGrossAssets.Font = New System.Drawing.Font("Courier New", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.uneTotalGrossAssets.FormatString = "#,##0;-#,##0"
        Me.uneTotalGrossAssets.Location = New System.Drawing.Point(443, 541)
        Me.uneTotalGrossAssets.MaskInput = "-nnn,nnn,nnn,nnn,nnn"
        Me.uneTotalGrossAssets.Name = "uneTotalGrossAssets"
        Me.uneTotalGrossAssets.PromptChar = Global.Microsoft.VisualBasic.ChrW(32)
        Me.uneTotalGrossAssets.Size = New System.Drawing.Size(92, 23)
        Me.uneTotalGrossAssets.TabIndex = 164
        Me.uneTotalGrossAssets.TabNavigation = Infragistics.Win.UltraWinMaskedEdit.MaskedEditTabNavigation.NextControl
        Me.uneTotalGrossAssets.TabStop = False
        '
        'uneNoDistributionTotal
        '
        Appearance3.BackColor = System.Drawing.Color.Red
        Appearance3.BackColorDisabled = System.Drawing.Color.Red
        Appearance3.FontData.BoldAsString = "False"
        Appearance3.FontData.Name = "Courier New"
        Appearance3.ForeColorDisabled = System.Drawing.Color.White
        Me.uneNoDistributionTotal.Appearance = Appearance3
        Me.uneNoDistributionTotal.BackColor = System.Drawing.Color.Red
        Me.uneNoDistributionTotal.Enabled = False
        Me.uneNoDistributionTotal.Font = New System.Drawing.Font("Courier New", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.uneNoDistributionTotal.FormatString = "#,##0;-#,##0"
        Me.uneNoDistributionTotal.Location = New System.Drawing.Point(443, 596)
        Me.uneNoDistributionTotal.MaskInput = "-nnn,nnn,nnn,nnn,nnn"
        Me.uneNoDistributionTotal.Name = "uneNoDistributionTotal"
        Me.uneNoDistributionTotal.PromptChar = Global.Microsoft.VisualBasic.ChrW(32)
        Me.uneNoDistributionTotal.Size = New System.Drawing.Size(92, 23)
        Me.uneNoDistributionTotal.TabIndex = 164
        Me.uneNoDistributionTotal.TabNavigation = Infragistics.Win.UltraWinMaskedEdit.MaskedEditTabNavigation.NextControl
        Me.uneNoDistributionTotal.TabStop = False
        '
        'uneDistributionTotal
        '
        Appearance4.BackColor = System.Drawing.Color.Red
        Appearance4.BackColorDisabled = System.Drawing.Color.Red
        Appearance4.FontData.BoldAsString = "False"
        Appearance4.FontData.Name = "Courier New"
        Appearance4.ForeColorDisabled = System.Drawing.Color.White
        Me.uneDistributionTotal.Appearance = Appearance4
        Me.uneDistributionTotal.BackColor = System.Drawing.Color.Red
        Me.uneDistributionTotal.Enabled = False
        Me.uneDistributionTotal.Font = New System.Drawing.Font("Courier New", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.uneDistributionTotal.FormatString = "#,##0;-#,##0"
        Me.uneDistributionTotal.Location = New System.Drawing.Point(443, 568)
        Me.uneDistributionTotal.MaskInput = "-nnn,nnn,nnn,nnn,nnn"
        Me.uneDistributionTotal.Name = "uneDistributionTotal"
        Me.uneDistributionTotal.PromptChar = Global.Microsoft.VisualBasic.ChrW(32)
        Me.uneDistributionTotal.Size = New System.Drawing.Size(92, 23)
        Me.uneDistributionTotal.TabIndex = 164
        Me.uneDistributionTotal.TabNavigation = Infragistics.Win.UltraWinMaskedEdit.MaskedEditTabNavigation.NextControl
        Me.uneDistributionTotal.TabStop = False
        '
        'E_TotalAssets_EN
        '
        Me.E_TotalAssets_EN.Location = New System.Drawing.Point(541, 542)
        Me.E_TotalAssets_EN.Name = "E_TotalAssets_EN"
        Me.E_TotalAssets_EN.Size = New System.Drawing.Size(20, 21)
        Me.E_TotalAssets_EN.TabIndex = 167
        Me.E_TotalAssets_EN.TabStop = False
        Me.E_TotalAssets_EN.UseVisualStyleBackColor = True
        '
        'E_TotalToDistribute_EN
        '
        Me.E_TotalToDistribute_EN.Location = New System.Drawing.Point(541, 568)
        Me.E_TotalToDistribute_EN.Name = "E_TotalToDistribute_EN"
        Me.E_TotalToDistribute_EN.Size = New System.Drawing.Size(20, 21)
        Me.E_TotalToDistribute_EN.TabIndex = 167
        Me.E_TotalToDistribute_EN.TabStop = False
        Me.E_TotalToDistribute_EN.UseVisualStyleBackColor = True
        '
        'E_TotalNotToDistribute_EN
        '
        Me.E_TotalNotToDistribute_EN.Location = New System.Drawing.Point(541, 596)
        Me.E_TotalNotToDistribute_EN.Name = "E_TotalNotToDistribute_EN"
        Me.E_TotalNotToDistribute_EN.Size = New System.Drawing.Size(20, 21)
        Me.E_TotalNotToDistribute_EN.TabIndex = 167
        Me.E_TotalNotToDistribute_EN.TabStop = False
        Me.E_TotalNotToDistribute_EN.UseVisualStyleBackColor = True
        '
        'pnlToolStrip
        '
        Me.pnlToolStrip.Location = New System.Drawing.Point(11, 43)
        Me.pnlToolStrip.Name = "pnlToolStrip"
        Me.pnlToolStrip.Size = New System.Drawing.Size(772, 24)
        Me.pnlToolStrip.TabIndex = 168
        '
        'pnlMainGrid
        '
        Me.pnlMainGrid.AutoScroll = True
        Me.pnlMainGrid.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.pnlMainGrid.Location = New System.Drawing.Point(11, 129)
        Me.pnlMainGrid.Name = "pnlMainGrid"
        Me.pnlMainGrid.Size = New System.Drawing.Size(799, 407)
        Me.pnlMainGrid.TabIndex = 169
        '
        'ucAssets
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(96.0!, 96.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Dpi
        Me.AutoScroll = True
        Me.BackColor = System.Drawing.Color.Transparent
        Me.Controls.Add(Me.pnlMainGrid)
        Me.Controls.Add(Me.pnlToolStrip)
        Me.Controls.Add(Me.E_TotalNotToDistribute_EN)
        Me.Controls.Add(Me.E_TotalToDistribute_EN)
        Me.Controls.Add(Me.E_TotalAssets_EN)
        Me.Controls.Add(Me.uneDistributionTotal)
        Me.Controls.Add(Me.uneNoDistributionTotal)
        Me.Controls.Add(Me.uneTotalGrossAssets)
        Me.Controls.Add(Me.Label10)
        Me.Controls.Add(Me.Label9)
        Me.Controls.Add(Me.lblNotes)
        Me.Controls.Add(Me.Label7)
        Me.Controls.Add(Me.Label5)
        Me.Controls.Add(Me.Label4)
        Me.Controls.Add(Me.txtAssetsNotes)
        Me.Controls.Add(Me.lblPartE)
        Me.Controls.Add(Me.Label11)
        Me.Controls.Add(Me.Label6)
        Me.Controls.Add(Me.Label2)
        Me.Controls.Add(Me.Label8)
        Me.Controls.Add(Me.Label1)
        Me.Controls.Add(Me.Label42)
        Me.Name = "ucAssets"
        Me.Size = New System.Drawing.Size(814, 2008)
        CType(Me.uneTotalGrossAssets, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.uneNoDistributionTotal, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.uneDistributionTotal, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents Label42 As System.Windows.Forms.Label
    Friend WithEvents lblNotes As System.Windows.Forms.Label
    Friend WithEvents txtAssetsNotes As System.Windows.Forms.TextBox
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents Label10 As System.Windows.Forms.Label
    Friend WithEvents Label9 As System.Windows.Forms.Label
    Friend WithEvents Label8 As System.Windows.Forms.Label
    Friend WithEvents Label7 As System.Windows.Forms.Label
    Friend WithEvents Label6 As System.Windows.Forms.Label
    Friend WithEvents Label5 As System.Windows.Forms.Label
    Friend WithEvents Label11 As System.Windows.Forms.Label
    Friend WithEvents Label4 As System.Windows.Forms.Label
    Friend WithEvents lblPartE As System.Windows.Forms.Label
    Friend WithEvents uneTotalGrossAssets As Infragistics.Win.UltraWinEditors.UltraCurrencyEditor
    Friend WithEvents uneNoDistributionTotal As Infragistics.Win.UltraWinEditors.UltraCurrencyEditor
    Friend WithEvents uneDistributionTotal As Infragistics.Win.UltraWinEditors.UltraCurrencyEditor
    Friend WithEvents E_TotalAssets_EN As System.Windows.Forms.Button
    Friend WithEvents E_TotalToDistribute_EN As System.Windows.Forms.Button
    Friend WithEvents E_TotalNotToDistribute_EN As System.Windows.Forms.Button
    Friend WithEvents pnlToolStrip As System.Windows.Forms.Panel
    Friend WithEvents pnlMainGrid As System.Windows.Forms.Panel

End Class
End Namespace
