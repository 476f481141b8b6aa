<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmTaxProration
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
        Me.tbCity = New System.Windows.Forms.TabPage
        Me.tbCounty = New System.Windows.Forms.TabPage
        Me.tbSchool = New System.Windows.Forms.TabPage
        Me.tbCondominium = New System.Windows.Forms.TabPage
        Me.tbSewer = New System.Windows.Forms.TabPage
        Me.btnClose = New System.Windows.Forms.Button
        Me.tabMain_.SuspendLayout()
        Me.SuspendLayout()
        '
        'tabMain_
        '
        Me.tabMain_.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
                    Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right, System.Windows.Forms.AnchorStyles)
        Me.tabMain_.Controls.Add(Me.tbCity)
        Me.tabMain_.Controls.Add(Me.tbCounty)
        Me.tabMain_.Controls.Add(Me.tbSchool)
        Me.tabMain_.Controls.Add(Me.tbCondominium)
        Me.tabMain_.Controls.Add(Me.tbSewer)
        Me.tabMain_.Location = New System.Drawing.Point(0, 0)
        Me.tabMain_.Name = "tabMain_"
        Me.tabMain_.SelectedIndex = 0
        Me.tabMain_.Size = New System.Drawing.Size(373, 400)
        Me.tabMain_.TabIndex = 0
        '
        'tbCity
        '
        Me.tbCity.Location = New System.Drawing.Point(4, 22)
        Me.tbCity.Name = "tbCity"
        Me.tbCity.Padding = New System.Windows.Forms.Padding(3)
        Me.tbCity.Size = New System.Drawing.Size(365, 374)
        Me.tbCity.TabIndex = 0
        Me.tbCity.Text = "City"
        Me.tbCity.UseVisualStyleBackColor = True
        '
        'tbCounty
        '
        Me.tbCounty.Location = New System.Drawing.Point(4, 22)
        Me.tbCounty.Name = "tbCounty"
        Me.tbCounty.Padding = New System.Windows.Forms.Padding(3)
        Me.tbCounty.Size = New System.Drawing.Size(365, 374)
        Me.tbCounty.TabIndex = 1
        Me.tbCounty.Text = "County"
        Me.tbCounty.UseVisualStyleBackColor = True
        '
        'tbSchool
        '
        Me.tbSchool.Location = New System.Drawing.Point(4, 22)
        Me.tbSchool.Name = "tbSchool"
        Me.tbSchool.Padding = New System.Windows.Forms.Padding(3)
        Me.tbSchool.Size = New System.Drawing.Size(365, 374)
        Me.tbSchool.TabIndex = 2
        Me.tbSchool.Text = "School"
        Me.tbSchool.UseVisualStyleBackColor = True
        '
        'tbCondominium
        '
        Me.tbCondominium.Location = New System.Drawing.Point(4, 22)
        Me.tbCondominium.Name = "tbCondominium"
        Me.tbCondominium.Padding = New System.Windows.Forms.Padding(3)
        Me.tbCondominium.Size = New System.Drawing.Size(365, 374)
        Me.tbCondominium.TabIndex = 3
        Me.tbCondominium.Text = "Condominium"
        Me.tbCondominium.UseVisualStyleBackColor = True
        '
        'tbSewer
        '
        Me.tbSewer.Location = New System.Drawing.Point(4, 22)
        Me.tbSewer.Name = "tbSewer"
        Me.tbSewer.Padding = New System.Windows.Forms.Padding(3)
        Me.tbSewer.Size = New System.Drawing.Size(365, 374)
        Me.tbSewer.TabIndex = 4
        Me.tbSewer.Text = "Sewer"
        Me.tbSewer.UseVisualStyleBackColor = True
        '
        'btnClose
        '
        Me.btnClose.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.btnClose.Location = New System.Drawing.Point(290, 402)
        Me.btnClose.Name = "btnClose"
        Me.btnClose.Size = New System.Drawing.Size(67, 23)
        Me.btnClose.TabIndex = 45
        Me.btnClose.Text = "C&lose"
        Me.btnClose.UseVisualStyleBackColor = True
        '
        'frmTaxProration
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(96.0!, 96.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Dpi
        Me.ClientSize = New System.Drawing.Size(373, 434)
        Me.Controls.Add(Me.btnClose)
        Me.Controls.Add(Me.tabMain_)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedSingle
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "frmTaxProration"
        Me.ShowIcon = False
        Me.ShowInTaskbar = False
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterParent
        Me.Text = "Tax Proration"
        Me.tabMain_.ResumeLayout(False)
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents tabMain_ As System.Windows.Forms.TabControl
    Friend WithEvents tbCity As System.Windows.Forms.TabPage
    Friend WithEvents tbCounty As System.Windows.Forms.TabPage
    Friend WithEvents tbSchool As System.Windows.Forms.TabPage
    Friend WithEvents tbCondominium As System.Windows.Forms.TabPage
    Friend WithEvents tbSewer As System.Windows.Forms.TabPage
    Friend WithEvents btnClose As System.Windows.Forms.Button
End Class
