<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class PayeeSelector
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
		Me.label3 = New System.Windows.Forms.Label
		Me.label2 = New System.Windows.Forms.Label
		Me.label1 = New System.Windows.Forms.Label
		Me.lblAddress2 = New System.Windows.Forms.Label
		Me.lblAddress1 = New System.Windows.Forms.Label
		Me.grpAddress = New System.Windows.Forms.GroupBox
		Me.btnOK = New System.Windows.Forms.Button
		Me.btnCancel = New System.Windows.Forms.Button
		Me.pnlGrid_ = New System.Windows.Forms.Panel
		Me.lblAdd1 = New System.Windows.Forms.Label
		Me.lblAdd2 = New System.Windows.Forms.Label
		Me.lblCity = New System.Windows.Forms.Label
		Me.lblState = New System.Windows.Forms.Label
		Me.lblZip = New System.Windows.Forms.Label
		Me.grpAddress.SuspendLayout()
		Me.SuspendLayout()
		'
		'label3
		'
		Me.label3.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
		Me.label3.AutoSize = True
		Me.label3.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.label3.Location = New System.Drawing.Point(298, 76)
		Me.label3.Name = "label3"
		Me.label3.Size = New System.Drawing.Size(25, 13)
		Me.label3.TabIndex = 37
		Me.label3.Text = "Zip"
		'
		'label2
		'
		Me.label2.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
		Me.label2.AutoSize = True
		Me.label2.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.label2.Location = New System.Drawing.Point(216, 76)
		Me.label2.Name = "label2"
		Me.label2.Size = New System.Drawing.Size(37, 13)
		Me.label2.TabIndex = 34
		Me.label2.Text = "State"
		'
		'label1
		'
		Me.label1.AutoSize = True
		Me.label1.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.label1.Location = New System.Drawing.Point(37, 76)
		Me.label1.Name = "label1"
		Me.label1.Size = New System.Drawing.Size(28, 13)
		Me.label1.TabIndex = 32
		Me.label1.Text = "City"
		'
		'lblAddress2
		'
		Me.lblAddress2.AutoSize = True
		Me.lblAddress2.BackColor = System.Drawing.Color.Transparent
		Me.lblAddress2.Cursor = System.Windows.Forms.Cursors.Default
		Me.lblAddress2.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.lblAddress2.ForeColor = System.Drawing.SystemColors.ControlText
		Me.lblAddress2.Location = New System.Drawing.Point(6, 48)
		Me.lblAddress2.Name = "lblAddress2"
		Me.lblAddress2.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.lblAddress2.Size = New System.Drawing.Size(59, 13)
		Me.lblAddress2.TabIndex = 30
		Me.lblAddress2.Text = "Address2"
		'
		'lblAddress1
		'
		Me.lblAddress1.AutoSize = True
		Me.lblAddress1.BackColor = System.Drawing.Color.Transparent
		Me.lblAddress1.Cursor = System.Windows.Forms.Cursors.Default
		Me.lblAddress1.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.lblAddress1.ForeColor = System.Drawing.SystemColors.ControlText
		Me.lblAddress1.Location = New System.Drawing.Point(6, 23)
		Me.lblAddress1.Name = "lblAddress1"
		Me.lblAddress1.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.lblAddress1.Size = New System.Drawing.Size(59, 13)
		Me.lblAddress1.TabIndex = 28
		Me.lblAddress1.Text = "Address1"
		'
		'grpAddress
		'
		Me.grpAddress.Anchor = CType(((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left) _
					Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
		Me.grpAddress.Controls.Add(Me.lblZip)
		Me.grpAddress.Controls.Add(Me.lblState)
		Me.grpAddress.Controls.Add(Me.lblCity)
		Me.grpAddress.Controls.Add(Me.lblAdd2)
		Me.grpAddress.Controls.Add(Me.lblAdd1)
		Me.grpAddress.Controls.Add(Me.lblAddress1)
		Me.grpAddress.Controls.Add(Me.label3)
		Me.grpAddress.Controls.Add(Me.label2)
		Me.grpAddress.Controls.Add(Me.lblAddress2)
		Me.grpAddress.Controls.Add(Me.label1)
		Me.grpAddress.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.grpAddress.Location = New System.Drawing.Point(12, 193)
		Me.grpAddress.Name = "grpAddress"
		Me.grpAddress.Size = New System.Drawing.Size(418, 100)
		Me.grpAddress.TabIndex = 38
		Me.grpAddress.TabStop = False
		Me.grpAddress.Text = "Address"
		'
		'btnOK
		'
		Me.btnOK.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
		Me.btnOK.Location = New System.Drawing.Point(355, 299)
		Me.btnOK.Name = "btnOK"
		Me.btnOK.Size = New System.Drawing.Size(67, 23)
		Me.btnOK.TabIndex = 39
		Me.btnOK.Text = "OK"
		Me.btnOK.UseVisualStyleBackColor = True
		'
		'btnCancel
		'
		Me.btnCancel.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
		Me.btnCancel.Location = New System.Drawing.Point(282, 299)
		Me.btnCancel.Name = "btnCancel"
		Me.btnCancel.Size = New System.Drawing.Size(67, 23)
		Me.btnCancel.TabIndex = 40
		Me.btnCancel.Text = "Cancel"
		Me.btnCancel.UseVisualStyleBackColor = True
		'
		'pnlGrid_
		'
		Me.pnlGrid_.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
					Or System.Windows.Forms.AnchorStyles.Left) _
					Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
		Me.pnlGrid_.Location = New System.Drawing.Point(12, 1)
		Me.pnlGrid_.Name = "pnlGrid_"
		Me.pnlGrid_.Size = New System.Drawing.Size(418, 186)
		Me.pnlGrid_.TabIndex = 41
		'
		'lblAdd1
		'
		Me.lblAdd1.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
					Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
		Me.lblAdd1.BackColor = System.Drawing.Color.Transparent
		Me.lblAdd1.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
		Me.lblAdd1.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.lblAdd1.Location = New System.Drawing.Point(71, 22)
		Me.lblAdd1.Name = "lblAdd1"
		Me.lblAdd1.Size = New System.Drawing.Size(339, 20)
		Me.lblAdd1.TabIndex = 39
		'
		'lblAdd2
		'
		Me.lblAdd2.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
					Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
		Me.lblAdd2.BackColor = System.Drawing.Color.Transparent
		Me.lblAdd2.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
		Me.lblAdd2.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.lblAdd2.Location = New System.Drawing.Point(71, 47)
		Me.lblAdd2.Name = "lblAdd2"
		Me.lblAdd2.Size = New System.Drawing.Size(339, 20)
		Me.lblAdd2.TabIndex = 40
		'
		'lblCity
		'
		Me.lblCity.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
					Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
		Me.lblCity.BackColor = System.Drawing.Color.Transparent
		Me.lblCity.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
		Me.lblCity.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.lblCity.Location = New System.Drawing.Point(71, 75)
		Me.lblCity.Name = "lblCity"
		Me.lblCity.Size = New System.Drawing.Size(139, 20)
		Me.lblCity.TabIndex = 41
		'
		'lblState
		'
		Me.lblState.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
		Me.lblState.BackColor = System.Drawing.Color.Transparent
		Me.lblState.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
		Me.lblState.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.lblState.Location = New System.Drawing.Point(259, 75)
		Me.lblState.Name = "lblState"
		Me.lblState.Size = New System.Drawing.Size(33, 20)
		Me.lblState.TabIndex = 42
		'
		'lblZip
		'
		Me.lblZip.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
		Me.lblZip.BackColor = System.Drawing.Color.Transparent
		Me.lblZip.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
		Me.lblZip.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.lblZip.Location = New System.Drawing.Point(329, 75)
		Me.lblZip.Name = "lblZip"
		Me.lblZip.Size = New System.Drawing.Size(81, 20)
		Me.lblZip.TabIndex = 43
		'
		'PayeeSelector
		'
		Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
		Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
		Me.ClientSize = New System.Drawing.Size(436, 327)
		Me.Controls.Add(Me.pnlGrid_)
		Me.Controls.Add(Me.btnCancel)
		Me.Controls.Add(Me.btnOK)
		Me.Controls.Add(Me.grpAddress)
		Me.MaximizeBox = False
		Me.MinimizeBox = False
		Me.MinimumSize = New System.Drawing.Size(444, 361)
		Me.Name = "PayeeSelector"
		Me.ShowIcon = False
		Me.ShowInTaskbar = False
		Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterParent
		Me.Text = "Select Payee / Payor"
		Me.grpAddress.ResumeLayout(False)
		Me.grpAddress.PerformLayout()
		Me.ResumeLayout(False)

	End Sub
	Friend WithEvents label3 As System.Windows.Forms.Label
	Friend WithEvents label2 As System.Windows.Forms.Label
	Friend WithEvents label1 As System.Windows.Forms.Label
	Public WithEvents lblAddress2 As System.Windows.Forms.Label
	Public WithEvents lblAddress1 As System.Windows.Forms.Label
	Friend WithEvents grpAddress As System.Windows.Forms.GroupBox
	Friend WithEvents btnOK As System.Windows.Forms.Button
	Friend WithEvents btnCancel As System.Windows.Forms.Button
	Friend WithEvents pnlGrid_ As System.Windows.Forms.Panel
	Friend WithEvents lblAdd1 As System.Windows.Forms.Label
	Friend WithEvents lblAdd2 As System.Windows.Forms.Label
	Friend WithEvents lblCity As System.Windows.Forms.Label
	Friend WithEvents lblZip As System.Windows.Forms.Label
	Friend WithEvents lblState As System.Windows.Forms.Label
End Class
