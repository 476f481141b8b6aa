<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class GrossIncome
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
        Dim Appearance1 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Me.uneIncome_Total_M = New Infragistics.Win.UltraWinEditors.UltraNumericEditor
        Me.uneIncome_Total_F = New Infragistics.Win.UltraWinEditors.UltraNumericEditor
        Me.Label33 = New System.Windows.Forms.Label
        Me.lblFather = New System.Windows.Forms.Label
        Me.lblMother = New System.Windows.Forms.Label
        Me.grpDeductions = New System.Windows.Forms.GroupBox
        Me.grpIncome = New System.Windows.Forms.GroupBox
        Me.lblNotes = New System.Windows.Forms.Label
        Me.txtNotes = New System.Windows.Forms.TextBox
        Me.Label1 = New System.Windows.Forms.Label
        CType(Me.uneIncome_Total_M, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.uneIncome_Total_F, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'uneIncome_Total_M
        '
        Appearance2.BackColor = System.Drawing.Color.Red
        Appearance2.BackColorDisabled = System.Drawing.Color.Red
        Appearance2.FontData.BoldAsString = "False"
        Appearance2.FontData.Name = "Courier New"
        Appearance2.ForeColorDisabled = System.Drawing.Color.White
        Me.uneIncome_Total_M.Appearance = Appearance2
        Me.uneIncome_Total_M.BackColor = System.Drawing.Color.Red
        Me.uneIncome_Total_M.Enabled = False
        Me.uneIncome_Total_M.Font = New System.Drawing.Font("Courier New", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.uneIncome_Total_M.FormatString = "#,##0;-#,##0"
        Me.uneIncome_Total_M.Location = New System.Drawing.Point(646, 773)
        Me.uneIncome_Total_M.MaskInput = "-nnn,nnn,nnn"
        Me.uneIncome_Total_M.Name = "uneIncome_Total_M"
        Me.uneIncome_Total_M.Nullable = True
        Me.uneIncome_Total_M.PromptChar = Global.Microsoft.VisualBasic.ChrW(32)
        Me.uneIncome_Total_M.Size = New System.Drawing.Size(80, 23)
        Me.uneIncome_Total_M.SpinButtonAlignment = Infragistics.Win.ButtonAlignment.Left
        Me.uneIncome_Total_M.TabIndex = 23
        Me.uneIncome_Total_M.TabNavigation = Infragistics.Win.UltraWinMaskedEdit.MaskedEditTabNavigation.NextControl
        Me.uneIncome_Total_M.TabStop = False
        Me.uneIncome_Total_M.Value = Nothing
        '
        'uneIncome_Total_F
        '
        Appearance1.BackColor = System.Drawing.Color.Red
        Appearance1.BackColorDisabled = System.Drawing.Color.Red
        Appearance1.FontData.BoldAsString = "False"
        Appearance1.FontData.Name = "Courier New"
        Appearance1.ForeColorDisabled = System.Drawing.Color.White
        Me.uneIncome_Total_F.Appearance = Appearance1
        Me.uneIncome_Total_F.BackColor = System.Drawing.Color.Red
        Me.uneIncome_Total_F.Enabled = False
        Me.uneIncome_Total_F.Font = New System.Drawing.Font("Courier New", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.uneIncome_Total_F.FormatString = "#,##0;-#,##0"
        Me.uneIncome_Total_F.Location = New System.Drawing.Point(477, 772)
        Me.uneIncome_Total_F.MaskInput = "-nnn,nnn,nnn"
        Me.uneIncome_Total_F.Name = "uneIncome_Total_F"
        Me.uneIncome_Total_F.Nullable = True
        Me.uneIncome_Total_F.PromptChar = Global.Microsoft.VisualBasic.ChrW(32)
        Me.uneIncome_Total_F.Size = New System.Drawing.Size(80, 23)
        Me.uneIncome_Total_F.SpinButtonAlignment = Infragistics.Win.ButtonAlignment.Left
        Me.uneIncome_Total_F.TabIndex = 22
        Me.uneIncome_Total_F.TabNavigation = Infragistics.Win.UltraWinMaskedEdit.MaskedEditTabNavigation.NextControl
        Me.uneIncome_Total_F.TabStop = False
        Me.uneIncome_Total_F.Value = Nothing
        '
        'Label33
        '
        Me.Label33.AutoSize = True
        Me.Label33.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label33.Location = New System.Drawing.Point(329, 776)
        Me.Label33.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label33.Name = "Label33"
        Me.Label33.Size = New System.Drawing.Size(141, 15)
        Me.Label33.TabIndex = 21
        Me.Label33.Text = "Gross Income (Monthly)"
        '
        'lblFather
        '
        Me.lblFather.AutoSize = True
        Me.lblFather.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblFather.Location = New System.Drawing.Point(479, 28)
        Me.lblFather.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.lblFather.Name = "lblFather"
        Me.lblFather.Size = New System.Drawing.Size(43, 15)
        Me.lblFather.TabIndex = 14
        Me.lblFather.Text = "Father"
        '
        'lblMother
        '
        Me.lblMother.AutoSize = True
        Me.lblMother.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblMother.Location = New System.Drawing.Point(649, 28)
        Me.lblMother.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.lblMother.Name = "lblMother"
        Me.lblMother.Size = New System.Drawing.Size(47, 15)
        Me.lblMother.TabIndex = 15
        Me.lblMother.Text = "Mother"
        '
        'grpDeductions
        '
        Me.grpDeductions.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.grpDeductions.Location = New System.Drawing.Point(2, 610)
        Me.grpDeductions.Name = "grpDeductions"
        Me.grpDeductions.Size = New System.Drawing.Size(780, 156)
        Me.grpDeductions.TabIndex = 20
        Me.grpDeductions.TabStop = False
        Me.grpDeductions.Text = "Income Deductions (Monthly) (reasonable expenses required to produce income)"
        '
        'grpIncome
        '
        Me.grpIncome.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.grpIncome.Location = New System.Drawing.Point(0, 42)
        Me.grpIncome.Name = "grpIncome"
        Me.grpIncome.Size = New System.Drawing.Size(780, 562)
        Me.grpIncome.TabIndex = 16
        Me.grpIncome.TabStop = False
        Me.grpIncome.Text = "Income (Monthly)"
        '
        'lblNotes
        '
        Me.lblNotes.AutoSize = True
        Me.lblNotes.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblNotes.Location = New System.Drawing.Point(4, 811)
        Me.lblNotes.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.lblNotes.Name = "lblNotes"
        Me.lblNotes.Size = New System.Drawing.Size(279, 15)
        Me.lblNotes.TabIndex = 24
        Me.lblNotes.Text = "Notes (for internal use only - will not be printed) :"
        Me.lblNotes.TextAlign = System.Drawing.ContentAlignment.TopCenter
        '
        'txtNotes
        '
        Me.txtNotes.Font = New System.Drawing.Font("Courier New", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtNotes.Location = New System.Drawing.Point(3, 827)
        Me.txtNotes.Multiline = True
        Me.txtNotes.Name = "txtNotes"
        Me.txtNotes.ScrollBars = System.Windows.Forms.ScrollBars.Vertical
        Me.txtNotes.Size = New System.Drawing.Size(777, 78)
        Me.txtNotes.TabIndex = 25
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label1.Location = New System.Drawing.Point(-1, 3)
        Me.Label1.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(358, 15)
        Me.Label1.TabIndex = 13
        Me.Label1.Text = "Note: Use ""Calc"" button to convert values to monthly amounts."
        '
        'GrossIncome
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(96.0!, 96.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Dpi
        Me.AutoScroll = True
        Me.BackColor = System.Drawing.Color.Transparent
        Me.Controls.Add(Me.uneIncome_Total_M)
        Me.Controls.Add(Me.uneIncome_Total_F)
        Me.Controls.Add(Me.Label33)
        Me.Controls.Add(Me.lblFather)
        Me.Controls.Add(Me.lblMother)
        Me.Controls.Add(Me.grpDeductions)
        Me.Controls.Add(Me.grpIncome)
        Me.Controls.Add(Me.lblNotes)
        Me.Controls.Add(Me.txtNotes)
        Me.Controls.Add(Me.Label1)
        Me.Name = "GrossIncome"
        Me.Size = New System.Drawing.Size(785, 921)
        CType(Me.uneIncome_Total_M, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.uneIncome_Total_F, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Private WithEvents uneIncome_Total_M As Infragistics.Win.UltraWinEditors.UltraNumericEditor
    Private WithEvents uneIncome_Total_F As Infragistics.Win.UltraWinEditors.UltraNumericEditor
    Friend WithEvents Label33 As System.Windows.Forms.Label
    Friend WithEvents lblFather As System.Windows.Forms.Label
    Friend WithEvents lblMother As System.Windows.Forms.Label
    Friend WithEvents grpDeductions As System.Windows.Forms.GroupBox
    Friend WithEvents grpIncome As System.Windows.Forms.GroupBox
    Friend WithEvents lblNotes As System.Windows.Forms.Label
    Friend WithEvents txtNotes As System.Windows.Forms.TextBox
    Friend WithEvents Label1 As System.Windows.Forms.Label

End Class
