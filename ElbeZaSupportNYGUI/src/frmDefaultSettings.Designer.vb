<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmDefaultSettings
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
        Me.btnSave = New System.Windows.Forms.Button()
        Me.btnClose = New System.Windows.Forms.Button()
        Me.tabMain_ = New System.Windows.Forms.TabControl()
        Me.tbConfig = New System.Windows.Forms.TabPage()
        Me.tbEmail = New System.Windows.Forms.TabPage()
        Me.tbFamilyDocsSetting = New System.Windows.Forms.TabPage()
        Me.tabMain_.SuspendLayout()
        Me.SuspendLayout()
        '
        'btnSave
        '
        Me.btnSave.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.btnSave.Location = New System.Drawing.Point(369, 410)
        Me.btnSave.Name = "btnSave"
        Me.btnSave.Size = New System.Drawing.Size(63, 23)
        Me.btnSave.TabIndex = 27
        Me.btnSave.Text = "Save"
        Me.btnSave.UseVisualStyleBackColor = True
        '
        'btnClose
        '
        Me.btnClose.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.btnClose.Location = New System.Drawing.Point(438, 410)
        Me.btnClose.Name = "btnClose"
        Me.btnClose.Size = New System.Drawing.Size(63, 23)
        Me.btnClose.TabIndex = 26
        Me.btnClose.Text = "Close"
        Me.btnClose.UseVisualStyleBackColor = True
        '
        'tabMain_
        '
        Me.tabMain_.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
                    Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.tabMain_.Controls.Add(Me.tbConfig)
        Me.tabMain_.Controls.Add(Me.tbEmail)
        Me.tabMain_.Controls.Add(Me.tbFamilyDocsSetting)
        Me.tabMain_.Location = New System.Drawing.Point(-2, 3)
        Me.tabMain_.Name = "tabMain_"
        Me.tabMain_.SelectedIndex = 0
        Me.tabMain_.Size = New System.Drawing.Size(515, 405)
        Me.tabMain_.TabIndex = 25
        '
        'tbConfig
        '
        Me.tbConfig.Location = New System.Drawing.Point(4, 22)
        Me.tbConfig.Name = "tbConfig"
        Me.tbConfig.Padding = New System.Windows.Forms.Padding(3)
        Me.tbConfig.Size = New System.Drawing.Size(507, 379)
        Me.tbConfig.TabIndex = 0
        Me.tbConfig.Text = "Configuration"
        Me.tbConfig.UseVisualStyleBackColor = True
        '
        'tbEmail
        '
        Me.tbEmail.Location = New System.Drawing.Point(4, 22)
        Me.tbEmail.Name = "tbEmail"
        Me.tbEmail.Padding = New System.Windows.Forms.Padding(3)
        Me.tbEmail.Size = New System.Drawing.Size(507, 340)
        Me.tbEmail.TabIndex = 2
        Me.tbEmail.Text = "Email Setup"
        Me.tbEmail.UseVisualStyleBackColor = True
        '
        'tbFamilyDocsSetting
        '
        Me.tbFamilyDocsSetting.Location = New System.Drawing.Point(4, 22)
        Me.tbFamilyDocsSetting.Name = "tbFamilyDocsSetting"
        Me.tbFamilyDocsSetting.Size = New System.Drawing.Size(507, 340)
        Me.tbFamilyDocsSetting.TabIndex = 3
        Me.tbFamilyDocsSetting.Text = "FamilyDocs Setting"
        Me.tbFamilyDocsSetting.UseVisualStyleBackColor = True
        '
        'frmDefaultSettings
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(96.0!, 96.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Dpi
        Me.ClientSize = New System.Drawing.Size(511, 436)
        Me.Controls.Add(Me.btnSave)
        Me.Controls.Add(Me.btnClose)
        Me.Controls.Add(Me.tabMain_)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedSingle
        Me.MinimizeBox = False
        Me.Name = "frmDefaultSettings"
        Me.ShowIcon = False
        Me.ShowInTaskbar = False
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterParent
        Me.Text = "Default Settings"
        Me.tabMain_.ResumeLayout(False)
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents btnSave As System.Windows.Forms.Button
    Friend WithEvents btnClose As System.Windows.Forms.Button
    Friend WithEvents tabMain_ As System.Windows.Forms.TabControl
    Friend WithEvents tbConfig As System.Windows.Forms.TabPage
    Friend WithEvents tbEmail As System.Windows.Forms.TabPage
    Friend WithEvents tbFamilyDocsSetting As System.Windows.Forms.TabPage
End Class
