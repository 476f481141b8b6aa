<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class ucFilerPwd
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
        Me.grpFiler = New Infragistics.Win.Misc.UltraGroupBox
        Me.mskTaxID = New Infragistics.Win.UltraWinMaskedEdit.UltraMaskedEdit
        Me.Label3 = New System.Windows.Forms.Label
        Me.chkRememberMe = New System.Windows.Forms.CheckBox
        Me.txtPwd = New System.Windows.Forms.TextBox
        Me.btnChangePwd = New System.Windows.Forms.Button
        Me.Label9 = New System.Windows.Forms.Label
        CType(Me.grpFiler, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.grpFiler.SuspendLayout()
        Me.SuspendLayout()
        '
        'grpFiler
        '
        Me.grpFiler.Controls.Add(Me.mskTaxID)
        Me.grpFiler.Controls.Add(Me.Label3)
        Me.grpFiler.Controls.Add(Me.chkRememberMe)
        Me.grpFiler.Controls.Add(Me.txtPwd)
        Me.grpFiler.Controls.Add(Me.btnChangePwd)
        Me.grpFiler.Controls.Add(Me.Label9)
        Appearance1.FontData.BoldAsString = "True"
        Me.grpFiler.HeaderAppearance = Appearance1
        Me.grpFiler.Location = New System.Drawing.Point(0, 0)
        Me.grpFiler.Name = "grpFiler"
        Me.grpFiler.Size = New System.Drawing.Size(342, 99)
        Me.grpFiler.TabIndex = 28
        Me.grpFiler.Text = "Filer Information"
        Me.grpFiler.ViewStyle = Infragistics.Win.Misc.GroupBoxViewStyle.Office2003
        '
        'mskTaxID
        '
        Me.mskTaxID.Location = New System.Drawing.Point(81, 21)
        Me.mskTaxID.Name = "mskTaxID"
        Me.mskTaxID.PromptChar = Global.Microsoft.VisualBasic.ChrW(32)
        Me.mskTaxID.ReadOnly = True
        Me.mskTaxID.Size = New System.Drawing.Size(136, 20)
        Me.mskTaxID.TabIndex = 26
        '
        'Label3
        '
        Me.Label3.AutoSize = True
        Me.Label3.BackColor = System.Drawing.Color.Transparent
        Me.Label3.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label3.Location = New System.Drawing.Point(18, 24)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(57, 13)
        Me.Label3.TabIndex = 14
        Me.Label3.Text = "Tax ID #"
        '
        'chkRememberMe
        '
        Me.chkRememberMe.AutoSize = True
        Me.chkRememberMe.BackColor = System.Drawing.Color.Transparent
        Me.chkRememberMe.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.chkRememberMe.Location = New System.Drawing.Point(81, 73)
        Me.chkRememberMe.Name = "chkRememberMe"
        Me.chkRememberMe.Size = New System.Drawing.Size(105, 17)
        Me.chkRememberMe.TabIndex = 25
        Me.chkRememberMe.Text = "Remember me"
        Me.chkRememberMe.UseVisualStyleBackColor = False
        '
        'txtPwd
        '
        Me.txtPwd.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtPwd.Location = New System.Drawing.Point(81, 47)
        Me.txtPwd.Name = "txtPwd"
        Me.txtPwd.PasswordChar = Global.Microsoft.VisualBasic.ChrW(42)
        Me.txtPwd.Size = New System.Drawing.Size(136, 20)
        Me.txtPwd.TabIndex = 21
        '
        'btnChangePwd
        '
        Me.btnChangePwd.Location = New System.Drawing.Point(222, 47)
        Me.btnChangePwd.Name = "btnChangePwd"
        Me.btnChangePwd.Size = New System.Drawing.Size(113, 23)
        Me.btnChangePwd.TabIndex = 24
        Me.btnChangePwd.Text = "Change Password"
        Me.btnChangePwd.UseVisualStyleBackColor = True
        '
        'Label9
        '
        Me.Label9.AutoSize = True
        Me.Label9.BackColor = System.Drawing.Color.Transparent
        Me.Label9.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label9.Location = New System.Drawing.Point(14, 50)
        Me.Label9.Name = "Label9"
        Me.Label9.Size = New System.Drawing.Size(61, 13)
        Me.Label9.TabIndex = 20
        Me.Label9.Text = "Password"
        '
        'ucFilerPwd
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(96.0!, 96.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Dpi
        Me.Controls.Add(Me.grpFiler)
        Me.Name = "ucFilerPwd"
        Me.Size = New System.Drawing.Size(341, 99)
        CType(Me.grpFiler, System.ComponentModel.ISupportInitialize).EndInit()
        Me.grpFiler.ResumeLayout(False)
        Me.grpFiler.PerformLayout()
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents grpFiler As Infragistics.Win.Misc.UltraGroupBox
    Friend WithEvents mskTaxID As Infragistics.Win.UltraWinMaskedEdit.UltraMaskedEdit
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents chkRememberMe As System.Windows.Forms.CheckBox
    Friend WithEvents txtPwd As System.Windows.Forms.TextBox
    Friend WithEvents btnChangePwd As System.Windows.Forms.Button
    Friend WithEvents Label9 As System.Windows.Forms.Label

End Class
