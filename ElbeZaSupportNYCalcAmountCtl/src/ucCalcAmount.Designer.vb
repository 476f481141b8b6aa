<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class ucCalcAmount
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
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(ucCalcAmount))
        Me.btnCalc = New System.Windows.Forms.Button
        Me.uneAmount = New Infragistics.Win.UltraWinEditors.UltraNumericEditor
        Me.chkTBD = New System.Windows.Forms.CheckBox
        CType(Me.uneAmount, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'btnCalc
        '
        Me.btnCalc.Image = CType(resources.GetObject("btnCalc.Image"), System.Drawing.Image)
        Me.btnCalc.Location = New System.Drawing.Point(3, 1)
        Me.btnCalc.Name = "btnCalc"
        Me.btnCalc.Size = New System.Drawing.Size(20, 25)
        Me.btnCalc.TabIndex = 3
        Me.btnCalc.TabStop = False
        Me.btnCalc.UseVisualStyleBackColor = True
        '
        'uneAmount
        '
        Me.uneAmount.Font = New System.Drawing.Font("Courier New", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.uneAmount.FormatString = "#,##0;-#,##0"
        Me.uneAmount.Location = New System.Drawing.Point(26, 2)
        Me.uneAmount.MaskInput = "-n,nnn,nnn"
        Me.uneAmount.Name = "uneAmount"
        Me.uneAmount.Nullable = True
        Me.uneAmount.PromptChar = Global.Microsoft.VisualBasic.ChrW(32)
        Me.uneAmount.Size = New System.Drawing.Size(80, 23)
        Me.uneAmount.SpinButtonAlignment = Infragistics.Win.ButtonAlignment.Left
        Me.uneAmount.TabIndex = 4
        Me.uneAmount.TabNavigation = Infragistics.Win.UltraWinMaskedEdit.MaskedEditTabNavigation.NextControl
        Me.uneAmount.Value = Nothing
        '
        'chkTBD
        '
        Me.chkTBD.AutoSize = True
        Me.chkTBD.Location = New System.Drawing.Point(110, 5)
        Me.chkTBD.Name = "chkTBD"
        Me.chkTBD.Size = New System.Drawing.Size(15, 14)
        Me.chkTBD.TabIndex = 5
        Me.chkTBD.TabStop = False
        Me.chkTBD.UseVisualStyleBackColor = True
        '
        'ucCalcAmount
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(96.0!, 96.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Dpi
        Me.BackColor = System.Drawing.Color.Transparent
        Me.Controls.Add(Me.btnCalc)
        Me.Controls.Add(Me.uneAmount)
        Me.Controls.Add(Me.chkTBD)
        Me.Name = "ucCalcAmount"
        Me.Size = New System.Drawing.Size(128, 27)
        CType(Me.uneAmount, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents btnCalc As System.Windows.Forms.Button
    Private WithEvents uneAmount As Infragistics.Win.UltraWinEditors.UltraNumericEditor
    Friend WithEvents chkTBD As System.Windows.Forms.CheckBox

End Class
