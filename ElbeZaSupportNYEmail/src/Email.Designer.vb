<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class Email
	Inherits System.Windows.Forms.Form

#Region " Windows Form Designer generated code "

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
	<System.Diagnostics.DebuggerStepThrough()> Private Sub InitializeComponent()
		Me.btnCancel = New System.Windows.Forms.Button
		Me.btnSend = New System.Windows.Forms.Button
		Me.Label6 = New System.Windows.Forms.Label
		Me.txtAttach = New System.Windows.Forms.TextBox
		Me.Label7 = New System.Windows.Forms.Label
		Me.txtSubject = New System.Windows.Forms.TextBox
		Me.Label5 = New System.Windows.Forms.Label
		Me.txtBCC = New System.Windows.Forms.TextBox
		Me.BCC = New System.Windows.Forms.Label
		Me.txtCC = New System.Windows.Forms.TextBox
		Me.Label1 = New System.Windows.Forms.Label
		Me.txtTo = New System.Windows.Forms.TextBox
		Me.Label4 = New System.Windows.Forms.Label
		Me.txtMessageBox = New System.Windows.Forms.RichTextBox
		Me.Label2 = New System.Windows.Forms.Label
		Me.SuspendLayout()
		'
		'btnCancel
		'
		Me.btnCancel.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
		Me.btnCancel.DialogResult = System.Windows.Forms.DialogResult.Cancel
		Me.btnCancel.Location = New System.Drawing.Point(427, 368)
		Me.btnCancel.Name = "btnCancel"
		Me.btnCancel.Size = New System.Drawing.Size(75, 23)
		Me.btnCancel.TabIndex = 13
		Me.btnCancel.Text = "Cancel"
		Me.btnCancel.UseVisualStyleBackColor = True
		'
		'btnSend
		'
		Me.btnSend.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
		Me.btnSend.Location = New System.Drawing.Point(363, 368)
		Me.btnSend.Name = "btnSend"
		Me.btnSend.Size = New System.Drawing.Size(58, 23)
		Me.btnSend.TabIndex = 12
		Me.btnSend.Text = "Send"
		Me.btnSend.UseVisualStyleBackColor = True
		'
		'Label6
		'
		Me.Label6.AutoSize = True
		Me.Label6.Location = New System.Drawing.Point(9, 119)
		Me.Label6.Name = "Label6"
		Me.Label6.Size = New System.Drawing.Size(53, 13)
		Me.Label6.TabIndex = 8
		Me.Label6.Text = "Message:"
		'
		'txtAttach
		'
		Me.txtAttach.Location = New System.Drawing.Point(65, 342)
		Me.txtAttach.Name = "txtAttach"
		Me.txtAttach.ReadOnly = True
		Me.txtAttach.Size = New System.Drawing.Size(437, 20)
		Me.txtAttach.TabIndex = 11
		'
		'Label7
		'
		Me.Label7.AutoSize = True
		Me.Label7.Location = New System.Drawing.Point(21, 345)
		Me.Label7.Name = "Label7"
		Me.Label7.Size = New System.Drawing.Size(41, 13)
		Me.Label7.TabIndex = 10
		Me.Label7.Text = "Attach:"
		'
		'txtSubject
		'
		Me.txtSubject.Location = New System.Drawing.Point(65, 90)
		Me.txtSubject.Name = "txtSubject"
		Me.txtSubject.Size = New System.Drawing.Size(437, 20)
		Me.txtSubject.TabIndex = 7
		'
		'Label5
		'
		Me.Label5.AutoSize = True
		Me.Label5.Location = New System.Drawing.Point(16, 93)
		Me.Label5.Name = "Label5"
		Me.Label5.Size = New System.Drawing.Size(46, 13)
		Me.Label5.TabIndex = 6
		Me.Label5.Text = "Subject:"
		'
		'txtBCC
		'
		Me.txtBCC.Location = New System.Drawing.Point(65, 64)
		Me.txtBCC.Name = "txtBCC"
		Me.txtBCC.Size = New System.Drawing.Size(437, 20)
		Me.txtBCC.TabIndex = 5
		'
		'BCC
		'
		Me.BCC.AutoSize = True
		Me.BCC.Location = New System.Drawing.Point(33, 67)
		Me.BCC.Name = "BCC"
		Me.BCC.Size = New System.Drawing.Size(29, 13)
		Me.BCC.TabIndex = 4
		Me.BCC.Text = "Bcc:"
		'
		'txtCC
		'
		Me.txtCC.Location = New System.Drawing.Point(65, 38)
		Me.txtCC.Name = "txtCC"
		Me.txtCC.Size = New System.Drawing.Size(437, 20)
		Me.txtCC.TabIndex = 3
		'
		'Label1
		'
		Me.Label1.AutoSize = True
		Me.Label1.Location = New System.Drawing.Point(39, 41)
		Me.Label1.Name = "Label1"
		Me.Label1.Size = New System.Drawing.Size(23, 13)
		Me.Label1.TabIndex = 2
		Me.Label1.Text = "Cc:"
		'
		'txtTo
		'
		Me.txtTo.Location = New System.Drawing.Point(65, 12)
		Me.txtTo.Name = "txtTo"
		Me.txtTo.Size = New System.Drawing.Size(437, 20)
		Me.txtTo.TabIndex = 1
		'
		'Label4
		'
		Me.Label4.AutoSize = True
		Me.Label4.Location = New System.Drawing.Point(39, 15)
		Me.Label4.Name = "Label4"
		Me.Label4.Size = New System.Drawing.Size(23, 13)
		Me.Label4.TabIndex = 0
		Me.Label4.Text = "To:"
		'
		'txtMessageBox
		'
		Me.txtMessageBox.Location = New System.Drawing.Point(65, 116)
		Me.txtMessageBox.Name = "txtMessageBox"
		Me.txtMessageBox.Size = New System.Drawing.Size(437, 217)
		Me.txtMessageBox.TabIndex = 9
		Me.txtMessageBox.Text = ""
		'
		'Label2
		'
		Me.Label2.AutoSize = True
		Me.Label2.BackColor = System.Drawing.Color.PowderBlue
		Me.Label2.Location = New System.Drawing.Point(62, 373)
		Me.Label2.Name = "Label2"
		Me.Label2.Size = New System.Drawing.Size(287, 13)
		Me.Label2.TabIndex = 14
		Me.Label2.Text = "Multiple Email addresses must be seperated by a comma (,)."
		'
		'Email
		'
		Me.AutoScaleDimensions = New System.Drawing.SizeF(96.0!, 96.0!)
		Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Dpi
		Me.ClientSize = New System.Drawing.Size(513, 400)
		Me.Controls.Add(Me.Label2)
		Me.Controls.Add(Me.txtMessageBox)
		Me.Controls.Add(Me.btnCancel)
		Me.Controls.Add(Me.btnSend)
		Me.Controls.Add(Me.Label6)
		Me.Controls.Add(Me.txtAttach)
		Me.Controls.Add(Me.Label7)
		Me.Controls.Add(Me.txtSubject)
		Me.Controls.Add(Me.Label5)
		Me.Controls.Add(Me.txtBCC)
		Me.Controls.Add(Me.BCC)
		Me.Controls.Add(Me.txtCC)
		Me.Controls.Add(Me.Label1)
		Me.Controls.Add(Me.txtTo)
		Me.Controls.Add(Me.Label4)
		Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedSingle
		Me.MaximizeBox = False
		Me.MinimizeBox = False
		Me.Name = "Email"
		Me.ShowIcon = False
		Me.ShowInTaskbar = False
		Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterParent
		Me.Text = "New Email"
		Me.ResumeLayout(False)
		Me.PerformLayout()

	End Sub
	Friend WithEvents btnCancel As System.Windows.Forms.Button
	Friend WithEvents btnSend As System.Windows.Forms.Button
#End Region
    Friend WithEvents Label6 As System.Windows.Forms.Label
    Friend WithEvents txtAttach As System.Windows.Forms.TextBox
    Friend WithEvents Label7 As System.Windows.Forms.Label
    Friend WithEvents txtSubject As System.Windows.Forms.TextBox
    Friend WithEvents Label5 As System.Windows.Forms.Label
    Friend WithEvents txtBCC As System.Windows.Forms.TextBox
    Friend WithEvents BCC As System.Windows.Forms.Label
    Friend WithEvents txtCC As System.Windows.Forms.TextBox
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents txtTo As System.Windows.Forms.TextBox
    Friend WithEvents Label4 As System.Windows.Forms.Label
    Friend WithEvents txtMessageBox As System.Windows.Forms.RichTextBox
    Friend WithEvents Label2 As System.Windows.Forms.Label
End Class
