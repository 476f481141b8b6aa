<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmMergeTextProperties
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
        Me.btnCancel = New System.Windows.Forms.Button
        Me.btnOk = New System.Windows.Forms.Button
        Me.lblFldText = New System.Windows.Forms.Label
        Me.txtFldText = New System.Windows.Forms.TextBox
        Me.lblFormat = New System.Windows.Forms.Label
        Me.cboFormat = New System.Windows.Forms.ComboBox
        Me.txtTrueVal = New System.Windows.Forms.TextBox
        Me.txtFalseVal = New System.Windows.Forms.TextBox
        Me.lblTrueVal = New System.Windows.Forms.Label
        Me.lblFalseVal = New System.Windows.Forms.Label
        Me.pnlFormat = New System.Windows.Forms.Panel
        Me.pnlFormat.SuspendLayout()
        Me.SuspendLayout()
        '
        'btnCancel
        '
        Me.btnCancel.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.btnCancel.Location = New System.Drawing.Point(335, 95)
        Me.btnCancel.Name = "btnCancel"
        Me.btnCancel.Size = New System.Drawing.Size(75, 23)
        Me.btnCancel.TabIndex = 4
        Me.btnCancel.Text = "Cancel"
        Me.btnCancel.UseVisualStyleBackColor = True
        '
        'btnOk
        '
        Me.btnOk.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.btnOk.Location = New System.Drawing.Point(254, 95)
        Me.btnOk.Name = "btnOk"
        Me.btnOk.Size = New System.Drawing.Size(75, 23)
        Me.btnOk.TabIndex = 3
        Me.btnOk.Text = "Ok"
        Me.btnOk.UseVisualStyleBackColor = True
        '
        'lblFldText
        '
        Me.lblFldText.AutoSize = True
        Me.lblFldText.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblFldText.Location = New System.Drawing.Point(12, 13)
        Me.lblFldText.Name = "lblFldText"
        Me.lblFldText.Size = New System.Drawing.Size(84, 13)
        Me.lblFldText.TabIndex = 0
        Me.lblFldText.Text = "Display Name"
        '
        'txtFldText
        '
        Me.txtFldText.Location = New System.Drawing.Point(102, 10)
        Me.txtFldText.Name = "txtFldText"
        Me.txtFldText.Size = New System.Drawing.Size(308, 20)
        Me.txtFldText.TabIndex = 1
        '
        'lblFormat
        '
        Me.lblFormat.AutoSize = True
        Me.lblFormat.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblFormat.Location = New System.Drawing.Point(51, 6)
        Me.lblFormat.Name = "lblFormat"
        Me.lblFormat.Size = New System.Drawing.Size(45, 13)
        Me.lblFormat.TabIndex = 0
        Me.lblFormat.Text = "Format"
        '
        'cboFormat
        '
        Me.cboFormat.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cboFormat.FormattingEnabled = True
        Me.cboFormat.Location = New System.Drawing.Point(102, 3)
        Me.cboFormat.Name = "cboFormat"
        Me.cboFormat.Size = New System.Drawing.Size(187, 21)
        Me.cboFormat.TabIndex = 1
        '
        'txtTrueVal
        '
        Me.txtTrueVal.Location = New System.Drawing.Point(126, 30)
        Me.txtTrueVal.Name = "txtTrueVal"
        Me.txtTrueVal.Size = New System.Drawing.Size(80, 20)
        Me.txtTrueVal.TabIndex = 3
        '
        'txtFalseVal
        '
        Me.txtFalseVal.Location = New System.Drawing.Point(330, 30)
        Me.txtFalseVal.Name = "txtFalseVal"
        Me.txtFalseVal.Size = New System.Drawing.Size(80, 20)
        Me.txtFalseVal.TabIndex = 5
        '
        'lblTrueVal
        '
        Me.lblTrueVal.AutoSize = True
        Me.lblTrueVal.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblTrueVal.Location = New System.Drawing.Point(12, 33)
        Me.lblTrueVal.Name = "lblTrueVal"
        Me.lblTrueVal.Size = New System.Drawing.Size(108, 13)
        Me.lblTrueVal.TabIndex = 2
        Me.lblTrueVal.Text = "True Merge Value"
        '
        'lblFalseVal
        '
        Me.lblFalseVal.AutoSize = True
        Me.lblFalseVal.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblFalseVal.Location = New System.Drawing.Point(212, 33)
        Me.lblFalseVal.Name = "lblFalseVal"
        Me.lblFalseVal.Size = New System.Drawing.Size(112, 13)
        Me.lblFalseVal.TabIndex = 4
        Me.lblFalseVal.Text = "False Merge Value"
        '
        'pnlFormat
        '
        Me.pnlFormat.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.pnlFormat.Controls.Add(Me.cboFormat)
        Me.pnlFormat.Controls.Add(Me.lblFalseVal)
        Me.pnlFormat.Controls.Add(Me.lblFormat)
        Me.pnlFormat.Controls.Add(Me.lblTrueVal)
        Me.pnlFormat.Controls.Add(Me.txtTrueVal)
        Me.pnlFormat.Controls.Add(Me.txtFalseVal)
        Me.pnlFormat.Location = New System.Drawing.Point(0, 36)
        Me.pnlFormat.Name = "pnlFormat"
        Me.pnlFormat.Size = New System.Drawing.Size(415, 54)
        Me.pnlFormat.TabIndex = 2
        '
        'frmMergeTextProperties
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(96.0!, 96.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Dpi
        Me.ClientSize = New System.Drawing.Size(416, 125)
        Me.Controls.Add(Me.pnlFormat)
        Me.Controls.Add(Me.txtFldText)
        Me.Controls.Add(Me.lblFldText)
        Me.Controls.Add(Me.btnOk)
        Me.Controls.Add(Me.btnCancel)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedDialog
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "frmMergeTextProperties"
        Me.ShowIcon = False
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterParent
        Me.Text = "Field Properties"
        Me.pnlFormat.ResumeLayout(False)
        Me.pnlFormat.PerformLayout()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents btnCancel As System.Windows.Forms.Button
    Friend WithEvents btnOk As System.Windows.Forms.Button
    Friend WithEvents lblFldText As System.Windows.Forms.Label
    Friend WithEvents txtFldText As System.Windows.Forms.TextBox
    Friend WithEvents lblFormat As System.Windows.Forms.Label
    Friend WithEvents cboFormat As System.Windows.Forms.ComboBox
    Friend WithEvents txtTrueVal As System.Windows.Forms.TextBox
    Friend WithEvents txtFalseVal As System.Windows.Forms.TextBox
    Friend WithEvents lblTrueVal As System.Windows.Forms.Label
    Friend WithEvents lblFalseVal As System.Windows.Forms.Label
    Friend WithEvents pnlFormat As System.Windows.Forms.Panel
End Class
