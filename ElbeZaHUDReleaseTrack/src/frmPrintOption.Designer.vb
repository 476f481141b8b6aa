<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmPrintOption
    Inherits System.Windows.Forms.Form

    'Form overrides dispose to clean up the component list.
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
        Me.btnOk = New System.Windows.Forms.Button
        Me.btnClose = New System.Windows.Forms.Button
        Me.chkInv_ = New System.Windows.Forms.CheckBox
        Me.chkPayoff_ = New System.Windows.Forms.CheckBox
        Me.chkIncStatuary_ = New System.Windows.Forms.CheckBox
        Me.SuspendLayout()
        '
        'btnOk
        '
        Me.btnOk.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.btnOk.Location = New System.Drawing.Point(196, 67)
        Me.btnOk.Name = "btnOk"
        Me.btnOk.Size = New System.Drawing.Size(63, 23)
        Me.btnOk.TabIndex = 3
        Me.btnOk.Text = "OK"
        Me.btnOk.UseVisualStyleBackColor = True
        '
        'btnClose
        '
        Me.btnClose.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.btnClose.Location = New System.Drawing.Point(265, 67)
        Me.btnClose.Name = "btnClose"
        Me.btnClose.Size = New System.Drawing.Size(63, 23)
        Me.btnClose.TabIndex = 4
        Me.btnClose.Text = "Close"
        Me.btnClose.UseVisualStyleBackColor = True
        '
        'chkInv_
        '
        Me.chkInv_.AutoSize = True
        Me.chkInv_.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.chkInv_.Location = New System.Drawing.Point(32, 12)
        Me.chkInv_.Name = "chkInv_"
        Me.chkInv_.Size = New System.Drawing.Size(156, 17)
        Me.chkInv_.TabIndex = 0
        Me.chkInv_.Text = "Print Contoso Invoice"
        Me.chkInv_.UseVisualStyleBackColor = True
        '
        'chkPayoff_
        '
        Me.chkPayoff_.AutoSize = True
        Me.chkPayoff_.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.chkPayoff_.Location = New System.Drawing.Point(32, 35)
        Me.chkPayoff_.Name = "chkPayoff_"
        Me.chkPayoff_.Size = New System.Drawing.Size(111, 17)
        Me.chkPayoff_.TabIndex = 1
        Me.chkPayoff_.Text = "Print Payoff Ltr"
        Me.chkPayoff_.UseVisualStyleBackColor = True
        '
        'chkIncStatuary_
        '
        Me.chkIncStatuary_.AutoSize = True
        Me.chkIncStatuary_.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.chkIncStatuary_.Location = New System.Drawing.Point(149, 35)
        Me.chkIncStatuary_.Name = "chkIncStatuary_"
        Me.chkIncStatuary_.Size = New System.Drawing.Size(185, 17)
        Me.chkIncStatuary_.TabIndex = 2
        Me.chkIncStatuary_.Text = "Include ""statuary language"""
        Me.chkIncStatuary_.UseVisualStyleBackColor = True
        '
        'frmPrintOption
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(96.0!, 96.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Dpi
        Me.ClientSize = New System.Drawing.Size(340, 102)
        Me.Controls.Add(Me.chkIncStatuary_)
        Me.Controls.Add(Me.chkPayoff_)
        Me.Controls.Add(Me.chkInv_)
        Me.Controls.Add(Me.btnOk)
        Me.Controls.Add(Me.btnClose)
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "frmPrintOption"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterParent
        Me.Text = "Release Track Order Print Option"
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents btnOk As System.Windows.Forms.Button
    Friend WithEvents btnClose As System.Windows.Forms.Button
    Friend WithEvents chkInv_ As System.Windows.Forms.CheckBox
    Friend WithEvents chkPayoff_ As System.Windows.Forms.CheckBox
    Friend WithEvents chkIncStatuary_ As System.Windows.Forms.CheckBox
End Class
