Namespace Controls
<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class CISPagesTabs
    Inherits System.Windows.Forms.UserControl

    'UserControl overrides dispose to clean up the component list.
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        If disposing AndAlso components IsNot Nothing Then
            components.Dispose()
        End If
        MyBase.Dispose(disposing)
    End Sub

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.tabCisPages_ = New System.Windows.Forms.TabControl
        Me.tabPartA_ = New System.Windows.Forms.TabPage
        Me.tabPartB_ = New System.Windows.Forms.TabPage
        Me.tabPartC1ToC4_ = New System.Windows.Forms.TabPage
        Me.tabPartC5_ = New System.Windows.Forms.TabPage
        Me.tabPartDaToDb_ = New System.Windows.Forms.TabPage
        Me.tabPartDc_ = New System.Windows.Forms.TabPage
        Me.tabAssets_ = New System.Windows.Forms.TabPage
        Me.tabLiabilities_ = New System.Windows.Forms.TabPage
        Me.tabPartF_ = New System.Windows.Forms.TabPage
        Me.tabCisPages_.SuspendLayout()
        Me.SuspendLayout()
        '
        'tabCisPages_
        '
        Me.tabCisPages_.Controls.Add(Me.tabPartA_)
        Me.tabCisPages_.Controls.Add(Me.tabPartB_)
        Me.tabCisPages_.Controls.Add(Me.tabPartC1ToC4_)
        Me.tabCisPages_.Controls.Add(Me.tabPartC5_)
        Me.tabCisPages_.Controls.Add(Me.tabPartDaToDb_)
        Me.tabCisPages_.Controls.Add(Me.tabPartDc_)
        Me.tabCisPages_.Controls.Add(Me.tabAssets_)
        Me.tabCisPages_.Controls.Add(Me.tabLiabilities_)
        Me.tabCisPages_.Controls.Add(Me.tabPartF_)
        Me.tabCisPages_.Dock = System.Windows.Forms.DockStyle.Fill
        Me.tabCisPages_.Location = New System.Drawing.Point(0, 0)
        Me.tabCisPages_.Name = "tabCisPages_"
        Me.tabCisPages_.SelectedIndex = 0
        Me.tabCisPages_.Size = New System.Drawing.Size(814, 566)
        Me.tabCisPages_.TabIndex = 0
        '
        'tabPartA_
        '
        Me.tabPartA_.Location = New System.Drawing.Point(4, 22)
        Me.tabPartA_.Name = "tabPartA_"
        Me.tabPartA_.Padding = New System.Windows.Forms.Padding(3)
        Me.tabPartA_.Size = New System.Drawing.Size(806, 540)
        Me.tabPartA_.TabIndex = 0
        Me.tabPartA_.Text = "Part A"
        Me.tabPartA_.UseVisualStyleBackColor = True
        '
        'tabPartB_
        '
        Me.tabPartB_.Location = New System.Drawing.Point(4, 22)
        Me.tabPartB_.Name = "tabPartB_"
        Me.tabPartB_.Padding = New System.Windows.Forms.Padding(3)
        Me.tabPartB_.Size = New System.Drawing.Size(806, 540)
        Me.tabPartB_.TabIndex = 1
        Me.tabPartB_.Text = "Part B"
        Me.tabPartB_.UseVisualStyleBackColor = True
        '
        'tabPartC1ToC4_
        '
        Me.tabPartC1ToC4_.Location = New System.Drawing.Point(4, 22)
        Me.tabPartC1ToC4_.Name = "tabPartC1ToC4_"
        Me.tabPartC1ToC4_.Padding = New System.Windows.Forms.Padding(3)
        Me.tabPartC1ToC4_.Size = New System.Drawing.Size(806, 540)
        Me.tabPartC1ToC4_.TabIndex = 2
        Me.tabPartC1ToC4_.Text = "Part C, 1-4"
        Me.tabPartC1ToC4_.UseVisualStyleBackColor = True
        '
        'tabPartC5_
        '
        Me.tabPartC5_.Location = New System.Drawing.Point(4, 22)
        Me.tabPartC5_.Name = "tabPartC5_"
        Me.tabPartC5_.Padding = New System.Windows.Forms.Padding(3)
        Me.tabPartC5_.Size = New System.Drawing.Size(806, 540)
        Me.tabPartC5_.TabIndex = 3
        Me.tabPartC5_.Text = "Part C, 5"
        Me.tabPartC5_.UseVisualStyleBackColor = True
        '
        'tabPartDaToDb_
        '
        Me.tabPartDaToDb_.Location = New System.Drawing.Point(4, 22)
        Me.tabPartDaToDb_.Name = "tabPartDaToDb_"
        Me.tabPartDaToDb_.Padding = New System.Windows.Forms.Padding(3)
        Me.tabPartDaToDb_.Size = New System.Drawing.Size(806, 540)
        Me.tabPartDaToDb_.TabIndex = 4
        Me.tabPartDaToDb_.Text = "Part D, A-B"
        Me.tabPartDaToDb_.UseVisualStyleBackColor = True
        '
        'tabPartDc_
        '
        Me.tabPartDc_.Location = New System.Drawing.Point(4, 22)
        Me.tabPartDc_.Name = "tabPartDc_"
        Me.tabPartDc_.Padding = New System.Windows.Forms.Padding(3)
        Me.tabPartDc_.Size = New System.Drawing.Size(806, 540)
        Me.tabPartDc_.TabIndex = 5
        Me.tabPartDc_.Text = "Part D, C"
        Me.tabPartDc_.UseVisualStyleBackColor = True
        '
        'tabAssets_
        '
        Me.tabAssets_.Location = New System.Drawing.Point(4, 22)
        Me.tabAssets_.Name = "tabAssets_"
        Me.tabAssets_.Padding = New System.Windows.Forms.Padding(3)
        Me.tabAssets_.Size = New System.Drawing.Size(806, 540)
        Me.tabAssets_.TabIndex = 6
        Me.tabAssets_.Text = "Assets"
        Me.tabAssets_.UseVisualStyleBackColor = True
        '
        'tabLiabilities_
        '
        Me.tabLiabilities_.Location = New System.Drawing.Point(4, 22)
        Me.tabLiabilities_.Name = "tabLiabilities_"
        Me.tabLiabilities_.Padding = New System.Windows.Forms.Padding(3)
        Me.tabLiabilities_.Size = New System.Drawing.Size(806, 540)
        Me.tabLiabilities_.TabIndex = 7
        Me.tabLiabilities_.Text = "Liabilities"
        Me.tabLiabilities_.UseVisualStyleBackColor = True
        '
        'tabPartF_
        '
        Me.tabPartF_.Location = New System.Drawing.Point(4, 22)
        Me.tabPartF_.Name = "tabPartF_"
        Me.tabPartF_.Padding = New System.Windows.Forms.Padding(3)
        Me.tabPartF_.Size = New System.Drawing.Size(806, 540)
        Me.tabPartF_.TabIndex = 8
        Me.tabPartF_.Text = "Part F"
        Me.tabPartF_.UseVisualStyleBackColor = True
        '
        'CISPagesTabs
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(96.0!, 96.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Dpi
        Me.BackColor = System.Drawing.SystemColors.Control
        Me.Controls.Add(Me.tabCisPages_)
        Me.Name = "CISPagesTabs"
        Me.Size = New System.Drawing.Size(814, 566)
        Me.tabCisPages_.ResumeLayout(False)
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents tabCisPages_ As System.Windows.Forms.TabControl
    Friend WithEvents tabPartA_ As System.Windows.Forms.TabPage
    Friend WithEvents tabPartB_ As System.Windows.Forms.TabPage
    Friend WithEvents tabPartC1ToC4_ As System.Windows.Forms.TabPage
    Friend WithEvents tabPartC5_ As System.Windows.Forms.TabPage
    Friend WithEvents tabPartDaToDb_ As System.Windows.Forms.TabPage
    Friend WithEvents tabPartDc_ As System.Windows.Forms.TabPage
    Friend WithEvents tabAssets_ As System.Windows.Forms.TabPage
    Friend WithEvents tabLiabilities_ As System.Windows.Forms.TabPage
    Friend WithEvents tabPartF_ As System.Windows.Forms.TabPage

End Class
End Namespace
