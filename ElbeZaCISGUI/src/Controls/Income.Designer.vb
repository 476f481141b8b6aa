Namespace Controls
<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class Income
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
        Dim Appearance3 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim Appearance1 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim Appearance4 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim Appearance2 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Me.Label1 = New System.Windows.Forms.Label
        Me.lblNotes = New System.Windows.Forms.Label
        Me.txtNotes = New System.Windows.Forms.TextBox
        Me.uneTaxable_Total_NC = New Infragistics.Win.UltraWinEditors.UltraNumericEditor
        Me.uneTaxable_Total_C = New Infragistics.Win.UltraWinEditors.UltraNumericEditor
        Me.Label42 = New System.Windows.Forms.Label
        Me.grpTaxableIncome = New System.Windows.Forms.GroupBox
        Me.lblCustodial = New System.Windows.Forms.Label
        Me.lblNonCustodial = New System.Windows.Forms.Label
        Me.grpNonTaxableIncome = New System.Windows.Forms.GroupBox
        Me.uneNonTaxable_Total_NC = New Infragistics.Win.UltraWinEditors.UltraNumericEditor
        Me.uneNonTaxable_Total_C = New Infragistics.Win.UltraWinEditors.UltraNumericEditor
        Me.Label33 = New System.Windows.Forms.Label
        CType(Me.uneTaxable_Total_NC, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.uneTaxable_Total_C, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.uneNonTaxable_Total_NC, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.uneNonTaxable_Total_C, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label1.Location = New System.Drawing.Point(-3, 2)
        Me.Label1.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(534, 15)
        Me.Label1.TabIndex = 0
        Me.Label1.Text = "Note: Use ""Calc"" button available with each income type to convert values to weekl" & _
            "y income.  "
        '
        'lblNotes
        '
        Me.lblNotes.AutoSize = True
        Me.lblNotes.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblNotes.Location = New System.Drawing.Point(1, 720)
        Me.lblNotes.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.lblNotes.Name = "lblNotes"
        Me.lblNotes.Size = New System.Drawing.Size(372, 15)
        Me.lblNotes.TabIndex = 11
        Me.lblNotes.Text = "Notes (for internal use only - will not be printed with Worksheet) :"
        Me.lblNotes.TextAlign = System.Drawing.ContentAlignment.TopCenter
        '
        'txtNotes
        '
        Me.txtNotes.Font = New System.Drawing.Font("Courier New", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtNotes.Location = New System.Drawing.Point(0, 736)
        Me.txtNotes.Multiline = True
        Me.txtNotes.Name = "txtNotes"
        Me.txtNotes.ScrollBars = System.Windows.Forms.ScrollBars.Vertical
        Me.txtNotes.Size = New System.Drawing.Size(777, 78)
        Me.txtNotes.TabIndex = 12
        '
        'uneTaxable_Total_NC
        '
        Appearance3.BackColor = System.Drawing.Color.Red
        Appearance3.BackColorDisabled = System.Drawing.Color.Red
        Appearance3.FontData.BoldAsString = "False"
        Appearance3.FontData.Name = "Courier New"
        Appearance3.ForeColorDisabled = System.Drawing.Color.White
        Me.uneTaxable_Total_NC.Appearance = Appearance3
        Me.uneTaxable_Total_NC.BackColor = System.Drawing.Color.Red
        Me.uneTaxable_Total_NC.Enabled = False
        Me.uneTaxable_Total_NC.Font = New System.Drawing.Font("Courier New", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.uneTaxable_Total_NC.FormatString = "#,##0;-#,##0"
        Me.uneTaxable_Total_NC.Location = New System.Drawing.Point(642, 364)
        Me.uneTaxable_Total_NC.MaskInput = "-nnn,nnn,nnn"
        Me.uneTaxable_Total_NC.Name = "uneTaxable_Total_NC"
        Me.uneTaxable_Total_NC.Nullable = True
        Me.uneTaxable_Total_NC.PromptChar = Global.Microsoft.VisualBasic.ChrW(32)
        Me.uneTaxable_Total_NC.Size = New System.Drawing.Size(80, 23)
        Me.uneTaxable_Total_NC.SpinButtonAlignment = Infragistics.Win.ButtonAlignment.Left
        Me.uneTaxable_Total_NC.TabIndex = 6
        Me.uneTaxable_Total_NC.TabNavigation = Infragistics.Win.UltraWinMaskedEdit.MaskedEditTabNavigation.NextControl
        Me.uneTaxable_Total_NC.TabStop = False
        Me.uneTaxable_Total_NC.Value = Nothing
        '
        'uneTaxable_Total_C
        '
        Appearance1.BackColor = System.Drawing.Color.Red
        Appearance1.BackColorDisabled = System.Drawing.Color.Red
        Appearance1.FontData.BoldAsString = "False"
        Appearance1.FontData.Name = "Courier New"
        Appearance1.ForeColorDisabled = System.Drawing.Color.White
        Me.uneTaxable_Total_C.Appearance = Appearance1
        Me.uneTaxable_Total_C.BackColor = System.Drawing.Color.Red
        Me.uneTaxable_Total_C.Enabled = False
        Me.uneTaxable_Total_C.Font = New System.Drawing.Font("Courier New", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.uneTaxable_Total_C.FormatString = "#,##0;-#,##0"
        Me.uneTaxable_Total_C.Location = New System.Drawing.Point(473, 363)
        Me.uneTaxable_Total_C.MaskInput = "-nnn,nnn,nnn"
        Me.uneTaxable_Total_C.Name = "uneTaxable_Total_C"
        Me.uneTaxable_Total_C.Nullable = True
        Me.uneTaxable_Total_C.PromptChar = Global.Microsoft.VisualBasic.ChrW(32)
        Me.uneTaxable_Total_C.Size = New System.Drawing.Size(80, 23)
        Me.uneTaxable_Total_C.SpinButtonAlignment = Infragistics.Win.ButtonAlignment.Left
        Me.uneTaxable_Total_C.TabIndex = 5
        Me.uneTaxable_Total_C.TabNavigation = Infragistics.Win.UltraWinMaskedEdit.MaskedEditTabNavigation.NextControl
        Me.uneTaxable_Total_C.TabStop = False
        Me.uneTaxable_Total_C.Value = Nothing
        '
        'Label42
        '
        Me.Label42.AutoSize = True
        Me.Label42.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label42.Location = New System.Drawing.Point(283, 367)
        Me.Label42.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label42.Name = "Label42"
        Me.Label42.Size = New System.Drawing.Size(187, 15)
        Me.Label42.TabIndex = 4
        Me.Label42.Text = "Gross Taxable Income (Weekly)"
        '
        'grpTaxableIncome
        '
        Me.grpTaxableIncome.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.grpTaxableIncome.Location = New System.Drawing.Point(0, 41)
        Me.grpTaxableIncome.Name = "grpTaxableIncome"
        Me.grpTaxableIncome.Size = New System.Drawing.Size(780, 315)
        Me.grpTaxableIncome.TabIndex = 3
        Me.grpTaxableIncome.TabStop = False
        Me.grpTaxableIncome.Text = "Taxable Income (Weekly)"
        '
        'lblCustodial
        '
        Me.lblCustodial.AutoSize = True
        Me.lblCustodial.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblCustodial.Location = New System.Drawing.Point(460, 27)
        Me.lblCustodial.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.lblCustodial.Name = "lblCustodial"
        Me.lblCustodial.Size = New System.Drawing.Size(101, 15)
        Me.lblCustodial.TabIndex = 1
        Me.lblCustodial.Text = "Custodial (PPR)  "
        '
        'lblNonCustodial
        '
        Me.lblNonCustodial.AutoSize = True
        Me.lblNonCustodial.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblNonCustodial.Location = New System.Drawing.Point(617, 27)
        Me.lblNonCustodial.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.lblNonCustodial.Name = "lblNonCustodial"
        Me.lblNonCustodial.Size = New System.Drawing.Size(121, 15)
        Me.lblNonCustodial.TabIndex = 2
        Me.lblNonCustodial.Text = "Non-Custodial (PAR)"
        '
        'grpNonTaxableIncome
        '
        Me.grpNonTaxableIncome.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.grpNonTaxableIncome.Location = New System.Drawing.Point(0, 386)
        Me.grpNonTaxableIncome.Name = "grpNonTaxableIncome"
        Me.grpNonTaxableIncome.Size = New System.Drawing.Size(780, 293)
        Me.grpNonTaxableIncome.TabIndex = 7
        Me.grpNonTaxableIncome.TabStop = False
        Me.grpNonTaxableIncome.Text = "Non-Taxable Income (Weekly)"
        '
        'uneNonTaxable_Total_NC
        '
        Appearance4.BackColor = System.Drawing.Color.Red
        Appearance4.BackColorDisabled = System.Drawing.Color.Red
        Appearance4.FontData.BoldAsString = "False"
        Appearance4.FontData.Name = "Courier New"
        Appearance4.ForeColorDisabled = System.Drawing.Color.White
        Me.uneNonTaxable_Total_NC.Appearance = Appearance4
        Me.uneNonTaxable_Total_NC.BackColor = System.Drawing.Color.Red
        Me.uneNonTaxable_Total_NC.Enabled = False
        Me.uneNonTaxable_Total_NC.Font = New System.Drawing.Font("Courier New", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.uneNonTaxable_Total_NC.FormatString = "#,##0;-#,##0"
        Me.uneNonTaxable_Total_NC.Location = New System.Drawing.Point(642, 687)
        Me.uneNonTaxable_Total_NC.MaskInput = "-nnn,nnn,nnn"
        Me.uneNonTaxable_Total_NC.Name = "uneNonTaxable_Total_NC"
        Me.uneNonTaxable_Total_NC.Nullable = True
        Me.uneNonTaxable_Total_NC.PromptChar = Global.Microsoft.VisualBasic.ChrW(32)
        Me.uneNonTaxable_Total_NC.Size = New System.Drawing.Size(80, 23)
        Me.uneNonTaxable_Total_NC.SpinButtonAlignment = Infragistics.Win.ButtonAlignment.Left
        Me.uneNonTaxable_Total_NC.TabIndex = 10
        Me.uneNonTaxable_Total_NC.TabNavigation = Infragistics.Win.UltraWinMaskedEdit.MaskedEditTabNavigation.NextControl
        Me.uneNonTaxable_Total_NC.TabStop = False
        Me.uneNonTaxable_Total_NC.Value = Nothing
        '
        'uneNonTaxable_Total_C
        '
        Appearance2.BackColor = System.Drawing.Color.Red
        Appearance2.BackColorDisabled = System.Drawing.Color.Red
        Appearance2.FontData.BoldAsString = "False"
        Appearance2.FontData.Name = "Courier New"
        Appearance2.ForeColorDisabled = System.Drawing.Color.White
        Me.uneNonTaxable_Total_C.Appearance = Appearance2
        Me.uneNonTaxable_Total_C.BackColor = System.Drawing.Color.Red
        Me.uneNonTaxable_Total_C.Enabled = False
        Me.uneNonTaxable_Total_C.Font = New System.Drawing.Font("Courier New", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.uneNonTaxable_Total_C.FormatString = "#,##0;-#,##0"
        Me.uneNonTaxable_Total_C.Location = New System.Drawing.Point(473, 686)
        Me.uneNonTaxable_Total_C.MaskInput = "-nnn,nnn,nnn"
        Me.uneNonTaxable_Total_C.Name = "uneNonTaxable_Total_C"
        Me.uneNonTaxable_Total_C.Nullable = True
        Me.uneNonTaxable_Total_C.PromptChar = Global.Microsoft.VisualBasic.ChrW(32)
        Me.uneNonTaxable_Total_C.Size = New System.Drawing.Size(80, 23)
        Me.uneNonTaxable_Total_C.SpinButtonAlignment = Infragistics.Win.ButtonAlignment.Left
        Me.uneNonTaxable_Total_C.TabIndex = 9
        Me.uneNonTaxable_Total_C.TabNavigation = Infragistics.Win.UltraWinMaskedEdit.MaskedEditTabNavigation.NextControl
        Me.uneNonTaxable_Total_C.TabStop = False
        Me.uneNonTaxable_Total_C.Value = Nothing
        '
        'Label33
        '
        Me.Label33.AutoSize = True
        Me.Label33.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label33.Location = New System.Drawing.Point(257, 690)
        Me.Label33.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label33.Name = "Label33"
        Me.Label33.Size = New System.Drawing.Size(213, 15)
        Me.Label33.TabIndex = 8
        Me.Label33.Text = "Gross Non-Taxable Income (Weekly)"
        '
        'Income
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(96.0!, 96.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Dpi
        Me.AutoScroll = True
        Me.BackColor = System.Drawing.Color.Transparent
        Me.Controls.Add(Me.uneNonTaxable_Total_NC)
        Me.Controls.Add(Me.uneNonTaxable_Total_C)
        Me.Controls.Add(Me.Label33)
        Me.Controls.Add(Me.lblCustodial)
        Me.Controls.Add(Me.lblNonCustodial)
        Me.Controls.Add(Me.grpNonTaxableIncome)
        Me.Controls.Add(Me.grpTaxableIncome)
        Me.Controls.Add(Me.uneTaxable_Total_NC)
        Me.Controls.Add(Me.uneTaxable_Total_C)
        Me.Controls.Add(Me.Label42)
        Me.Controls.Add(Me.lblNotes)
        Me.Controls.Add(Me.txtNotes)
        Me.Controls.Add(Me.Label1)
        Me.Name = "Income"
        Me.Size = New System.Drawing.Size(780, 819)
        CType(Me.uneTaxable_Total_NC, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.uneTaxable_Total_C, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.uneNonTaxable_Total_NC, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.uneNonTaxable_Total_C, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents lblNotes As System.Windows.Forms.Label
    Friend WithEvents txtNotes As System.Windows.Forms.TextBox
    Private WithEvents uneTaxable_Total_NC As Infragistics.Win.UltraWinEditors.UltraNumericEditor
    Private WithEvents uneTaxable_Total_C As Infragistics.Win.UltraWinEditors.UltraNumericEditor
    Friend WithEvents Label42 As System.Windows.Forms.Label
    Friend WithEvents grpTaxableIncome As System.Windows.Forms.GroupBox
    Friend WithEvents lblCustodial As System.Windows.Forms.Label
    Friend WithEvents lblNonCustodial As System.Windows.Forms.Label
    Friend WithEvents grpNonTaxableIncome As System.Windows.Forms.GroupBox
    Private WithEvents uneNonTaxable_Total_NC As Infragistics.Win.UltraWinEditors.UltraNumericEditor
    Private WithEvents uneNonTaxable_Total_C As Infragistics.Win.UltraWinEditors.UltraNumericEditor
    Friend WithEvents Label33 As System.Windows.Forms.Label

End Class
End Namespace
