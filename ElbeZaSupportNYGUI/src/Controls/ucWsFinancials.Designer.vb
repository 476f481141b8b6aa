Namespace Controls
<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class ucWsFinancials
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
        Me.tabCtlWorkSheet_ = New System.Windows.Forms.TabControl
        Me.tabIncome_ = New System.Windows.Forms.TabPage
        Me.Label1 = New System.Windows.Forms.Label
        Me.grpIncome = New System.Windows.Forms.GroupBox
        Me.tabDeduction_ = New System.Windows.Forms.TabPage
        Me.Label2 = New System.Windows.Forms.Label
        Me.grpDeductions = New System.Windows.Forms.GroupBox
        Me.lblNotes = New System.Windows.Forms.Label
        Me.txtNotes = New System.Windows.Forms.TextBox
        Me.uneIncome_Total_M = New Infragistics.Win.UltraWinEditors.UltraNumericEditor
        Me.uneIncome_Total_F = New Infragistics.Win.UltraWinEditors.UltraNumericEditor
        Me.Label33 = New System.Windows.Forms.Label
        Me.Label3 = New System.Windows.Forms.Label
        Me.txtTempPayor = New System.Windows.Forms.TextBox
        Me.tabCtlWorkSheet_.SuspendLayout()
        Me.tabIncome_.SuspendLayout()
        Me.tabDeduction_.SuspendLayout()
        CType(Me.uneIncome_Total_M, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.uneIncome_Total_F, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'tabCtlWorkSheet_
        '
        Me.tabCtlWorkSheet_.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
                    Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.tabCtlWorkSheet_.Controls.Add(Me.tabIncome_)
        Me.tabCtlWorkSheet_.Controls.Add(Me.tabDeduction_)
        Me.tabCtlWorkSheet_.Location = New System.Drawing.Point(0, 0)
        Me.tabCtlWorkSheet_.Name = "tabCtlWorkSheet_"
        Me.tabCtlWorkSheet_.SelectedIndex = 0
        Me.tabCtlWorkSheet_.Size = New System.Drawing.Size(716, 169)
        Me.tabCtlWorkSheet_.TabIndex = 5
        Me.tabCtlWorkSheet_.TabStop = False
        '
        'tabIncome_
        '
        Me.tabIncome_.AutoScroll = True
        Me.tabIncome_.Controls.Add(Me.Label1)
        Me.tabIncome_.Controls.Add(Me.grpIncome)
        Me.tabIncome_.Location = New System.Drawing.Point(4, 22)
        Me.tabIncome_.Name = "tabIncome_"
        Me.tabIncome_.Padding = New System.Windows.Forms.Padding(3)
        Me.tabIncome_.Size = New System.Drawing.Size(708, 143)
        Me.tabIncome_.TabIndex = 1
        Me.tabIncome_.Text = "Income"
        Me.tabIncome_.UseVisualStyleBackColor = True
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label1.Location = New System.Drawing.Point(5, 3)
        Me.Label1.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(351, 15)
        Me.Label1.TabIndex = 14
        Me.Label1.Text = "Note: Use ""Calc"" button to convert values to annual amounts."
        '
        'grpIncome
        '
        Me.grpIncome.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
                    Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.grpIncome.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.grpIncome.Location = New System.Drawing.Point(0, 21)
        Me.grpIncome.Name = "grpIncome"
        Me.grpIncome.Size = New System.Drawing.Size(705, 116)
        Me.grpIncome.TabIndex = 17
        Me.grpIncome.TabStop = False
        Me.grpIncome.Text = "Gross Income (Annual)"
        '
        'tabDeduction_
        '
        Me.tabDeduction_.AutoScroll = True
        Me.tabDeduction_.Controls.Add(Me.Label2)
        Me.tabDeduction_.Controls.Add(Me.grpDeductions)
        Me.tabDeduction_.Location = New System.Drawing.Point(4, 22)
        Me.tabDeduction_.Name = "tabDeduction_"
        Me.tabDeduction_.Padding = New System.Windows.Forms.Padding(3)
        Me.tabDeduction_.Size = New System.Drawing.Size(708, 143)
        Me.tabDeduction_.TabIndex = 3
        Me.tabDeduction_.Text = "Deduction"
        Me.tabDeduction_.UseVisualStyleBackColor = True
        '
        'Label2
        '
        Me.Label2.AutoSize = True
        Me.Label2.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label2.Location = New System.Drawing.Point(5, 3)
        Me.Label2.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(351, 15)
        Me.Label2.TabIndex = 18
        Me.Label2.Text = "Note: Use ""Calc"" button to convert values to annual amounts."
        '
        'grpDeductions
        '
        Me.grpDeductions.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
                    Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.grpDeductions.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.grpDeductions.Location = New System.Drawing.Point(0, 21)
        Me.grpDeductions.Name = "grpDeductions"
        Me.grpDeductions.Size = New System.Drawing.Size(705, 133)
        Me.grpDeductions.TabIndex = 19
        Me.grpDeductions.TabStop = False
        Me.grpDeductions.Text = "Deductions (Annual)"
        '
        'lblNotes
        '
        Me.lblNotes.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.lblNotes.AutoSize = True
        Me.lblNotes.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblNotes.Location = New System.Drawing.Point(4, 235)
        Me.lblNotes.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.lblNotes.Name = "lblNotes"
        Me.lblNotes.Size = New System.Drawing.Size(372, 15)
        Me.lblNotes.TabIndex = 26
        Me.lblNotes.Text = "Notes (for internal use only - will not be printed with Worksheet) :"
        Me.lblNotes.TextAlign = System.Drawing.ContentAlignment.TopCenter
        '
        'txtNotes
        '
        Me.txtNotes.Anchor = CType(((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.txtNotes.Font = New System.Drawing.Font("Courier New", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtNotes.Location = New System.Drawing.Point(3, 251)
        Me.txtNotes.Multiline = True
        Me.txtNotes.Name = "txtNotes"
        Me.txtNotes.ScrollBars = System.Windows.Forms.ScrollBars.Vertical
        Me.txtNotes.Size = New System.Drawing.Size(709, 78)
        Me.txtNotes.TabIndex = 27
        '
        'uneIncome_Total_M
        '
        Me.uneIncome_Total_M.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Appearance1.BackColor = System.Drawing.Color.Red
        Appearance1.BackColorDisabled = System.Drawing.Color.Red
        Appearance1.FontData.BoldAsString = "False"
        Appearance1.FontData.Name = "Courier New"
        Appearance1.ForeColorDisabled = System.Drawing.Color.White
        Me.uneIncome_Total_M.Appearance = Appearance1
        Me.uneIncome_Total_M.BackColor = System.Drawing.Color.Red
        Me.uneIncome_Total_M.Enabled = False
        Me.uneIncome_Total_M.Font = New System.Drawing.Font("Courier New", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.uneIncome_Total_M.FormatString = "#,##0;-#,##0"
        Me.uneIncome_Total_M.Location = New System.Drawing.Point(622, 176)
        Me.uneIncome_Total_M.MaskInput = "-nnn,nnn,nnn"
        Me.uneIncome_Total_M.Name = "uneIncome_Total_M"
        Me.uneIncome_Total_M.Nullable = True
        Me.uneIncome_Total_M.PromptChar = Global.Microsoft.VisualBasic.ChrW(32)
        Me.uneIncome_Total_M.Size = New System.Drawing.Size(80, 23)
        Me.uneIncome_Total_M.SpinButtonAlignment = Infragistics.Win.ButtonAlignment.Right
        Me.uneIncome_Total_M.TabIndex = 30
        Me.uneIncome_Total_M.TabNavigation = Infragistics.Win.UltraWinMaskedEdit.MaskedEditTabNavigation.NextControl
        Me.uneIncome_Total_M.TabStop = False
        Me.uneIncome_Total_M.Value = Nothing
        '
        'uneIncome_Total_F
        '
        Me.uneIncome_Total_F.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Appearance2.BackColor = System.Drawing.Color.Red
        Appearance2.BackColorDisabled = System.Drawing.Color.Red
        Appearance2.FontData.BoldAsString = "False"
        Appearance2.FontData.Name = "Courier New"
        Appearance2.ForeColorDisabled = System.Drawing.Color.White
        Me.uneIncome_Total_F.Appearance = Appearance2
        Me.uneIncome_Total_F.BackColor = System.Drawing.Color.Red
        Me.uneIncome_Total_F.Enabled = False
        Me.uneIncome_Total_F.Font = New System.Drawing.Font("Courier New", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.uneIncome_Total_F.FormatString = "#,##0;-#,##0"
        Me.uneIncome_Total_F.Location = New System.Drawing.Point(457, 175)
        Me.uneIncome_Total_F.MaskInput = "-nnn,nnn,nnn"
        Me.uneIncome_Total_F.Name = "uneIncome_Total_F"
        Me.uneIncome_Total_F.Nullable = True
        Me.uneIncome_Total_F.PromptChar = Global.Microsoft.VisualBasic.ChrW(32)
        Me.uneIncome_Total_F.Size = New System.Drawing.Size(80, 23)
        Me.uneIncome_Total_F.SpinButtonAlignment = Infragistics.Win.ButtonAlignment.Right
        Me.uneIncome_Total_F.TabIndex = 29
        Me.uneIncome_Total_F.TabNavigation = Infragistics.Win.UltraWinMaskedEdit.MaskedEditTabNavigation.NextControl
        Me.uneIncome_Total_F.TabStop = False
        Me.uneIncome_Total_F.Value = Nothing
        '
        'Label33
        '
        Me.Label33.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.Label33.AutoSize = True
        Me.Label33.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label33.Location = New System.Drawing.Point(3, 179)
        Me.Label33.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label33.Name = "Label33"
        Me.Label33.Size = New System.Drawing.Size(244, 15)
        Me.Label33.TabIndex = 28
        Me.Label33.Text = "NET INCOME (Gross Income – Deductions)"
        '
        'Label3
        '
        Me.Label3.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.Label3.AutoSize = True
        Me.Label3.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label3.Location = New System.Drawing.Point(4, 206)
        Me.Label3.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(181, 15)
        Me.Label3.TabIndex = 31
        Me.Label3.Text = "Temporary Maintenance Payor"
        '
        'txtTempPayor
        '
        Me.txtTempPayor.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.txtTempPayor.BackColor = System.Drawing.Color.Red
        Me.txtTempPayor.Font = New System.Drawing.Font("Courier New", 9.0!)
        Me.txtTempPayor.ForeColor = System.Drawing.Color.White
        Me.txtTempPayor.Location = New System.Drawing.Point(539, 204)
        Me.txtTempPayor.Name = "txtTempPayor"
        Me.txtTempPayor.ReadOnly = True
        Me.txtTempPayor.Size = New System.Drawing.Size(80, 21)
        Me.txtTempPayor.TabIndex = 32
        '
        'ucWsFinancials
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.Controls.Add(Me.txtTempPayor)
        Me.Controls.Add(Me.Label3)
        Me.Controls.Add(Me.uneIncome_Total_M)
        Me.Controls.Add(Me.uneIncome_Total_F)
        Me.Controls.Add(Me.Label33)
        Me.Controls.Add(Me.lblNotes)
        Me.Controls.Add(Me.txtNotes)
        Me.Controls.Add(Me.tabCtlWorkSheet_)
        Me.Name = "ucWsFinancials"
        Me.Size = New System.Drawing.Size(716, 334)
        Me.tabCtlWorkSheet_.ResumeLayout(False)
        Me.tabIncome_.ResumeLayout(False)
        Me.tabIncome_.PerformLayout()
        Me.tabDeduction_.ResumeLayout(False)
        Me.tabDeduction_.PerformLayout()
        CType(Me.uneIncome_Total_M, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.uneIncome_Total_F, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents tabCtlWorkSheet_ As System.Windows.Forms.TabControl
    Friend WithEvents tabIncome_ As System.Windows.Forms.TabPage
    Friend WithEvents tabDeduction_ As System.Windows.Forms.TabPage
    Friend WithEvents lblNotes As System.Windows.Forms.Label
    Friend WithEvents txtNotes As System.Windows.Forms.TextBox
    Private WithEvents uneIncome_Total_M As Infragistics.Win.UltraWinEditors.UltraNumericEditor
    Private WithEvents uneIncome_Total_F As Infragistics.Win.UltraWinEditors.UltraNumericEditor
    Friend WithEvents Label33 As System.Windows.Forms.Label
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents grpIncome As System.Windows.Forms.GroupBox
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents grpDeductions As System.Windows.Forms.GroupBox
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents txtTempPayor As System.Windows.Forms.TextBox
End Class
End Namespace
