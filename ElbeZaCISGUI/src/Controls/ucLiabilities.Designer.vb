Namespace Controls
<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class ucLiabilities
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
        Dim UltraCurrencyEditorNetAppearance As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim UltraCurrencyEditorGrossLiabilitiesAppearance As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Me.lblNotes = New System.Windows.Forms.Label()
        Me.txtLiabilitiesNotes = New System.Windows.Forms.TextBox()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.Label42 = New System.Windows.Forms.Label()
        Me.Label3 = New System.Windows.Forms.Label()
        Me.lblPartE = New System.Windows.Forms.Label()
        Me.Label4 = New System.Windows.Forms.Label()
        Me.Label5 = New System.Windows.Forms.Label()
        Me.Label6 = New System.Windows.Forms.Label()
        Me.Label7 = New System.Windows.Forms.Label()
        Me.Label8 = New System.Windows.Forms.Label()
        Me.Label9 = New System.Windows.Forms.Label()
        Me.Label10 = New System.Windows.Forms.Label()
        Me.Label11 = New System.Windows.Forms.Label()
        Me.Label12 = New System.Windows.Forms.Label()
        Me.chkIncludeExemptAssets = New System.Windows.Forms.CheckBox()
        Me.uneTotalGrossLiabilities = New Infragistics.Win.UltraWinEditors.UltraCurrencyEditor()
        Me.uneNetWorthDistribution = New Infragistics.Win.UltraWinEditors.UltraCurrencyEditor()
        Me.E_TotalLiabilities_EN = New System.Windows.Forms.Button()
        Me.E_NetWorth_EN = New System.Windows.Forms.Button()
        Me.pnlToolStrip = New System.Windows.Forms.Panel()
        Me.pnlMainGrid = New System.Windows.Forms.Panel()
        CType(Me.uneTotalGrossLiabilities, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.uneNetWorthDistribution, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'lblNotes
        '
        Me.lblNotes.AutoSize = True
        Me.lblNotes.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblNotes.Location = New System.Drawing.Point(-3, 619)
        Me.lblNotes.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.lblNotes.Name = "lblNotes"
        Me.lblNotes.Size = New System.Drawing.Size(328, 15)
        Me.lblNotes.TabIndex = 22
        Me.lblNotes.Text = "Notes (for internal use only - will not be printed with CIS) :"
        Me.lblNotes.TextAlign = System.Drawing.ContentAlignment.TopCenter
        '
        'txtLiabilitiesNotes
        '
        Me.txtLiabilitiesNotes.Font = New System.Drawing.Font("Courier New", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtLiabilitiesNotes.Location = New System.Drawing.Point(-2, 638)
        Me.txtLiabilitiesNotes.Multiline = True
        Me.txtLiabilitiesNotes.Name = "txtLiabilitiesNotes"
        Me.txtLiabilitiesNotes.ScrollBars = System.Windows.Forms.ScrollBars.Vertical
        Me.txtLiabilitiesNotes.Size = New System.Drawing.Size(792, 78)
        Me.txtLiabilitiesNotes.TabIndex = 23
        '
        'Label2
        '
        Me.Label2.AutoSize = True
        Me.Label2.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label2.Location = New System.Drawing.Point(197, 567)
        Me.Label2.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(186, 15)
        Me.Label2.TabIndex = 17
        Me.Label2.Text = "(excluding contingent liabilities)"
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label1.Location = New System.Drawing.Point(304, 588)
        Me.Label1.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(79, 15)
        Me.Label1.TabIndex = 18
        Me.Label1.Text = "NET WORTH:"
        '
        'Label42
        '
        Me.Label42.AutoSize = True
        Me.Label42.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label42.Location = New System.Drawing.Point(224, 552)
        Me.Label42.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label42.Name = "Label42"
        Me.Label42.Size = New System.Drawing.Size(159, 15)
        Me.Label42.TabIndex = 15
        Me.Label42.Text = "TOTAL GROSS LIABILITIES:"
        '
        'Label3
        '
        Me.Label3.AutoSize = True
        Me.Label3.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label3.Location = New System.Drawing.Point(197, 603)
        Me.Label3.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(193, 15)
        Me.Label3.TabIndex = 20
        Me.Label3.Text = "(subject to equitable distribution)"
        '
        'lblPartE
        '
        Me.lblPartE.AutoSize = True
        Me.lblPartE.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblPartE.Location = New System.Drawing.Point(4, 2)
        Me.lblPartE.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.lblPartE.Name = "lblPartE"
        Me.lblPartE.Size = New System.Drawing.Size(242, 16)
        Me.lblPartE.TabIndex = 0
        Me.lblPartE.Text = "PART &E. STATEMENT OF LIABILITIES"
        '
        'Label4
        '
        Me.Label4.AutoSize = True
        Me.Label4.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label4.Location = New System.Drawing.Point(66, 96)
        Me.Label4.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(72, 15)
        Me.Label4.TabIndex = 2
        Me.Label4.Text = "Description"
        '
        'Label5
        '
        Me.Label5.AutoSize = True
        Me.Label5.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label5.Location = New System.Drawing.Point(208, 96)
        Me.Label5.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label5.Name = "Label5"
        Me.Label5.Size = New System.Drawing.Size(31, 15)
        Me.Label5.TabIndex = 3
        Me.Label5.Text = "Title"
        '
        'Label6
        '
        Me.Label6.AutoSize = True
        Me.Label6.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label6.Location = New System.Drawing.Point(291, 96)
        Me.Label6.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label6.Name = "Label6"
        Me.Label6.Size = New System.Drawing.Size(46, 15)
        Me.Label6.TabIndex = 4
        Me.Label6.Text = "Details"
        '
        'Label7
        '
        Me.Label7.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label7.Location = New System.Drawing.Point(397, 87)
        Me.Label7.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label7.Name = "Label7"
        Me.Label7.Size = New System.Drawing.Size(58, 33)
        Me.Label7.TabIndex = 5
        Me.Label7.Text = "Monthly Payment"
        '
        'Label8
        '
        Me.Label8.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label8.Location = New System.Drawing.Point(550, 87)
        Me.Label8.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label8.Name = "Label8"
        Me.Label8.Size = New System.Drawing.Size(45, 33)
        Me.Label8.TabIndex = 7
        Me.Label8.Text = "Total Owed"
        '
        'Label9
        '
        Me.Label9.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label9.Location = New System.Drawing.Point(615, 79)
        Me.Label9.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label9.Name = "Label9"
        Me.Label9.Size = New System.Drawing.Size(75, 51)
        Me.Label9.TabIndex = 8
        Me.Label9.Text = "Date of Evaluation (Mo/Day/Yr). "
        '
        'Label10
        '
        Me.Label10.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label10.Location = New System.Drawing.Point(697, 79)
        Me.Label10.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label10.Name = "Label10"
        Me.Label10.Size = New System.Drawing.Size(63, 50)
        Me.Label10.TabIndex = 9
        Me.Label10.Text = "Exclude from Debt Service?"
        '
        'Label11
        '
        Me.Label11.AutoSize = True
        Me.Label11.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label11.Location = New System.Drawing.Point(4, 28)
        Me.Label11.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label11.Name = "Label11"
        Me.Label11.Size = New System.Drawing.Size(545, 15)
        Me.Label11.TabIndex = 1
        Me.Label11.Text = "In Details, state reason if you contend liability should not be considered in equ" & _
            "itable distribution."
        '
        'Label12
        '
        Me.Label12.AutoSize = True
        Me.Label12.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label12.Location = New System.Drawing.Point(474, 96)
        Me.Label12.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label12.Name = "Label12"
        Me.Label12.Size = New System.Drawing.Size(44, 15)
        Me.Label12.TabIndex = 6
        Me.Label12.Text = "Status"
        '
        'chkIncludeExemptAssets
        '
        Me.chkIncludeExemptAssets.AutoSize = True
        Me.chkIncludeExemptAssets.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.chkIncludeExemptAssets.Location = New System.Drawing.Point(525, 590)
        Me.chkIncludeExemptAssets.Name = "chkIncludeExemptAssets"
        Me.chkIncludeExemptAssets.Size = New System.Drawing.Size(225, 19)
        Me.chkIncludeExemptAssets.TabIndex = 21
        Me.chkIncludeExemptAssets.Text = "Include exempt assets in net worth"
        Me.chkIncludeExemptAssets.UseVisualStyleBackColor = True
        '
        'uneTotalGrossLiabilities
        '
        UltraCurrencyEditorGrossLiabilitiesAppearance.BackColor = System.Drawing.Color.Red
        UltraCurrencyEditorGrossLiabilitiesAppearance.BackColorDisabled = System.Drawing.Color.Red
        UltraCurrencyEditorGrossLiabilitiesAppearance.FontData.BoldAsString = "False"
        UltraCurrencyEditorGrossLiabilitiesAppearance.FontData.Name = "Courier New"
        UltraCurrencyEditorGrossLiabilitiesAppearance.ForeColorDisabled = System.Drawing.Color.White
        Me.uneTotalGrossLiabilities.Appearance = UltraCurrencyEditorGrossLiabilitiesAppearance
        Me.uneTotalGrossLiabilities.BackColor = System.Drawing.Color.Red
        Me.uneTotalGrossLiabilities.Enabled = False
        Me.uneTotalGrossLiabilities.Font = New System.Drawing.Font("Courier New", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.uneTotalGrossLiabilities.FormatString = "#,##0;-#,##0"
        Me.uneTotalGrossLiabilities.Location = New System.Drawing.Point(391, 553)
        Me.uneTotalGrossLiabilities.MaskInput = "-nnn,nnn,nnn,nnn,nnn"
        Me.uneTotalGrossLiabilities.Name = "uneTotalGrossLiabilities"
        Me.uneTotalGrossLiabilities.PromptChar = Global.Microsoft.VisualBasic.ChrW(32)
        Me.uneTotalGrossLiabilities.Size = New System.Drawing.Size(92, 23)
        Me.uneTotalGrossLiabilities.TabIndex = 164
        Me.uneTotalGrossLiabilities.TabNavigation = Infragistics.Win.UltraWinMaskedEdit.MaskedEditTabNavigation.NextControl
        Me.uneTotalGrossLiabilities.TabStop = False
        '
        'uneNetWorthDistribution
        '
        UltraCurrencyEditorNetAppearance.BackColor = System.Drawing.Color.Red
        UltraCurrencyEditorNetAppearance.BackColorDisabled = System.Drawing.Color.Red
        UltraCurrencyEditorNetAppearance.FontData.BoldAsString = "False"
        UltraCurrencyEditorNetAppearance.FontData.Name = "Courier New"
        UltraCurrencyEditorNetAppearance.ForeColorDisabled = System.Drawing.Color.White
        Me.uneNetWorthDistribution.Appearance = UltraCurrencyEditorNetAppearance
        Me.uneNetWorthDistribution.BackColor = System.Drawing.Color.Red
        Me.uneNetWorthDistribution.Enabled = False
        Me.uneNetWorthDistribution.Font = New System.Drawing.Font("Courier New", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.uneNetWorthDistribution.FormatString = "#,##0;-#,##0"
        Me.uneNetWorthDistribution.Location = New System.Drawing.Point(391, 586)
        Me.uneNetWorthDistribution.MaskInput = "-nnn,nnn,nnn,nnn,nnn"
        Me.uneNetWorthDistribution.Name = "uneNetWorthDistribution"
        Me.uneNetWorthDistribution.PromptChar = Global.Microsoft.VisualBasic.ChrW(32)
        Me.uneNetWorthDistribution.Size = New System.Drawing.Size(92, 23)
        Me.uneNetWorthDistribution.TabIndex = 164
        Me.uneNetWorthDistribution.TabNavigation = Infragistics.Win.UltraWinMaskedEdit.MaskedEditTabNavigation.NextControl
        Me.uneNetWorthDistribution.TabStop = False
        '
        'E_TotalLiabilities_EN
        '
        Me.E_TotalLiabilities_EN.Location = New System.Drawing.Point(489, 554)
        Me.E_TotalLiabilities_EN.Name = "E_TotalLiabilities_EN"
        Me.E_TotalLiabilities_EN.Size = New System.Drawing.Size(20, 21)
        Me.E_TotalLiabilities_EN.TabIndex = 168
        Me.E_TotalLiabilities_EN.TabStop = False
        Me.E_TotalLiabilities_EN.UseVisualStyleBackColor = True
        '
        'E_NetWorth_EN
        '
        Me.E_NetWorth_EN.Location = New System.Drawing.Point(489, 586)
        Me.E_NetWorth_EN.Name = "E_NetWorth_EN"
        Me.E_NetWorth_EN.Size = New System.Drawing.Size(20, 21)
        Me.E_NetWorth_EN.TabIndex = 168
        Me.E_NetWorth_EN.TabStop = False
        Me.E_NetWorth_EN.UseVisualStyleBackColor = True
        '
        'pnlToolStrip
        '
        Me.pnlToolStrip.Location = New System.Drawing.Point(7, 46)
        Me.pnlToolStrip.Name = "pnlToolStrip"
        Me.pnlToolStrip.Size = New System.Drawing.Size(772, 24)
        Me.pnlToolStrip.TabIndex = 169
        '
        'pnlMainGrid
        '
        Me.pnlMainGrid.AutoScroll = True
        Me.pnlMainGrid.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.pnlMainGrid.Location = New System.Drawing.Point(7, 123)
        Me.pnlMainGrid.Name = "pnlMainGrid"
        Me.pnlMainGrid.Size = New System.Drawing.Size(799, 424)
        Me.pnlMainGrid.TabIndex = 170
        '
        'ucLiabilities
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(96.0!, 96.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Dpi
        Me.AutoScroll = True
        Me.BackColor = System.Drawing.Color.Transparent
        Me.Controls.Add(Me.pnlMainGrid)
        Me.Controls.Add(Me.pnlToolStrip)
        Me.Controls.Add(Me.E_NetWorth_EN)
        Me.Controls.Add(Me.E_TotalLiabilities_EN)
        Me.Controls.Add(Me.uneNetWorthDistribution)
        Me.Controls.Add(Me.uneTotalGrossLiabilities)
        Me.Controls.Add(Me.chkIncludeExemptAssets)
        Me.Controls.Add(Me.Label10)
        Me.Controls.Add(Me.Label9)
        Me.Controls.Add(Me.Label8)
        Me.Controls.Add(Me.Label7)
        Me.Controls.Add(Me.Label12)
        Me.Controls.Add(Me.Label6)
        Me.Controls.Add(Me.Label5)
        Me.Controls.Add(Me.Label11)
        Me.Controls.Add(Me.Label4)
        Me.Controls.Add(Me.lblPartE)
        Me.Controls.Add(Me.lblNotes)
        Me.Controls.Add(Me.txtLiabilitiesNotes)
        Me.Controls.Add(Me.Label42)
        Me.Controls.Add(Me.Label1)
        Me.Controls.Add(Me.Label3)
        Me.Controls.Add(Me.Label2)
        Me.Name = "ucLiabilities"
        Me.Size = New System.Drawing.Size(810, 727)
        CType(Me.uneTotalGrossLiabilities, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.uneNetWorthDistribution, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents lblNotes As System.Windows.Forms.Label
    Friend WithEvents txtLiabilitiesNotes As System.Windows.Forms.TextBox
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents Label42 As System.Windows.Forms.Label
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents lblPartE As System.Windows.Forms.Label
    Friend WithEvents Label4 As System.Windows.Forms.Label
    Friend WithEvents Label5 As System.Windows.Forms.Label
    Friend WithEvents Label6 As System.Windows.Forms.Label
    Friend WithEvents Label7 As System.Windows.Forms.Label
    Friend WithEvents Label8 As System.Windows.Forms.Label
    Friend WithEvents Label9 As System.Windows.Forms.Label
    Friend WithEvents Label10 As System.Windows.Forms.Label
    Friend WithEvents Label11 As System.Windows.Forms.Label
    Friend WithEvents Label12 As System.Windows.Forms.Label
    Friend WithEvents chkIncludeExemptAssets As System.Windows.Forms.CheckBox
    Friend WithEvents uneTotalGrossLiabilities As Infragistics.Win.UltraWinEditors.UltraCurrencyEditor
    Friend WithEvents uneNetWorthDistribution As Infragistics.Win.UltraWinEditors.UltraCurrencyEditor
    Friend WithEvents E_TotalLiabilities_EN As System.Windows.Forms.Button
    Friend WithEvents E_NetWorth_EN As System.Windows.Forms.Button
    Friend WithEvents pnlToolStrip As System.Windows.Forms.Panel
    Friend WithEvents pnlMainGrid As System.Windows.Forms.Panel

End Class
End Namespace
