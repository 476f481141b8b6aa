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
        Me.tabMain_ = New System.Windows.Forms.TabControl
        Me.tbConfig = New System.Windows.Forms.TabPage
        Me.tbSettlement = New System.Windows.Forms.TabPage
        Me.tbFirm = New System.Windows.Forms.TabPage
        Me.tbREDocsSetting = New System.Windows.Forms.TabPage
        Me.tbEmail = New System.Windows.Forms.TabPage
        Me.btnSave = New System.Windows.Forms.Button
        Me.btnClose = New System.Windows.Forms.Button
        Me.tabMain_.SuspendLayout()
        Me.SuspendLayout()
        '
        'tabMain_
        '
        Me.tabMain_.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
                    Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.tabMain_.Controls.Add(Me.tbConfig)
        Me.tabMain_.Controls.Add(Me.tbSettlement)
        Me.tabMain_.Controls.Add(Me.tbFirm)
        Me.tabMain_.Controls.Add(Me.tbREDocsSetting)
        Me.tabMain_.Controls.Add(Me.tbEmail)
        Me.tabMain_.Location = New System.Drawing.Point(0, 0)
        Me.tabMain_.Name = "tabMain_"
        Me.tabMain_.SelectedIndex = 0
        Me.tabMain_.Size = New System.Drawing.Size(515, 489)
        Me.tabMain_.TabIndex = 0
        '
        'tbConfig
        '
        Me.tbConfig.Location = New System.Drawing.Point(4, 22)
        Me.tbConfig.Name = "tbConfig"
        Me.tbConfig.Padding = New System.Windows.Forms.Padding(3)
        Me.tbConfig.Size = New System.Drawing.Size(507, 463)
        Me.tbConfig.TabIndex = 0
        Me.tbConfig.Text = "Configuration"
        Me.tbConfig.UseVisualStyleBackColor = True
        '
        'tbSettlement
        '
        Me.tbSettlement.Location = New System.Drawing.Point(4, 22)
        Me.tbSettlement.Name = "tbSettlement"
        Me.tbSettlement.Padding = New System.Windows.Forms.Padding(3)
        Me.tbSettlement.Size = New System.Drawing.Size(507, 429)
        Me.tbSettlement.TabIndex = 1
        Me.tbSettlement.Text = "Settlement Agent"
        Me.tbSettlement.UseVisualStyleBackColor = True
        '
        'tbFirm
        '
        Me.tbFirm.Location = New System.Drawing.Point(4, 22)
        Me.tbFirm.Name = "tbFirm"
        Me.tbFirm.Padding = New System.Windows.Forms.Padding(3)
        Me.tbFirm.Size = New System.Drawing.Size(507, 429)
        Me.tbFirm.TabIndex = 4
        Me.tbFirm.Text = "Firm"
        Me.tbFirm.UseVisualStyleBackColor = True
        '
        'tbREDocsSetting
        '
        Me.tbREDocsSetting.Location = New System.Drawing.Point(4, 22)
        Me.tbREDocsSetting.Name = "tbREDocsSetting"
        Me.tbREDocsSetting.Padding = New System.Windows.Forms.Padding(3)
        Me.tbREDocsSetting.Size = New System.Drawing.Size(507, 429)
        Me.tbREDocsSetting.TabIndex = 3
        Me.tbREDocsSetting.Text = "RE Docs Setting"
        Me.tbREDocsSetting.UseVisualStyleBackColor = True
        '
        'tbEmail
        '
        Me.tbEmail.Location = New System.Drawing.Point(4, 22)
        Me.tbEmail.Name = "tbEmail"
        Me.tbEmail.Padding = New System.Windows.Forms.Padding(3)
        Me.tbEmail.Size = New System.Drawing.Size(507, 429)
        Me.tbEmail.TabIndex = 2
        Me.tbEmail.Text = "Email Setup"
        Me.tbEmail.UseVisualStyleBackColor = True
        '
        'btnSave
        '
        Me.btnSave.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.btnSave.Location = New System.Drawing.Point(371, 491)
        Me.btnSave.Name = "btnSave"
        Me.btnSave.Size = New System.Drawing.Size(63, 23)
        Me.btnSave.TabIndex = 24
        Me.btnSave.Text = "Save"
        Me.btnSave.UseVisualStyleBackColor = True
        '
        'btnClose
        '
        Me.btnClose.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.btnClose.Location = New System.Drawing.Point(440, 491)
        Me.btnClose.Name = "btnClose"
        Me.btnClose.Size = New System.Drawing.Size(63, 23)
        Me.btnClose.TabIndex = 23
        Me.btnClose.Text = "Close"
        Me.btnClose.UseVisualStyleBackColor = True
        '
        'frmDefaultSettings
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(96.0!, 96.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Dpi
        Me.ClientSize = New System.Drawing.Size(511, 520)
        Me.Controls.Add(Me.btnSave)
        Me.Controls.Add(Me.btnClose)
        Me.Controls.Add(Me.tabMain_)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedSingle
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "frmDefaultSettings"
        Me.ShowIcon = False
        Me.ShowInTaskbar = False
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterParent
        Me.Text = "Default Settings"
        Me.tabMain_.ResumeLayout(False)
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents tabMain_ As System.Windows.Forms.TabControl
    Friend WithEvents tbConfig As System.Windows.Forms.TabPage
    Friend WithEvents tbSettlement As System.Windows.Forms.TabPage
    Friend WithEvents btnSave As System.Windows.Forms.Button
    Friend WithEvents btnClose As System.Windows.Forms.Button
    Friend WithEvents tbEmail As System.Windows.Forms.TabPage
    Friend WithEvents tbREDocsSetting As System.Windows.Forms.TabPage
    Friend WithEvents tbFirm As System.Windows.Forms.TabPage
End Class
