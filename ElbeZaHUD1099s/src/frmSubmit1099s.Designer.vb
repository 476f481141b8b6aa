Imports Infragistics.Win.Misc
Imports Infragistics.Win
Imports Infragistics.Win.UltraWinMaskedEdit

<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmSubmit1099s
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
        Dim Appearance1 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frmSubmit1099s))
        Me.Label3 = New System.Windows.Forms.Label()
        Me.Label9 = New System.Windows.Forms.Label()
        Me.txtPwd = New System.Windows.Forms.TextBox()
        Me.btnCancel = New System.Windows.Forms.Button()
        Me.btnSubmit = New System.Windows.Forms.Button()
        Me.btnChangePwd = New System.Windows.Forms.Button()
        Me.chkRememberMe = New System.Windows.Forms.CheckBox()
        Me.chkSigned = New System.Windows.Forms.CheckBox()
        Me.grpFiler = New Infragistics.Win.Misc.UltraGroupBox()
        Me.mskTaxID = New Infragistics.Win.UltraWinMaskedEdit.UltraMaskedEdit()
        Me.txtDisplay = New System.Windows.Forms.TextBox()
        CType(Me.grpFiler, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.grpFiler.SuspendLayout()
        Me.SuspendLayout()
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
        'txtPwd
        '
        Me.txtPwd.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtPwd.Location = New System.Drawing.Point(81, 47)
        Me.txtPwd.Name = "txtPwd"
        Me.txtPwd.PasswordChar = Global.Microsoft.VisualBasic.ChrW(42)
        Me.txtPwd.Size = New System.Drawing.Size(136, 20)
        Me.txtPwd.TabIndex = 21
        '
        'btnCancel
        '
        Me.btnCancel.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.btnCancel.Location = New System.Drawing.Point(273, 253)
        Me.btnCancel.Name = "btnCancel"
        Me.btnCancel.Size = New System.Drawing.Size(65, 23)
        Me.btnCancel.TabIndex = 22
        Me.btnCancel.Text = "Cancel"
        Me.btnCancel.UseVisualStyleBackColor = True
        '
        'btnSubmit
        '
        Me.btnSubmit.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.btnSubmit.Location = New System.Drawing.Point(202, 253)
        Me.btnSubmit.Name = "btnSubmit"
        Me.btnSubmit.Size = New System.Drawing.Size(65, 23)
        Me.btnSubmit.TabIndex = 23
        Me.btnSubmit.Text = "Submit"
        Me.btnSubmit.UseVisualStyleBackColor = True
        '
        'btnChangePwd
        '
        Me.btnChangePwd.Location = New System.Drawing.Point(222, 47)
        Me.btnChangePwd.Name = "btnChangePwd"
        Me.btnChangePwd.Size = New System.Drawing.Size(116, 23)
        Me.btnChangePwd.TabIndex = 24
        Me.btnChangePwd.Text = "Change Password"
        Me.btnChangePwd.UseVisualStyleBackColor = True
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
        'chkSigned
        '
        Me.chkSigned.AutoSize = True
        Me.chkSigned.BackColor = System.Drawing.Color.Transparent
        Me.chkSigned.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.chkSigned.Location = New System.Drawing.Point(12, 105)
        Me.chkSigned.Name = "chkSigned"
        Me.chkSigned.Size = New System.Drawing.Size(247, 17)
        Me.chkSigned.TabIndex = 26
        Me.chkSigned.Text = "1099-S substitute form signed by Seller"
        Me.chkSigned.UseVisualStyleBackColor = False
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
        Me.grpFiler.Size = New System.Drawing.Size(350, 99)
        Me.grpFiler.TabIndex = 27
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
        'txtDisplay
        '
        Me.txtDisplay.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtDisplay.Location = New System.Drawing.Point(12, 128)
        Me.txtDisplay.Multiline = True
        Me.txtDisplay.Name = "txtDisplay"
        Me.txtDisplay.Size = New System.Drawing.Size(326, 120)
        Me.txtDisplay.TabIndex = 28
        Me.txtDisplay.TabStop = False
        Me.txtDisplay.Text = resources.GetString("txtDisplay.Text")
        '
        'frmSubmit1099s
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(96.0!, 96.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Dpi
        Me.ClientSize = New System.Drawing.Size(342, 281)
        Me.Controls.Add(Me.txtDisplay)
        Me.Controls.Add(Me.grpFiler)
        Me.Controls.Add(Me.chkSigned)
        Me.Controls.Add(Me.btnSubmit)
        Me.Controls.Add(Me.btnCancel)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedSingle
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "frmSubmit1099s"
        Me.ShowIcon = False
        Me.ShowInTaskbar = False
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "1099-S Submission"
        CType(Me.grpFiler, System.ComponentModel.ISupportInitialize).EndInit()
        Me.grpFiler.ResumeLayout(False)
        Me.grpFiler.PerformLayout()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents Label9 As System.Windows.Forms.Label
    Friend WithEvents txtPwd As System.Windows.Forms.TextBox
    Friend WithEvents btnCancel As System.Windows.Forms.Button
    Friend WithEvents btnSubmit As System.Windows.Forms.Button
    Friend WithEvents btnChangePwd As System.Windows.Forms.Button
    Friend WithEvents chkRememberMe As System.Windows.Forms.CheckBox
    Friend WithEvents chkSigned As System.Windows.Forms.CheckBox
    Friend WithEvents grpFiler As Infragistics.Win.Misc.UltraGroupBox
    Friend WithEvents txtDisplay As System.Windows.Forms.TextBox
    Friend WithEvents mskTaxID As Infragistics.Win.UltraWinMaskedEdit.UltraMaskedEdit
End Class
