<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class ucDocsSetting
    Inherits System.Windows.Forms.UserControl

    'UserControl overrides dispose to clean up the component list.
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        Try
            If disposing AndAlso Not components Is Nothing Then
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
        Me.txtStaticDescription = New System.Windows.Forms.TextBox
        Me.btnFooterFileLoc = New System.Windows.Forms.Button
        Me.txtFooterFileLoc = New System.Windows.Forms.TextBox
        Me.Label3 = New System.Windows.Forms.Label
        Me.btnSignFileLoc = New System.Windows.Forms.Button
        Me.txtSignFileLoc = New System.Windows.Forms.TextBox
        Me.Label2 = New System.Windows.Forms.Label
        Me.btnLogoLoc = New System.Windows.Forms.Button
        Me.txtLogoLoc = New System.Windows.Forms.TextBox
        Me.Label1 = New System.Windows.Forms.Label
        Me.txtDescription = New System.Windows.Forms.TextBox
        Me.btnUserDocsLoc = New System.Windows.Forms.Button
        Me.txtUserDocsLoc = New System.Windows.Forms.TextBox
        Me.Label12 = New System.Windows.Forms.Label
        Me.SuspendLayout()
        '
        'txtStaticDescription
        '
        Me.txtStaticDescription.BackColor = System.Drawing.SystemColors.Info
        Me.txtStaticDescription.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.txtStaticDescription.Dock = System.Windows.Forms.DockStyle.Bottom
        Me.txtStaticDescription.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtStaticDescription.ForeColor = System.Drawing.Color.Blue
        Me.txtStaticDescription.Location = New System.Drawing.Point(0, 375)
        Me.txtStaticDescription.Multiline = True
        Me.txtStaticDescription.Name = "txtStaticDescription"
        Me.txtStaticDescription.ReadOnly = True
        Me.txtStaticDescription.Size = New System.Drawing.Size(513, 23)
        Me.txtStaticDescription.TabIndex = 52
        Me.txtStaticDescription.TabStop = False
        Me.txtStaticDescription.Text = "Customize FamilyDocs documents section."
        '
        'btnFooterFileLoc
        '
        Me.btnFooterFileLoc.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.btnFooterFileLoc.Location = New System.Drawing.Point(484, 91)
        Me.btnFooterFileLoc.Name = "btnFooterFileLoc"
        Me.btnFooterFileLoc.Size = New System.Drawing.Size(26, 23)
        Me.btnFooterFileLoc.TabIndex = 50
        Me.btnFooterFileLoc.Text = "..."
        Me.btnFooterFileLoc.UseVisualStyleBackColor = True
        '
        'txtFooterFileLoc
        '
        Me.txtFooterFileLoc.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.txtFooterFileLoc.Font = New System.Drawing.Font("Courier New", 9.0!)
        Me.txtFooterFileLoc.Location = New System.Drawing.Point(191, 93)
        Me.txtFooterFileLoc.Name = "txtFooterFileLoc"
        Me.txtFooterFileLoc.Size = New System.Drawing.Size(288, 21)
        Me.txtFooterFileLoc.TabIndex = 49
        '
        'Label3
        '
        Me.Label3.AutoSize = True
        Me.Label3.BackColor = System.Drawing.Color.Transparent
        Me.Label3.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Bold)
        Me.Label3.Location = New System.Drawing.Point(11, 95)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(155, 15)
        Me.Label3.TabIndex = 48
        Me.Label3.Text = "Footer Image File Location"
        '
        'btnSignFileLoc
        '
        Me.btnSignFileLoc.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.btnSignFileLoc.Location = New System.Drawing.Point(484, 64)
        Me.btnSignFileLoc.Name = "btnSignFileLoc"
        Me.btnSignFileLoc.Size = New System.Drawing.Size(26, 23)
        Me.btnSignFileLoc.TabIndex = 47
        Me.btnSignFileLoc.Text = "..."
        Me.btnSignFileLoc.UseVisualStyleBackColor = True
        '
        'txtSignFileLoc
        '
        Me.txtSignFileLoc.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.txtSignFileLoc.Font = New System.Drawing.Font("Courier New", 9.0!)
        Me.txtSignFileLoc.Location = New System.Drawing.Point(191, 66)
        Me.txtSignFileLoc.Name = "txtSignFileLoc"
        Me.txtSignFileLoc.Size = New System.Drawing.Size(288, 21)
        Me.txtSignFileLoc.TabIndex = 46
        '
        'Label2
        '
        Me.Label2.AutoSize = True
        Me.Label2.BackColor = System.Drawing.Color.Transparent
        Me.Label2.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Bold)
        Me.Label2.Location = New System.Drawing.Point(11, 68)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(174, 15)
        Me.Label2.TabIndex = 45
        Me.Label2.Text = "Signature Image File Location"
        '
        'btnLogoLoc
        '
        Me.btnLogoLoc.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.btnLogoLoc.Location = New System.Drawing.Point(484, 37)
        Me.btnLogoLoc.Name = "btnLogoLoc"
        Me.btnLogoLoc.Size = New System.Drawing.Size(26, 23)
        Me.btnLogoLoc.TabIndex = 44
        Me.btnLogoLoc.Text = "..."
        Me.btnLogoLoc.UseVisualStyleBackColor = True
        '
        'txtLogoLoc
        '
        Me.txtLogoLoc.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.txtLogoLoc.Font = New System.Drawing.Font("Courier New", 9.0!)
        Me.txtLogoLoc.Location = New System.Drawing.Point(191, 39)
        Me.txtLogoLoc.Name = "txtLogoLoc"
        Me.txtLogoLoc.Size = New System.Drawing.Size(288, 21)
        Me.txtLogoLoc.TabIndex = 43
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.BackColor = System.Drawing.Color.Transparent
        Me.Label1.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Bold)
        Me.Label1.Location = New System.Drawing.Point(11, 41)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(137, 15)
        Me.Label1.TabIndex = 42
        Me.Label1.Text = "Firm Logo File Location"
        '
        'txtDescription
        '
        Me.txtDescription.BackColor = System.Drawing.SystemColors.Info
        Me.txtDescription.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.txtDescription.Dock = System.Windows.Forms.DockStyle.Bottom
        Me.txtDescription.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtDescription.ForeColor = System.Drawing.Color.Blue
        Me.txtDescription.Location = New System.Drawing.Point(0, 398)
        Me.txtDescription.Multiline = True
        Me.txtDescription.Name = "txtDescription"
        Me.txtDescription.ReadOnly = True
        Me.txtDescription.Size = New System.Drawing.Size(513, 38)
        Me.txtDescription.TabIndex = 51
        Me.txtDescription.TabStop = False
        '
        'btnUserDocsLoc
        '
        Me.btnUserDocsLoc.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.btnUserDocsLoc.Location = New System.Drawing.Point(485, 10)
        Me.btnUserDocsLoc.Name = "btnUserDocsLoc"
        Me.btnUserDocsLoc.Size = New System.Drawing.Size(26, 23)
        Me.btnUserDocsLoc.TabIndex = 39
        Me.btnUserDocsLoc.Text = "..."
        Me.btnUserDocsLoc.UseVisualStyleBackColor = True
        '
        'txtUserDocsLoc
        '
        Me.txtUserDocsLoc.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.txtUserDocsLoc.Font = New System.Drawing.Font("Courier New", 9.0!)
        Me.txtUserDocsLoc.Location = New System.Drawing.Point(191, 12)
        Me.txtUserDocsLoc.Name = "txtUserDocsLoc"
        Me.txtUserDocsLoc.Size = New System.Drawing.Size(288, 21)
        Me.txtUserDocsLoc.TabIndex = 38
        '
        'Label12
        '
        Me.Label12.AutoSize = True
        Me.Label12.BackColor = System.Drawing.Color.Transparent
        Me.Label12.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Bold)
        Me.Label12.Location = New System.Drawing.Point(11, 15)
        Me.Label12.Name = "Label12"
        Me.Label12.Size = New System.Drawing.Size(164, 15)
        Me.Label12.TabIndex = 37
        Me.Label12.Text = "User's FamilyDocs Location"
        '
        'ucDocsSetting
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.Controls.Add(Me.txtStaticDescription)
        Me.Controls.Add(Me.btnFooterFileLoc)
        Me.Controls.Add(Me.txtFooterFileLoc)
        Me.Controls.Add(Me.Label3)
        Me.Controls.Add(Me.btnSignFileLoc)
        Me.Controls.Add(Me.txtSignFileLoc)
        Me.Controls.Add(Me.Label2)
        Me.Controls.Add(Me.btnLogoLoc)
        Me.Controls.Add(Me.txtLogoLoc)
        Me.Controls.Add(Me.Label1)
        Me.Controls.Add(Me.txtDescription)
        Me.Controls.Add(Me.btnUserDocsLoc)
        Me.Controls.Add(Me.txtUserDocsLoc)
        Me.Controls.Add(Me.Label12)
        Me.Name = "ucDocsSetting"
        Me.Size = New System.Drawing.Size(513, 436)
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents txtStaticDescription As System.Windows.Forms.TextBox
    Friend WithEvents btnFooterFileLoc As System.Windows.Forms.Button
    Friend WithEvents txtFooterFileLoc As System.Windows.Forms.TextBox
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents btnSignFileLoc As System.Windows.Forms.Button
    Friend WithEvents txtSignFileLoc As System.Windows.Forms.TextBox
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents btnLogoLoc As System.Windows.Forms.Button
    Friend WithEvents txtLogoLoc As System.Windows.Forms.TextBox
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents txtDescription As System.Windows.Forms.TextBox
    Friend WithEvents btnUserDocsLoc As System.Windows.Forms.Button
    Friend WithEvents txtUserDocsLoc As System.Windows.Forms.TextBox
    Friend WithEvents Label12 As System.Windows.Forms.Label

End Class
