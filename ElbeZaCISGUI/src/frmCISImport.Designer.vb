<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmCISImport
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
        Me.cboPlaintiffIs = New System.Windows.Forms.ComboBox
        Me.cboAttorneyFor = New System.Windows.Forms.ComboBox
        Me.Label1 = New System.Windows.Forms.Label
        Me.lblAttorneyFor = New System.Windows.Forms.Label
        Me.pnlButtons = New System.Windows.Forms.Panel
        Me.btnCancel = New System.Windows.Forms.Button
        Me.btnOK = New System.Windows.Forms.Button
        Me.pnlButtons.SuspendLayout()
        Me.SuspendLayout()
        '
        'cboPlaintiffIs
        '
        Me.cboPlaintiffIs.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cboPlaintiffIs.Font = New System.Drawing.Font("Courier New", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cboPlaintiffIs.FormattingEnabled = True
        Me.cboPlaintiffIs.Location = New System.Drawing.Point(92, 43)
        Me.cboPlaintiffIs.Name = "cboPlaintiffIs"
        Me.cboPlaintiffIs.Size = New System.Drawing.Size(207, 23)
        Me.cboPlaintiffIs.TabIndex = 22
        '
        'cboAttorneyFor
        '
        Me.cboAttorneyFor.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cboAttorneyFor.Font = New System.Drawing.Font("Courier New", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cboAttorneyFor.FormattingEnabled = True
        Me.cboAttorneyFor.Location = New System.Drawing.Point(92, 11)
        Me.cboAttorneyFor.Name = "cboAttorneyFor"
        Me.cboAttorneyFor.Size = New System.Drawing.Size(207, 23)
        Me.cboAttorneyFor.TabIndex = 20
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.Location = New System.Drawing.Point(23, 47)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(63, 15)
        Me.Label1.TabIndex = 21
        Me.Label1.Text = "Plaintiff is"
        '
        'lblAttorneyFor
        '
        Me.lblAttorneyFor.AutoSize = True
        Me.lblAttorneyFor.Location = New System.Drawing.Point(10, 15)
        Me.lblAttorneyFor.Name = "lblAttorneyFor"
        Me.lblAttorneyFor.Size = New System.Drawing.Size(76, 15)
        Me.lblAttorneyFor.TabIndex = 19
        Me.lblAttorneyFor.Text = "Attorney For"
        '
        'pnlButtons
        '
        Me.pnlButtons.Controls.Add(Me.btnCancel)
        Me.pnlButtons.Controls.Add(Me.btnOK)
        Me.pnlButtons.Location = New System.Drawing.Point(2, 85)
        Me.pnlButtons.Name = "pnlButtons"
        Me.pnlButtons.Size = New System.Drawing.Size(311, 35)
        Me.pnlButtons.TabIndex = 23
        '
        'btnCancel
        '
        Me.btnCancel.DialogResult = System.Windows.Forms.DialogResult.Cancel
        Me.btnCancel.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnCancel.Location = New System.Drawing.Point(222, 5)
        Me.btnCancel.Name = "btnCancel"
        Me.btnCancel.Size = New System.Drawing.Size(75, 23)
        Me.btnCancel.TabIndex = 1
        Me.btnCancel.Text = "&Cancel"
        Me.btnCancel.UseVisualStyleBackColor = True
        '
        'btnOK
        '
        Me.btnOK.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnOK.Location = New System.Drawing.Point(141, 5)
        Me.btnOK.Name = "btnOK"
        Me.btnOK.Size = New System.Drawing.Size(75, 23)
        Me.btnOK.TabIndex = 0
        Me.btnOK.Text = "C&ontinue"
        Me.btnOK.UseVisualStyleBackColor = True
        '
        'frmCISImport
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(96.0!, 96.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Dpi
        Me.ClientSize = New System.Drawing.Size(316, 122)
        Me.Controls.Add(Me.pnlButtons)
        Me.Controls.Add(Me.cboPlaintiffIs)
        Me.Controls.Add(Me.cboAttorneyFor)
        Me.Controls.Add(Me.Label1)
        Me.Controls.Add(Me.lblAttorneyFor)
        Me.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "frmCISImport"
        Me.ShowIcon = False
        Me.ShowInTaskbar = False
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterParent
        Me.Text = "Select Client Status "
        Me.pnlButtons.ResumeLayout(False)
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents cboPlaintiffIs As System.Windows.Forms.ComboBox
    Friend WithEvents cboAttorneyFor As System.Windows.Forms.ComboBox
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents lblAttorneyFor As System.Windows.Forms.Label
    Private WithEvents pnlButtons As System.Windows.Forms.Panel
    Friend WithEvents btnCancel As System.Windows.Forms.Button
    Friend WithEvents btnOK As System.Windows.Forms.Button
End Class
